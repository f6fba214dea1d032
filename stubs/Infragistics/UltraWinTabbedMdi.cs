// Stand-in for Infragistics.Win.UltraWinTabbedMdi (commercial Infragistics WinForms controls, not to
// be had here). The tabbed-MDI manager only stores its settings: the MDI children still live in the
// form's standard MDI client (Form.MdiParent / MdiChildren). MdiParent is set before the form
// becomes an MDI container, so the setter touches nothing.
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabbedMdi
{
    public class UltraTabbedMdiManager : Component, ISupportInitialize
    {
        public UltraTabbedMdiManager() { }

        public UltraTabbedMdiManager(IContainer container) : this() { container?.Add(this); }

        public Form MdiParent { get; set; }
        public ViewStyle ViewStyle { get; set; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public enum ViewStyle { Default, Office2003 }
}
