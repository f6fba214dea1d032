// Stand-in for Infragistics.Win.UltraWinMaskedEdit (commercial Infragistics WinForms controls, not to
// be had here): a masked edit built on a standard TextBox, so form code that tracks TextBox edits
// sees it. Text holding only mask literals (such as the designer's ": ") reads as "" (empty); a date
// or time edit shows what the user typed in the mask's "hh:mm tt" layout when it leaves the box.
// MaskChanged is raised as the user edits the text.
using System;
using System.Globalization;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinMaskedEdit
{
    public class UltraMaskedEdit : TextBox
    {
        private bool setting;

        public event EventHandler<MaskChangedEventArgs> MaskChanged;

        public EditAsType EditAs { get; set; }
        public string InputMask { get; set; }

        public override string Text
        {
            get { return IsBlank(base.Text) ? "" : base.Text; }
            set
            {
                setting = true;
                try { base.Text = IsBlank(value) ? "" : value; }
                finally { setting = false; }
            }
        }

        private static bool IsBlank(string text)
        {
            if (text == null) return true;
            foreach (char c in text)
                if (char.IsLetterOrDigit(c)) return false;
            return true;
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (!setting) MaskChanged?.Invoke(this, new MaskChangedEventArgs());
        }

        protected override void OnLostFocus(EventArgs e)
        {
            DateTime value;
            if ((EditAs == EditAsType.Time || EditAs == EditAsType.DateTime) && InputMask != null
                && InputMask.EndsWith("hh:mm tt", StringComparison.Ordinal)
                && DateTime.TryParse(Text, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, out value))
                Text = value.ToString("hh:mm tt");
            base.OnLostFocus(e);
        }
    }

    public class MaskChangedEventArgs : EventArgs
    {
    }

    public enum EditAsType { Default, DateTime, Time }
}
