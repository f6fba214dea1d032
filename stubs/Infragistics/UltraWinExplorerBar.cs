// Stand-in for Infragistics.Win.UltraWinExplorerBar (commercial Infragistics WinForms controls, not
// to be had here): a list bar built on a standard Panel. Each group shows its caption, then one flat
// button per visible item (image above text) in the designer's order; separators are blank spacers.
// Clicking an item raises ItemClick with that very item. Style and ViewStyle are stored and ignored.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinExplorerBar
{
    public class UltraExplorerBar : Panel, ISupportInitialize
    {
        private const int ImageSize = 32;
        private readonly ToolTip toolTip = new ToolTip();
        private bool initializing;

        public UltraExplorerBar()
        {
            Groups = new GroupsCollection(this);
            AutoScroll = true;
            BackColor = SystemColors.Window;
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
        }

        public event EventHandler<ItemEventArgs> ItemClick;

        public GroupsCollection Groups { get; }
        public UltraExplorerBarStyle Style { get; set; }
        public UltraExplorerBarViewStyle ViewStyle { get; set; }

        void ISupportInitialize.BeginInit() { initializing = true; }

        void ISupportInitialize.EndInit()
        {
            initializing = false;
            Rebuild();
        }

        internal void Rebuild()
        {
            if (initializing) return;
            SuspendLayout();
            while (Controls.Count > 0) Controls[0].Dispose();
            toolTip.RemoveAll();
            foreach (UltraExplorerBarGroup group in Groups)
            {
                Controls.Add(new System.Windows.Forms.Label
                {
                    Text = group.Text,
                    Height = Font.Height + 8,
                    TextAlign = ContentAlignment.MiddleLeft,
                    BackColor = SystemColors.ActiveCaption,
                    ForeColor = SystemColors.ActiveCaptionText,
                    Font = new Font(Font, FontStyle.Bold),
                });
                foreach (UltraExplorerBarItem item in group.Items)
                {
                    if (!item.Visible) continue;
                    if (item.Settings.Style == ItemStyle.Separator)
                    {
                        Controls.Add(new Panel { Height = 8 });
                        continue;
                    }
                    Controls.Add(CreateButton(item));
                }
            }
            ResumeLayout(true);
        }

        private Control CreateButton(UltraExplorerBarItem item)
        {
            var button = new System.Windows.Forms.Button
            {
                Text = item.Text,
                Tag = item,
                FlatStyle = FlatStyle.Flat,
                TextImageRelation = TextImageRelation.ImageAboveText,
                Height = Font.Height + 14,
            };
            button.FlatAppearance.BorderSize = 0;
            Appearance appearance = item.Settings.AppearancesLarge.Appearance;
            if (appearance != null && appearance.Image != null)
            {
                button.Image = new Bitmap(appearance.Image, ImageSize, ImageSize);
                button.Height += ImageSize;
            }
            if (!string.IsNullOrEmpty(item.ToolTipText)) toolTip.SetToolTip(button, item.ToolTipText);
            button.Click += (sender, e) => ItemClick?.Invoke(this, new ItemEventArgs(item));
            return button;
        }

        // The entries are stacked top to bottom in the order they were added, as wide as the bar.
        protected override void OnLayout(LayoutEventArgs levent)
        {
            int y = AutoScrollPosition.Y;
            foreach (Control control in Controls)
            {
                control.SetBounds(0, y, ClientSize.Width, control.Height);
                y += control.Height;
            }
            AutoScrollMinSize = new Size(0, y - AutoScrollPosition.Y);
        }
    }

    public class UltraExplorerBarGroup
    {
        public UltraExplorerBarGroup() { Items = new ItemsCollection(this); }

        public ItemsCollection Items { get; }
        public string Text { get; set; }
        internal UltraExplorerBar Bar { get; set; }
    }

    public class UltraExplorerBarItem
    {
        public UltraExplorerBarItem() { Settings = new ItemSettings(); Visible = true; }

        public string Key { get; set; }
        public string Text { get; set; }
        public string ToolTipText { get; set; }
        public bool Visible { get; set; }
        public ItemSettings Settings { get; }
    }

    public class ItemSettings
    {
        public ItemSettings() { AppearancesLarge = new AppearancesLarge(); }

        public ItemStyle Style { get; set; }
        public AppearancesLarge AppearancesLarge { get; }
    }

    public class AppearancesLarge
    {
        public Appearance Appearance { get; set; }
    }

    /// <summary>
    /// Groups and items can be looked up only by position, through Collection&lt;T&gt;.
    /// Infragistics collections also take an item's Key as an index.
    /// </summary>
    public class GroupsCollection : Collection<UltraExplorerBarGroup>
    {
        private readonly UltraExplorerBar bar;

        internal GroupsCollection(UltraExplorerBar bar) { this.bar = bar; }

        /// <summary>
        /// Only AddRange hooks groups to the bar and redraws it. A group added or removed with the
        /// inherited Add or Remove, or whose Text changes later, appears only after the next
        /// rebuild. In Infragistics the bar updates at once.
        /// </summary>
        public void AddRange(UltraExplorerBarGroup[] groups)
        {
            foreach (UltraExplorerBarGroup group in groups) Items.Add(group);
            foreach (UltraExplorerBarGroup group in groups) group.Bar = bar;
            bar.Rebuild();
        }
    }

    public class ItemsCollection : Collection<UltraExplorerBarItem>
    {
        private readonly UltraExplorerBarGroup group;

        internal ItemsCollection(UltraExplorerBarGroup group) { this.group = group; }

        /// <summary>
        /// As with groups, items added other than through AddRange, or whose Text or Visible
        /// changes later, show only after a rebuild, unlike Infragistics.
        /// </summary>
        public void AddRange(UltraExplorerBarItem[] items)
        {
            foreach (UltraExplorerBarItem item in items) Items.Add(item);
            group.Bar?.Rebuild();
        }
    }

    public class ItemEventArgs : EventArgs
    {
        public ItemEventArgs(UltraExplorerBarItem item) { Item = item; }

        public UltraExplorerBarItem Item { get; }
    }

    public enum ItemStyle { Default, Separator }
    public enum UltraExplorerBarStyle { Default, Listbar }
    public enum UltraExplorerBarViewStyle { Default, Office2007 }
}
