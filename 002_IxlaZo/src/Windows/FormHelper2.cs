using System;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Converts form text to nullable values. Each string overload passes the text through GetText
	/// and returns null only when GetText returns null. Any other text goes straight to the type's
	/// Parse, so malformed or out-of-range input throws instead of giving null.
	/// </summary>
	public class FormHelper2 : FormHelper
	{
		/// <summary>
		/// Gets a 16-bit integer (short) value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 16-bit integer value.</returns>
		public static Int16? GetNullableOfInt16(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// Int16.Parse throws OverflowException outside -32768 to 32767, so "40000" fails
			// rather than being clipped.
			return new Int16?( Int16.Parse(value) );			
		}
		
		/// <summary>
		/// Gets a 32-bit integer value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 32-bit integer value.</returns>
		public static Int32? GetNullableOfInt32(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			return new Int32?( Int32.Parse(value) );
		}
		
		/// <summary>
		/// Gets a 64-bit integer value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 64-bit integer value.</returns>		
		public static Int64? GetNullableOfInt64(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			return new Int64?( Int64.Parse(value) );			
		}
		
		/// <summary>
		/// Gets a DateTime from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The DateTime value.</returns>
		public static DateTime? GetNullableOfDateTime(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// DateTime.Parse follows the current culture, so the same day and month text can read
			// differently on machines with other regional settings.
			return new DateTime?( DateTime.Parse(value) );						
		}
		
		/// <summary>
		/// Gets a double value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The double value.</returns>
		public static double? GetNullableOfDouble(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// double.Parse uses the current culture's decimal and group separators.
			return new double?( double.Parse(value) );									
		}

		/// <summary>
		/// Gets a decimal value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The decimal value.</returns>		
		public static decimal? GetNullableOfDecimal(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			return new decimal?( decimal.Parse(value) );									
		}
		
		/// <summary>
		/// Gets a float value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The float value.</returns>		
		public static float? GetNullableOfSingle(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			return new float?( float.Parse(value) );						
		}

		/// <summary>
		/// Gets a byte value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The byte value.</returns>		
		public static byte? GetNullableOfByte(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// Only 0 to 255 fit; "256" or "-1" throws OverflowException.
			return new byte?( byte.Parse(value) );									
		}

		/// <summary>
		/// Gets an instance of a GUID from a string value.
		/// </summary>
		/// <param name="value">String value containing the text form of a GUID.</param>
		/// <returns>Instance of a GUID.</returns>
		public static Guid? GetNullableOfGuid(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// Text that is not in one of the GUID formats the Guid constructor accepts throws
			// FormatException.
			return new Guid?( new Guid(value) );									
		}

		/// <summary>
		/// Gets a boolean value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The boolean value.</returns>		
		public static bool? GetNullableOfBoolean(string value)
		{
			value = GetText(value);
			if(value == null) {
				return null;
			}

			// bool.Parse accepts only "True" or "False", ignoring case and surrounding spaces; "1"
			// or "yes" throws FormatException.
			return new bool?( bool.Parse(value) );						
		}
					
		/// <summary>
		/// Gets a boolean value from a checkbox.
		/// </summary>
		/// <param name="checkBox">The checkbox value to convert.</param>
		/// <returns>The boolean value.</returns>		
		public static bool? GetNullableOfBoolean(CheckBox checkBox)
		{
			// Never returns null. An unchecked box gives false, and an indeterminate three-state
			// box reports Checked as true.
			return new bool?( checkBox.Checked );						
		}
	}
}
