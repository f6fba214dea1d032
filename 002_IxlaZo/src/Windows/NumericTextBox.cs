/*
 * Limits a text box to digits and at most one decimal point. It can lay input over a mask in which
 * '#' marks a digit slot. With a mask, keystrokes overwrite slots in place: OnKeyPress fills the
 * next slot, and Backspace and Delete put the placeholder back. GetNextDigitEntry and
 * GetLastDigitEntry find the slots by scanning the current text. FormatText pours a raw value into
 * the mask, and the Text setter ignores empty values so the mask stays in the box.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Text;
using System.Data.SqlClient;

namespace IxlaZo.Windows
{
	public class NumericTextBox : System.Windows.Forms.TextBox
	{
		public NumericTextBox()
		{
		} 

		private bool isDecimalAllowed = true; 

		public bool IsDecimalAllowed 
		{ 
			get 
			{ 
				return isDecimalAllowed; 
			} 
			set 
			{ 
				isDecimalAllowed = value; 
			} 
		} 

		public const char NUMBER_CHARACTER = '#'; 

		private string inputMask = null; 

		private char numberPlaceholder = '_'; 

		public string InputMask 
		{ 
			get 
			{ 
				return inputMask; 
			} 
			set 
			{ 
				if (value == null || value == String.Empty) 
					inputMask = null; 
				else 
					inputMask = value; 

				// An empty box shows the mask at once, with each '#' drawn as the placeholder.
				if (inputMask != null && this.Text == "") 
					this.Text = inputMask.Replace(NUMBER_CHARACTER, numberPlaceholder); 
			} 
		} 

		[DefaultValueAttribute('_')] 
		public char NumberPlaceHolder 
		{ 
			get 
			{ 
				return numberPlaceholder; 
			} 
			set 
			{ 
				// A null character is replaced by a space.
				if (value == '\0') 
					value = ' '; 

				// Switches every occurrence of the old placeholder in the text to the new
				// character.
				if (this.Text != null) 
					this.Text = Text.Replace(numberPlaceholder, value); 

				numberPlaceholder = value; 
			} 
		} 

		protected override void OnKeyDown(KeyEventArgs e) 
		{ 
			// 46 is the Delete key code. With a mask, Delete clears the next slot at or after the
			// caret and removes no character, and the key is always marked handled.
			if ((inputMask != null) && (e.KeyValue == 46)) 
			{ 
				int selectStart = this.SelectionStart; 
				
				int next = GetNextDigitEntry(selectStart); 

				if (next < inputMask.Length) 
				{ 
					if (next != -1) 
					{ 
						this.Text = this.Text.Remove(next, 1); 
						this.Text = this.Text.Insert(next, numberPlaceholder.ToString()); 
						this.SelectionStart = next+1; 
					} 
				} 
				e.Handled = true; 
			} 
		} 

		protected override void OnKeyPress(KeyPressEventArgs e) 
		{ 
			char keyChar = e.KeyChar; 

			// Backspace (8) passes this filter. A '.' passes only if decimals are allowed and the
			// text has none yet.
			if (!IsValidDigitChar(keyChar, Text) && (keyChar != 8)) 
			{ 
				e.Handled = true; 
			} 

			if (inputMask != null) 
			{ 
				int selectStart = this.SelectionStart; 
				if (IsValidDigitChar(keyChar, Text)) 
				{ 
					// A keystroke with the caret at the end of the text is dropped.
					if (this.Text.Length > selectStart) 
					{ 
						int next = GetNextDigitEntry(selectStart); 
						if (next != -1) 
						{ 
							this.Text = this.Text.Remove(next, 1); 
							this.Text = this.Text.Insert(next, keyChar.ToString()); 
							this.SelectionStart = next+1; 
						} 
					} 
				} 
				else if (keyChar == 8) 
				{ 
					if (selectStart != 0) 
					{ 
						// The search starts from the character before the caret, so Backspace
						// clears the nearest slot to the left.
						int last = GetLastDigitEntry(selectStart-1); 
						if (last != -1)
						{ 
							this.Text = this.Text.Remove(last, 1); 
							this.Text = this.Text.Insert(last, numberPlaceholder.ToString()); 
							this.SelectionStart = last; 
						} 
					} 
				} 
				// Marking every key handled stops the base text box from inserting or deleting,
				// which keeps the mask's length and literals fixed.
				e.Handled = true; 
			} 
			else 
			{ 
				base.OnKeyPress (e);
			} 
		} 

		private int GetNextDigitEntry(int startPosition) 
		{ 
			char[] maskChars = this.Text.ToCharArray(); 
			
			for (int i=startPosition; i<maskChars.Length; i++) 
			{ 
				// A slot is any digit, any '.' when decimals are allowed, or the placeholder; -1
				// means no slot remains.
				if (IsValidDigitChar(maskChars[i], String.Empty) || maskChars[i] == numberPlaceholder) 
				{ 
					return i; 
				} 
			} 

			return -1; 
		} 

		private int GetLastDigitEntry(int startPosition) 
		{ 
			char[] maskChars = this.Text.ToCharArray(); 
			
			for (int i=startPosition; i>=0; i--) 
			{ 
				if (IsValidDigitChar(maskChars[i], String.Empty) || maskChars[i] == numberPlaceholder) 
				{ 
					return i; 
				} 
			} 

			return -1; 
		} 

		protected bool IsValidDigitChar(char keyChar, string existingText) 
		{ 
			return ((keyChar >= '0' && keyChar <= '9') || 
				(isDecimalAllowed && keyChar == '.' && existingText.IndexOf('.') == -1) 
				); 
		} 

		public string TextDigitsOnly 
		{ 
			get 
			{ 
				if (this.Text == null) 
				{ 
					return null; 
				} 

				StringBuilder sb = new StringBuilder(); 

				char[] chars = Text.ToCharArray(); 

				for (int i=0; i<chars.Length; i++) 
				{ 
					char currentChar = chars[i]; 

					// Mask literals and placeholders drop out. Example: "(12.3) 4_" gives "12.34"
					// when decimals are allowed.
					if (IsValidDigitChar(currentChar, String.Empty)) 
					{
						sb.Append(currentChar); 
					}
				} 

				return sb.ToString(); 
			} 
		} 

		public string TextNoPlaceHolders 
		{ 
			get 
			{ 
				if (this.Text == null) 
				{ 
					return null; 
				} 

				StringBuilder sb = new StringBuilder(); 

				char[] chars = Text.ToCharArray(); 

				for (int i=0; i<chars.Length; i++) 
				{ 
					char currentChar = chars[i]; 

					if (currentChar != this.numberPlaceholder) 
					{
						sb.Append(currentChar); 
					}
				} 

				return sb.ToString(); 
			} 
		} 

		public void FormatText(string text) 
		{ 
			if (this.inputMask == null) 
			{ 
				this.Text = text; 
				return; 
			} 

			if (text == null) 
			{ 
				// A null value shows the raw mask, with its '#' characters.
				this.Text = this.inputMask; 
				return; 
			} 

			StringBuilder sb = new StringBuilder(); 

			char[] maskChars = this.inputMask.ToCharArray(); 
			char[] charArray = text.ToCharArray(); 

			int position = -1; 
			
			for (int i=0; i<maskChars.Length; i++) 
			{ 
				char maskChar = maskChars[i]; 
				if (maskChar != NUMBER_CHARACTER) 
				{ 
					sb.Append(maskChar); 
				} 
				else 
				{ 
					string existingText = sb.ToString(); 
					bool assignedDigit = false; 
					// Each slot takes the next acceptable character after the last one used and
					// skips the rest. Example: mask "(###) ###" with text "12a3" gives "(123)
					// ___".
					for (int c=position+1; c<charArray.Length; c++) 
					{ 
						char currentChar = charArray[c]; 
						// Checking against the text built so far lets only the first '.' into the
						// result.
						if (IsValidDigitChar(currentChar, existingText)) 
						{
							sb.Append(currentChar); 
							position = c; 
							assignedDigit = true; 
							break; 
						} 
					} 

					if (!assignedDigit) 
					{ 
						sb.Append(numberPlaceholder); 
					} 
				} 
			} 
			
			this.Text = sb.ToString(); 
		} 

		public override String Text 
		{ 
			get 
			{ 
				return base.Text; 
			} 
			set 
			{ 
				// With a mask, null or empty assignments are ignored, so clearing the box keeps
				// the mask.
				if (inputMask != null && (value == null || value == String.Empty)) 
					return; 

				base.Text = value; 
			} 
		} 
	}
}
