// Stand-in for Infragistics.Win.UltraWinDock (commercial Infragistics WinForms controls, not to be
// had here). The designer already places every control in its docking area and window, so the dock
// manager, its panes and the unpinned-tab areas only store their settings; nothing is re-parented,
// dragged or auto-hidden. A dockable window paints the caption of the pane it holds.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinDock
{
    public class UltraDockManager : Component, ISupportInitialize
    {
        public UltraDockManager() { }

        public UltraDockManager(IContainer container) : this() { container?.Add(this); }

        public List<DockAreaPane> DockAreas { get; } = new List<DockAreaPane>();
        public PaneSettings DefaultPaneSettings { get; } = new PaneSettings();
        public Control HostControl { get; set; }
        public bool CompressUnpinnedTabs { get; set; }
        public DragWindowStyle DragWindowStyle { get; set; }
        /// <summary>
        /// The close and pin button settings are only stored here, and DockableWindow paints a
        /// plain caption with no buttons. Infragistics draws these buttons according to the
        /// settings.
        /// </summary>
        public bool ShowCloseButton { get; set; }
        public bool ShowDisabledButtons { get; set; }
        public bool ShowPinButton { get; set; }
        public WindowStyle WindowStyle { get; set; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class PaneSettings
    {
        public Appearance CaptionAppearance { get; set; }
        public DefaultableBoolean ShowCaption { get; set; }
    }

    public abstract class DockablePaneBase
    {
        public PaneSettings Settings { get; } = new PaneSettings();
        public Size Size { get; set; }
        public string Text { get; set; }
    }

    public class DockAreaPane : DockablePaneBase
    {
        public DockAreaPane(DockedLocation location, Guid id) { DockedLocation = location; }

        public DockedLocation DockedLocation { get; }
        public List<DockablePaneBase> Panes { get; } = new List<DockablePaneBase>();
    }

    public class DockableControlPane : DockablePaneBase
    {
        /// <summary>
        /// This stub ignores the ids and indexes. Infragistics uses them to link the pane to its
        /// docked and floating parents.
        /// </summary>
        public DockableControlPane(Guid id, Guid floatingParentId, int floatingIndex, Guid dockedParentId, int dockedIndex) { }

        /// <summary>Stored only: the designer adds the control to its DockableWindow itself.</summary>
        public Control Control { get; set; }
        public Rectangle OriginalControlBounds { get; set; }
    }

    public class UnpinnedTabArea : Control
    {
        public UltraDockManager Owner { get; set; }
    }

    public class AutoHideControl : Control
    {
        public UltraDockManager Owner { get; set; }
    }

    public class WindowDockingArea : Panel
    {
        public UltraDockManager Owner { get; set; }
    }

    public class DockableWindow : Panel
    {
        public UltraDockManager Owner { get; set; }

        // The caption strip above the pane's control (the designer leaves room for it).
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            DockableControlPane pane = FindPane();
            if (pane == null || pane.Settings.ShowCaption == DefaultableBoolean.False) return;
            int height = pane.Control.Top > 0 ? pane.Control.Top : Font.Height + 6;
            var caption = new Rectangle(0, 0, ClientSize.Width, height - 2);
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, caption);
            TextRenderer.DrawText(e.Graphics, pane.Text, Font, caption, SystemColors.ActiveCaptionText,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        private DockableControlPane FindPane()
        {
            if (Owner == null) return null;
            foreach (DockAreaPane area in Owner.DockAreas)
                foreach (DockablePaneBase pane in area.Panes)
                {
                    var controlPane = pane as DockableControlPane;
                    if (controlPane != null && controlPane.Control != null && controlPane.Control.Parent == this)
                        return controlPane;
                }
            return null;
        }
    }

    public enum DockedLocation { Floating, DockedLeft, DockedRight, DockedTop, DockedBottom }
    public enum DragWindowStyle { Default, LayeredWindowWithIndicators }
    public enum WindowStyle { Default, Office2003 }
}
