using System;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	#region Numeric Text Box Classes

	public class DataGridNumericTextBoxColumn : DataGridValidatedTextBoxColumn 
	{
		private const int BACKSPACE_CHAR = 8;

		private bool isDecimalAllowed = true;

		public DataGridNumericTextBoxColumn()
		{
			//
			// Hook the Column's numeric-only key-handling logic into our TextBox's KeyPress event
			//
			this.TextBox.KeyPress += new KeyPressEventHandler(this.TextBox_KeyPress);						
		}
		
		//
		// The numeric-only key-handling logic
		//
		private void TextBox_KeyPress(object sender, KeyPressEventArgs e)
		{					
			char c = e.KeyChar;
			// Only digits, backspace and a single '.' get through, and '.' only when decimals are
			// allowed. There is no minus sign, so negative numbers cannot be typed. Pasted text
			// does not raise KeyPress.
			if(!((c >= '0' && c <= '9')
				|| (this.isDecimalAllowed && c == '.' && this.TextBox.Text.IndexOf('.') == -1)
				|| c == BACKSPACE_CHAR
				)
				) {
				// we don't allow it
				e.Handled = true;
			}
		}
			
		/// <summary>
		/// Takes effect from the next key press; text already in the box is not rechecked.
		/// </summary>
		public bool IsDecimalAllowed
		{
			get {
				return this.isDecimalAllowed;		
			}
			set {
				this.isDecimalAllowed = value;
			}
		}
	}

	#endregion
}
