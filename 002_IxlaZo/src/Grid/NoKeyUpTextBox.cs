using System.Windows.Forms;

namespace IxlaZo.Grid
{
	/// <summary>
	/// This Text Box class supresses the KeyUp message while the TextBox has focus
	/// </summary>
	public class NoKeyUpTextBox : TextBox
	{
		private const int WM_KEYUP = 0x0101;

		public NoKeyUpTextBox() : base()
		{
		}

		protected override void WndProc(ref Message m)
		{
			// Key releases are dropped before the native control or the KeyUp event see them. Key
			// down and character messages still pass.
			if (m.Msg == WM_KEYUP) {
				return;
			}
			base.WndProc (ref m);
		}

	}
}
