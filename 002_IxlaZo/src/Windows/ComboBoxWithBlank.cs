/*
 * Extends ComboBox so callers can select by a value taken from ValueMember, by display text or by
 * item, with an optional blank first entry that maps to BlankValue. The Data setter fills Items
 * and builds two lookup tables from value and display text to item index, which the SelectedValue
 * and SelectedText setters consult. The SelectedItem setter scans Data instead. Reflection reads
 * each item's ValueMember and DisplayMember. The key handlers wired in the constructor provide
 * optional typed-prefix auto-completion, keeping the typed prefix in m_autoCompleteText.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Collections;
using System.Reflection;
using IxlaZo.Exceptions;

namespace IxlaZo.Windows
{
	/// <summary>
	/// ComboBoxWithBlank allows for setting a ValueMember and a DisplayMember. When setting the value, it considers
	/// the ValueMember, not the DisplayMember. The blank item option allows the user to "blank" out the value in 
	/// cases where the property is nullable.
	/// </summary>
	public class ComboBoxWithBlank : ComboBox 
	{
		protected ICollection m_data;

		protected bool m_addBlank = true;

		protected string m_blankItemText = "";

		protected bool m_autoComplete = false;

		protected string m_autoCompleteText = "";

		private object blankValue = null; // assume nulls

		/// <summary>
		/// Maps each item's value key to its index in Items; the blank entry is never added here.
		/// </summary>
		private Hashtable valuesIndices = new Hashtable();

		private Hashtable displayIndices = new Hashtable();

		public ComboBoxWithBlank()
		{
			KeyPress += new KeyPressEventHandler(this.OnKeyPress);
			KeyDown += new System.Windows.Forms.KeyEventHandler(this.ComboBoxWithBlank_KeyDown);
			LostFocus += new EventHandler(ComboBoxWithBlank_LostFocus);
		}


		public ICollection Data
		{
			get { return m_data;}
			set 
			{ 
				// Both tables are rebuilt together with Items so the indices stay aligned. With
				// the blank added, data [A, B] land at indices 1 and 2.
				valuesIndices = new Hashtable();
				displayIndices = new Hashtable();
				Items.Clear();	
				int i = 0;
				m_data = value;
				if ( m_addBlank == true )
				{
					Items.Add( m_blankItemText );
					i ++;
				}
				if(m_data != null)
				{
					foreach(object val in m_data)
					{
						object valuesIndexKey = getObjectComboValue(val);
						// The first occurrence wins: a later item with the same key keeps the
						// earlier index, and null keys are left out.
						if( valuesIndexKey != null && !valuesIndices.ContainsKey(valuesIndexKey) )
						{
							valuesIndices.Add(valuesIndexKey, i);
						}
						
						string displayIndexKey = getObjectComboDisplay(val);
						if( displayIndexKey != null && !displayIndices.ContainsKey(displayIndexKey) )
						{
							displayIndices.Add(displayIndexKey, i);
						}
						
						Items.Add(val);
						i++; 
				
					} // next 
				} // if data not null
			
				if ( Items.Count > 0 ) 
				{
					this.SelectedIndex = 0;
				}
			}
		}

		public bool AddBlank
		{
			get { return m_addBlank; }
			set { m_addBlank = value; }
		}
		
		public object BlankValue
		{
			get { return blankValue; }
			set { blankValue = value; }
		}
		
		private bool isBlankItem(object item)
		{
			// Any selected string equal to BlankItemText counts as blank, including a data item
			// that happens to have that text.
			return m_addBlank && item != null && item.GetType() == typeof(string) && ((string)item) == m_blankItemText;
		}
		
		private bool isBlankValue(object val)
		{
			if( m_addBlank )
			{
				if( val == null && blankValue == null )
					return true;
				
				return val != null && val.Equals(blankValue);
			} 
			
			return false;
		}

		protected object getObjectComboValue( object obj )
		{
			// If an object valuemember has been assigned, grab it	
			if( this.ValueMember != null && this.ValueMember.Length > 0 )
			{
				// get the type
				Type type				= obj.GetType();
				// Reads the member named by ValueMember from the item by reflection. When no
				// ValueMember is set, the display text serves as the value key.
				return type.InvokeMember( ValueMember,
					BindingFlags.GetField | BindingFlags.GetProperty, null,
					obj, new object[0] );
			}
		
			return getObjectComboDisplay(obj);

		}
		
		protected string getObjectComboDisplay( object obj )
		{
			// If an object displaymember has been assigned, grab it	
			if(obj == null)
			{
				// A null item displays as empty text, but a null member value below yields null,
				// which the Data setter then leaves out of displayIndices.
				return "";
			}
			else if( this.DisplayMember != null && this.DisplayMember.Length > 0 )
			{
				// get the type
				Type type				= obj.GetType();
				object o = type.InvokeMember( DisplayMember,
					BindingFlags.GetField | BindingFlags.GetProperty, null,
					obj, new object[0] );
				if(o != null)
				{					
					return o.ToString();
				}
				else
				{
					return null;
				}
			}
		
			return obj.ToString();
		}

	
		public object SelectedValue
		{
			get 
			{ 
				// return the blank value if this is the blank item
				object selectedItem = base.SelectedItem;
				if(isBlankItem(selectedItem))
				{
					return BlankValue;
				}
				else if(selectedItem != null)
				{
					return getObjectComboValue(selectedItem);
				}
				else
				{
					return null;
				}
			} 
			set 
			{
				// Blank checks come first, so a null value selects the blank entry when BlankValue
				// is null. An unknown value clears the selection to -1.
				if(isBlankValue(value))
				{
					SelectedIndex = 0;
				}
				else if(value != null && valuesIndices.ContainsKey(value))
				{					
					base.SelectedIndex = (int)valuesIndices[value];
				}
				else
				{
					base.SelectedIndex = -1;
				}
			}
		}

		
		public string SelectedText
		{
			get
			{
				object item = base.SelectedItem;
				if(isBlankItem(item))
				{
					return m_blankItemText;
				}
				else
				{
					return getObjectComboDisplay(item);
				}
			}		
			set
			{
				// The blank entry is not in the display map, so its text is tested here, beside
				// BlankValue as before.
				if(isBlankItem(value) || isBlankValue(value))
				{
					SelectedIndex = 0;
				}
				else if(value != null && displayIndices.ContainsKey(value))
				{
					base.SelectedIndex = (int)displayIndices[value];
				}
				else
				{
					base.SelectedIndex = -1;
				}
			}
		}
		
		
		public object SelectedItem
		{
			get 
			{ 
				// return null if this is the blank item
				object selectedItem = base.SelectedItem;
				if(isBlankItem(selectedItem))
				{
					return null;
				}
				return selectedItem;
			} 
			set 
			{
				if(isBlankValue(value))
				{
					SelectedIndex = 0;
				}
				else if(value == null)
				{
					SelectedIndex = -1;
				}
				else
				{
					// The scan keeps counting past a match, so when equal items repeat, the last
					// one is selected. The counter starts at 1 when the blank entry occupies index
					// 0.
					int i = 0;
					int match = -1;
					if(m_addBlank)
					{
						i ++;
					}
					foreach( object item in m_data )
					{
						if(!isBlankValue(item))
						{
							if (value.Equals(item))
							{							
								match = i;
							}
						}
						i++;
					}
					base.SelectedIndex = match;
				}
			}
		}
		
		public string BlankItemText
		{
			get{ return m_blankItemText; }
			set{ m_blankItemText = value; }
		}


		[System.ComponentModel.Description("Auto-completes text if a match is found in the items collection.")]
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DefaultValue(false)]
		public bool AutoComplete
		{
			get{ return m_autoComplete; }
			set{ m_autoComplete = value; }
		}

		private void OnKeyPress(object sender, KeyPressEventArgs e)
		{
			try
			{
				if( m_autoComplete )
				{
					ComboBoxWithBlank comboBox= (ComboBoxWithBlank)sender;
					// Backspace passes through unchanged; KeyDown has already cleared the typed
					// prefix for it.
					if( !e.KeyChar.Equals((char)8) ) // Backspace
					{
						SearchItems( comboBox, ref e );
					}
					else
					{
						e.Handled = false;
					}
				}				
				else
				{
					e.Handled = false;
				}
			} 
			catch( Exception ex )
			{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Finding ComboBox Value.");
			}
		}

		private void SearchItems( ComboBoxWithBlank comboBoxWithBlank, ref KeyPressEventArgs e )
		{
			if( DropDownStyle.Equals( ComboBoxStyle.DropDownList ) ) 
			{
				SearchDropDownListItems( comboBoxWithBlank, ref e );
			}
			else
			{
				SearchEditableListItems( comboBoxWithBlank, ref e );
			}
		}

		private void SearchDropDownListItems( ComboBoxWithBlank comboBoxWithBlank, ref KeyPressEventArgs e )
		{
			// Keys accumulate: typing 'a' then 'b' searches for "ab", and FindString matches the
			// first item starting with that text. With no match the prefix is not extended, yet
			// the key is still marked handled so it is not typed.
			string SearchText = m_autoCompleteText + e.KeyChar.ToString();
			int Ltr;
			Ltr = comboBoxWithBlank.FindString( SearchText );
			if ( Ltr != -1 )
			{
				comboBoxWithBlank.SelectedIndex = Ltr;
				m_autoCompleteText = SearchText;
			}
			e.Handled = true;
		}

		private void SearchEditableListItems( ComboBoxWithBlank comboBoxWithBlank, ref KeyPressEventArgs e )
		{
			int SelectionStart = comboBoxWithBlank.SelectionStart;
			int SelectionLength = comboBoxWithBlank.SelectionLength;
			int End = SelectionStart + SelectionLength;

			int Ltr;
			System.Text.StringBuilder SearchText = new System.Text.StringBuilder();
			// Builds the text as it would read after the keystroke replaces the selection. For
			// example, text "Ap" with the caret at 2 and 'p' typed gives "App".
			SearchText.Append( comboBoxWithBlank.Text.Substring(0,SelectionStart ) ).Append( e.KeyChar.ToString() ).Append( comboBoxWithBlank.Text.Substring( End ) );

			Ltr = comboBoxWithBlank.FindString( SearchText.ToString() );
			if( Ltr == -1 )
			{
				e.Handled = false;
			}
			else
			{				
				comboBoxWithBlank.SelectedIndex = Ltr;
				// Highlights what follows the typed character, so the next keystroke overwrites
				// the completion. Selecting "Apple" from "App" highlights "le", starting at 3 with
				// length 2.
				comboBoxWithBlank.Select( SelectionStart + 1, comboBoxWithBlank.Text.Length - (SelectionStart + 1) );
				e.Handled = true;
			}
		}

		private void ComboBoxWithBlank_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if( m_autoComplete)
			{
				if( (e.KeyCode == Keys.Back) || e.KeyCode == Keys.Delete )
				{
					m_autoCompleteText = "";
				}
			}
		}

		/// <summary>
		/// Losing focus drops the typed prefix, so a later search starts from scratch.
		/// </summary>
		private void ComboBoxWithBlank_LostFocus(object sender, EventArgs e)
		{
			if( m_autoComplete )
			{
				m_autoCompleteText = "";
			}
		}	
	}
}
