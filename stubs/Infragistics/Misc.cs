// Stand-in for Infragistics.Win.Misc (commercial Infragistics WinForms controls, not to be had here):
// an expandable group box built on a standard Panel. It paints a header with an expansion indicator
// and its text; a click on the header toggles Expanded. Expanded, the box takes ExpandedSize and its
// UltraExpandableGroupBoxPanel is shown under the header; collapsed, only the header stays. Inside
// BeginInit/EndInit the settings are only recorded and applied at EndInit (which may come alone).
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public class UltraExpandableGroupBox : Panel, ISupportInitialize
    {
        private bool expanded = true;
        private bool initializing;
        private bool applying;
        private Appearance appearance;

        public UltraExpandableGroupBox()
        {
            SetStyle(ControlStyles.ResizeRedraw, true);
            Padding = new Padding(3, HeaderHeight, 3, 3);
        }

        /// <summary>
        /// BorderStyle, ExpansionIndicator and ShowFocus are only stored in this stub, and OnPaint
        /// never reads them. In Infragistics, these settings change how the box is drawn.
        /// </summary>
        public new GroupBoxBorderStyle BorderStyle { get; set; }
        public GroupBoxExpansionIndicator ExpansionIndicator { get; set; }
        public bool ShowFocus { get; set; }
        public Size ExpandedSize { get; set; }

        public Appearance Appearance
        {
            get { return appearance; }
            set
            {
                appearance = value;
                if (value != null && !value.BackColor.IsEmpty) BackColor = value.BackColor;
            }
        }

        public bool Expanded
        {
            get { return expanded; }
            set
            {
                expanded = value;
                if (!initializing) ApplyExpansion();
            }
        }

        private int HeaderHeight { get { return Font.Height + 6; } }

        void ISupportInitialize.BeginInit() { initializing = true; }

        void ISupportInitialize.EndInit()
        {
            initializing = false;
            ApplyExpansion();
        }

        private UltraExpandableGroupBoxPanel ContentPanel
        {
            get
            {
                foreach (Control control in Controls)
                    if (control is UltraExpandableGroupBoxPanel) return (UltraExpandableGroupBoxPanel)control;
                return null;
            }
        }

        private void ApplyExpansion()
        {
            applying = true;
            try
            {
                if (expanded && !ExpandedSize.IsEmpty) Size = ExpandedSize;
                if (!expanded) Height = HeaderHeight;
                PlacePanel();
            }
            finally
            {
                applying = false;
            }
            Invalidate();
        }

        private void PlacePanel()
        {
            UltraExpandableGroupBoxPanel panel = ContentPanel;
            if (panel == null) return;
            if (expanded && panel.Dock == DockStyle.None)
                panel.Bounds = new Rectangle(3, HeaderHeight, Width - 6, Height - HeaderHeight - 3);
            panel.Visible = expanded;
        }

        protected override void OnSizeChanged(System.EventArgs e)
        {
            base.OnSizeChanged(e);
            if (initializing || applying) return;
            if (expanded)
            {
                ExpandedSize = Size;
                PlacePanel();
            }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Y < HeaderHeight) Expanded = !expanded;
        }

        protected override void OnFontChanged(System.EventArgs e)
        {
            base.OnFontChanged(e);
            Padding = new Padding(3, HeaderHeight, 3, 3);
        }

        protected override void OnTextChanged(System.EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var header = new Rectangle(0, 0, Width, HeaderHeight);
            TextRenderer.DrawText(e.Graphics, expanded ? "\u25BC" : "\u25BA", Font,
                new Rectangle(0, 0, HeaderHeight, HeaderHeight), ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            using (var bold = new Font(Font, FontStyle.Bold))
                TextRenderer.DrawText(e.Graphics, Text, bold,
                    new Rectangle(HeaderHeight, 0, Width - HeaderHeight - 3, HeaderHeight), ForeColor,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            using (var pen = new Pen(SystemColors.ControlDark))
            {
                e.Graphics.DrawLine(pen, 0, header.Bottom - 1, Width, header.Bottom - 1);
                if (expanded) e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1);
            }
        }
    }

    /// <summary>The box's content area; the box shows and places it when expanded.</summary>
    public class UltraExpandableGroupBoxPanel : Panel
    {
    }

    public enum GroupBoxBorderStyle { Default, HeaderBorderlessRoundedCorners = 9 }
    public enum GroupBoxExpansionIndicator { Default, Near = 2 }
}
