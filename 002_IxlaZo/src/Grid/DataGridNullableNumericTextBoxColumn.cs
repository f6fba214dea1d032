/*
 * A nullable-value grid text column whose edit TextBox accepts only digits and backspace, plus a
 * single '.' while IsDecimalAllowed is true.
 */
using System;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Grid
{	
	#region Numeric Text Box Classes

	public class DataGridNullableNumericTextBoxColumn : DataGridIRazorNullableTextBoxColumn 
	{
		private const int BACKSPACE_CHAR = 8;

		private bool isDecimalAllowed = true;

		public DataGridNullableNumericTextBoxColumn()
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
			// Any other key is marked handled and dropped, so '-' can't be typed. With text
			// "12.5", a further '.' is rejected because IndexOf finds the existing dot.
			if(!((c >= '0' && c <= '9')
				|| (this.isDecimalAllowed && c == '.' && this.TextBox.Text.IndexOf('.') == -1)
				|| c == BACKSPACE_CHAR
				)
				) {
				// we don't allow it
				e.Handled = true;
			}
		}
			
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
