/*
 * Converts strings to nullable numbers, dates, Guids and booleans. A null string gives null. Any
 * other string, even an empty one, goes to the type's Parse method or to the Guid constructor, and
 * these throw on text they cannot read.
 */
using System;

namespace IxlaZo.Common
{
	public class StringHelper2
	{
		
		/// <summary>
		/// Text outside the type's range, such as "40000" here, throws OverflowException; it does
		/// not return null.
		/// </summary>
		public static short? ToNullableOfInt16(string value)
		{
			if (value == null){
				return null;
			}else{
				return short.Parse(value);
			}
		}

		public static int? ToNullableOfInt32(string value)
		{
			if (value == null){
				return null;
			}else{
				return int.Parse(value);
			}
		}

		public static long? ToNullableOfInt64(string value)
		{
			if (value == null){
				return null;
			}else{
				return long.Parse(value);
			}
		}

		public static DateTime? ToNullableOfDateTime(string value)
		{
			if (value == null){
				return null;
			}else{
				return DateTime.Parse(value);
			}
		}
		/// <summary>
		/// Does the same conversion as ToNullableOfInt32, and ToNullableOfInteger below does it
		/// again.
		/// </summary>
		public static int? ToNullableOfint(string value)
		{
			if (value == null){
				return null;
			}else{
				return Int32.Parse(value);
			}
		}
		public static int? ToNullableOfInteger(string value)
		{
			if (value == null){
				return null;
			}else{
				return Int32.Parse(value);
			}
		}
		/// <summary>
		/// Double, Decimal, Single and DateTime parsing follows the current thread culture, so the
		/// same text can be read differently, or throw, depending on the culture.
		/// </summary>
		public static double? ToNullableOfDouble(string value)
		{
			if (value == null){
				return null;
			}else{
				return Double.Parse(value);
			}
		}
		public static decimal? ToNullableOfDecimal(string value)
		{
			if (value == null){
				return null;
			}else{
				return Decimal.Parse(value);
			}
		}

		public static Single? ToNullableOfSingle(string value)
		{
			if (value == null){
				return null;
			}else{
				return Single.Parse(value);
			}
		}

		public static Byte? ToNullableOfByte(string value)
		{
			if (value == null){
				return null;
			}else{
				return Byte.Parse(value);
			}
		}
		
		public static Guid? ToNullableOfGuid(string value)
		{
			if (value == null){
				return null;
			}else{
				return new Guid(value);
			}
		}

		
		public static Boolean? ToNullableOfBoolean(string value)
		{
			if (value == null){
				return null;
			}else{
				return Boolean.Parse(value);
			}
		}
	}
}
