/*
 * Turns the text of Windows Forms text boxes, or raw strings, into typed values, and the state of
 * check boxes into booleans. Each getter taking a string first passes it through the protected
 * GetText, which maps null or empty text to null. The getters for plain value types then throw for
 * that null, while the Nullable*, string, object and byte-array getters return null. Any other
 * text goes to the type's Parse method or constructor, whose exceptions reach the caller.
 * DisableAllControls separately walks a control tree to lock a form for viewing.
 */
using System;
using System.Windows.Forms;
using System.Text;

using IxlaZo.Common;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Provides a wrapper for properly accessing and formatting Windows Forms Controls. 
	/// </summary>
	/// <remarks>
	/// This is a work-in-progress class. It is intended to provide a tight-coupling between
	/// sample Forms and their backing applications. For an object-oriented approach we allow
	/// the FormHelper and its constituent methods to be responsible for the parsing of any 
	/// form internals without exposing the controls ot the application.  
	/// 
	/// This helps to avoid unnecessary effort in documenting a new sample form and looking up
	/// which control maps to which member name. Feel free to subclass this model and provide much 
	/// more control for your needs.
	/// </remarks>
	public class FormHelper
	{
		public FormHelper()
		{
		}

		#region Text and Character Types

		/// <summary>
		/// Empty text maps to null, so callers can tell a blank box from a value.
		/// </summary>
		public static string GetText(TextBox textBox)
		{
			if(textBox.Text == null || textBox.Text.Length == 0)
			{
				return null;
			}
		
			return textBox.Text;
		}

		public static string GetString(TextBox textBox)
		{
			return FormHelper.GetString(textBox.Text);
		}

		/// <summary>
		/// Goes through the string GetText, so an empty string comes back as null while whitespace
		/// passes through unchanged.
		/// </summary>
		public static string GetString(string str)
		{
			return FormHelper.GetText(str);
		}

		public static int GetInteger(TextBox textBox)
		{
			return FormHelper.GetInteger(textBox.Text);
		}

		[Obsolete("This method is deprecated, please use GetInteger instead.")]
		public static int Getint(string str)
		{
			return FormHelper.GetInteger(str);	
		}

		/// <summary>
		/// Blank input throws here rather than giving 0. Other text goes to Int32.Parse, which uses
		/// the current culture and throws FormatException for abc or for whitespace alone, and
		/// OverflowException for 3000000000.
		/// </summary>
		public static int GetInteger(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Int32.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Integer types.");
		}
		public static decimal GetDecimal(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Decimal.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Decimal types.");
		}

		public static long GetInt64(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Int64.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Int64 types.");
		}

		/// <summary>
		/// The Nullable* getters share this pattern: blank input gives null instead of an
		/// exception, but text that does not parse still throws from the Parse call.
		/// </summary>
		public static NullableInt64 GetNullableInt64(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableInt64(Int64.Parse(newStr));
			}
			
			return null;
		}

		[Obsolete("This method is deprecated, please use GetDateTime instead.")]
		public static DateTime GetDate(string str)
		{
			return FormHelper.GetDateTime(str);
		}

		/// <summary>
		/// DateTime.Parse reads the text with the current culture, so the same text can give
		/// different dates under different regional settings.
		/// </summary>
		public static DateTime GetDateTime(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return DateTime.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for DateTime types.");
		}

		public static NullableDate GetNullableDate(TextBox textBox)
		{
			return FormHelper.GetNullableDate(textBox.Text);
		}

		public static NullableDate GetNullableDate(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableDate(DateTime.Parse(newStr));
			}
			
			return null;
		}

		public static NullableDateTime GetNullableDateTime(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableDateTime(DateTime.Parse(newStr));
			}
			
			return null;
		}

		public static NullableInt GetNullableInt(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableInt(Int32.Parse(newStr));
			}
			
			return null;
		}

		public static NullableInteger GetNullableInteger(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableInteger(Int32.Parse(newStr));
			}
			
			return null;
		}

		public static NullableDecimal GetNullableDecimal(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableDecimal(Decimal.Parse(newStr));
			}

			return null;
		}

		#endregion
		#region Check Boxes

		public static bool GetBoolean(CheckBox checkBox)
		{
			return checkBox.Checked;
		}
		
		[Obsolete("This method is deprecated, please use GetBoolean instead.")]
		public static bool Getbool(CheckBox checkBox)
		{
			return checkBox.Checked;
		}

		/// <summary>
		/// Never returns null, because Checked is a plain bool; an unchecked box gives a wrapper
		/// around false.
		/// </summary>
		public static NullableBoolean GetNullableBoolean(CheckBox checkBox)
		{
			return new NullableBoolean(checkBox.Checked);
		}

		#endregion

		#region Helper Functions

		/// <summary>
		/// This is the blank test shared by the string getters: null or zero-length input becomes
		/// null, and any other string is returned as is.
		/// </summary>
		protected static string GetText(string str)
		{
			if(str != null && str.Length > 0)
			{
				return str;
			}
			
			return null;
		}
		#endregion
		
		#region Numerical Data Types

		public static double GetDouble(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Double.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for double types.");
		}

		public static float GetSingle(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Single.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Single types.");
		}

		public static NullableSingle GetNullableSingle(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableSingle(Single.Parse(newStr));
			}
			
			return null;
		}

		/// <summary>
		/// Example: 40000 is above Int16's limit of 32767, so Int16.Parse throws OverflowException.
		/// </summary>
		public static short GetInt16(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Int16.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Int16 types.");
		}

		public static NullableInt16 GetNullableInt16(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableInt16(Int16.Parse(newStr));
			}
			
			return null;
		}

		/// <summary>
		/// Behaves the same as GetInteger, including the throw for blank input.
		/// </summary>
		public static Int32 GetInt32(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Int32.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Int32 types.");
		}

		public static NullableInt32 GetNullableInt32(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableInt32(Int32.Parse(newStr));
			}
			
			return null;
		}

		public static NullableDouble GetNullableDouble(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableDouble(Double.Parse(newStr));
			}
			
			return null;
		}

		#endregion

		#region Object Values
		/// <summary>
		/// Returns the same string typed as Object, or null for blank input.
		/// </summary>
		public static Object GetObject(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return newStr;
			}
			
			return null;
		}
		#endregion

		#region Byte Values

		public static byte GetByte(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return Byte.Parse(newStr);
			}
			
			throw new Exception("Null value not allowed for Byte types.");
		}

		public static NullableByte GetNullableByte(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableByte(Byte.Parse(newStr));
			}
			
			return null;
		}

		/// <summary>
		/// Uses Encoding.Default, so the bytes follow the runtime's default encoding; GetByteArray
		/// below does the same.
		/// </summary>
		public static byte[] GetBytes(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return System.Text.Encoding.Default.GetBytes(newStr);
			}
			
			return null;
		}


		public static byte[] GetByteArray(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return System.Text.Encoding.Default.GetBytes(newStr);
			}
			
			return null;
		}

		#endregion

		#region Globally Unique Identifier Types

		/// <summary>
		/// new Guid(string) accepts the standard textual Guid formats and throws FormatException
		/// for anything else.
		/// </summary>
		public static Guid GetGuid(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new Guid(newStr);
			}
			
			throw new Exception("Null value not allowed for Guid types.");
		}

		public static NullableGuid GetNullableGuid(string str)
		{
			string newStr = FormHelper.GetText(str);

			if(newStr != null)
			{
				return new NullableGuid(new Guid(newStr));
			}
			
			return null;
		}

		#endregion

		#region Form Behaviour

		/// <summary>
		/// Disables all controls on a form when editing is not enabled. With an optional exception on the
		/// buttons "OK" and "Cancel".
		/// </summary>
		public static void DisableAllControls(Control parent)
		{
			// Children are handled first, so nested containers are walked to any depth before the
			// container itself is considered.
			foreach(Control ctl in parent.Controls)
			{
				if(ctl.HasChildren)
				{
					DisableAllControls(ctl);
				}

				// Labels and GroupBoxes stay enabled; the children of a GroupBox were already
				// handled by the recursion above.
				if(ctl is Label || ctl is GroupBox)
				{
					continue;
				}

				// A TextBox becomes read-only rather than disabled, so its text stays selectable.
				// RichTextBox and other controls that derive from TextBoxBase but not from TextBox
				// get Enabled = false instead.
				if(ctl is TextBox)
				{
					((TextBox)ctl).ReadOnly=true;
				}
				else
				{
					ctl.Enabled = false;
				}
			}

			// This check runs after the loop, which has just disabled every button, so OK and
			// Cancel are turned back on and stay usable. A null from either getter is skipped.
			if(parent is IPersistentForm)
			{
				IPersistentForm p = (IPersistentForm)parent;
				Button cancel = p.GetCancel();
				Button ok = p.GetOk();

				if(cancel != null)
				{
					cancel.Enabled = true;
				}
				
				if(ok != null)
				{
					ok.Enabled = true;
				}
			}
		}
		#endregion
	}
}
