using System.Windows.Forms;
using IxlaZo.Windows;

namespace IxlaZo.Grid
{
	/// <summary>
	/// An override for the ComboBoxWithBlank which prevents the field reformatting when the
	/// key is released.
	/// </summary>
	public class NoKeyUpCombo : ComboBoxWithBlank		
	{
		/// <summary>
		/// Dropping key-up messages stops the combo from reformatting and resizing its field when a
		/// key is released.
		/// </summary>
		private const int WM_KEYUP = 0x0101;
		
		public NoKeyUpCombo()
		{
		}

		protected override void WndProc(ref Message m)
		{
			if (m.Msg == WM_KEYUP)
			{
				// removing this message will stop recalculating the size 
				// and stop an exception happening
				return;
			}
			base.WndProc (ref m);
		}
	}
}
