using System;
using System.Web.UI;
using IxlaZo.Common;

namespace IxlaZo.Web
{
	public class WebUIHelper2 : WebUIHelper
	{
		/// <summary>
		/// Gets a 16-bit integer (short) value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 16-bit integer value.</returns>
		public static Int16? GetNullableOfInt16(string value)
		{
			// Returns null only when GetWebText returns null. Any other text goes to Parse, so bad
			// or out-of-range input throws instead of giving null.
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// Outside -32768 to 32767 Int16.Parse throws OverflowException, for example "40000".
			return new Int16?( Int16.Parse(value) );			
		}
		
		/// <summary>
		/// Gets a 32-bit integer value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 32-bit integer value.</returns>
		public static Int32? GetNullableOfInt32(string value)
		{
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// Outside the Int32 range, for example "3000000000", Int32.Parse throws
			// OverflowException.
			return new Int32?( Int32.Parse(value) );
		}
		
		/// <summary>
		/// Gets a 64-bit integer value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>A 64-bit integer value.</returns>		
		public static Int64? GetNullableOfInt64(string value)
		{
			value = GetWebText(value);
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
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// DateTime.Parse follows the current thread culture, so the same day and month text
			// can be read differently under different culture settings.
			return new DateTime?( DateTime.Parse(value) );						
		}

		/// <summary>
		/// Gets a int value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The int value.</returns>
		public static int? GetNullableOfInteger(string value)
		{
			// Same conversion as GetNullableOfInt32 and GetNullableOfint; all three return int?.
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			return new int?( int.Parse(value) );			
		}
		
		/// <summary>
		/// Gets a int value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The int value.</returns>
		public static int? GetNullableOfint(string value)
		{
			// Same conversion as GetNullableOfInteger.
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			return new int?( int.Parse(value) );			
		}
		
		/// <summary>
		/// Gets a double value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The double value.</returns>
		public static double? GetNullableOfDouble(string value)
		{
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// double.Parse uses the current culture's decimal separator, so "1,5" and "1.5" can
			// swap meaning between cultures.
			return new double?( double.Parse(value) );									
		}

		/// <summary>
		/// Gets a decimal value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The decimal value.</returns>		
		public static decimal? GetNullableOfDecimal(string value)
		{
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// decimal.Parse follows the same culture rules as double.Parse, but keeps exact
			// base-ten digits.
			return new decimal?( decimal.Parse(value) );									
		}
		
		/// <summary>
		/// Gets a float value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The float value.</returns>		
		public static float? GetNullableOfSingle(string value)
		{
			value = GetWebText(value);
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
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// Only 0 to 255 fit; "256" throws OverflowException.
			return new byte?( byte.Parse(value) );									
		}
		
		/// <summary>
		/// Gets an instance of a GUID from a string value.
		/// </summary>
		/// <param name="value">String value containing the text form of a GUID.</param>
		/// <returns>Instance of a GUID.</returns>
		public static Guid? GetNullableOfGuid(string value)
		{
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// Text not in a recognised GUID format throws FormatException.
			return new Guid?( new Guid(value) );									
		}

		/// <summary>
		/// Gets a boolean value from a string.
		/// </summary>
		/// <param name="value">The string value to convert.</param>
		/// <returns>The boolean value.</returns>		
		public static bool? GetNullableOfBoolean(string value)
		{
			value = GetWebText(value);
			if(value == null) {
				return null;
			}

			// Only "True" or "False" parse, ignoring case; "on" or "1" throws FormatException.
			return new bool?( bool.Parse(value) );						
		}
		
	}
}
