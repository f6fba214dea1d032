using System;
using System.Reflection;

namespace IxlaZo.Common
{
	public class CommonTypes
	{			
		public const string NULLABLE_BOOLEAN = "NullableBoolean";
		public const string NULLABLE_BYTE = "NullableByte";
		public const string NULLABLE_DATE = "NullableDate";
		public const string NULLABLE_DATE_TIME = "NullableDateTime";
		public const string NULLABLE_DECIMAL = "NullableDecimal";
		public const string NULLABLE_DOUBLE = "NullableDouble";
		public const string NULLABLE_FLOAT = "NullableFloat";
		public const string NULLABLE_GUID = "NullableGuid";
		public const string NULLABLE_INT = "NullableInt";
		public const string NULLABLE_INT_16 = "NullableInt16";
		public const string NULLABLE_INT_32 = "NullableInt32";
		public const string NULLABLE_INT_64 = "NullableInt64";
		public const string NULLABLE_INTEGER = "NullableInteger";
		public const string NULLABLE_LONG = "NullableLong";
		public const string NULLABLE_SHORT = "NullableShort";
		public const string NULLABLE_SINGLE = "NullableSingle";

		public CommonTypes()
		{
		}

		/// <summary>
		/// Provides a reflection-based way to lookup and load a handler for the indicated 
		/// RazorNullable type present in the current asssembly. 
		/// </summary>
		/// <returns>An 'instance-only' (i.e. Not Class or Constructor-based access) instance of the
		/// defined IRazorNullable </returns>
		public static IRazorNullable GetRazorNullableTypeByName(string razorNullableName)
		{
			// The name is resolved as a type in the IxlaZo.Common namespace in this assembly; an
			// unknown name gives null, and a type not implementing IRazorNullable throws on the
			// cast.
			return (IRazorNullable)Assembly.GetExecutingAssembly().CreateInstance(
				"IxlaZo.Common."+razorNullableName);
		}

		/// <summary>
		/// Allows the sofware developer to compare nulls inline when sorting or
		/// comparing collections of nullable-valued objects.
		/// </summary>
		public static int CompareRazorNullables(
			IRazorNullable razorNullable1, 
			IRazorNullable razorNullable2)
		{
			// Null references sort before any non-null instance, and two nulls are equal.
			if(razorNullable1 == null && razorNullable2 == null)
			{
				return 0;
			}

			if(razorNullable1 == null)
			{
				return -1;
			}

			if(razorNullable2 == null)
			{
				return 1;
			}
				
			//	GetValue must return an instance of type IComparable in order to use non-null comparison.
			if(razorNullable1.GetValue() is IComparable)
			{
				// Only the first value needs to be IComparable; the second is passed as is, and
				// its type must be acceptable to that CompareTo.
				return ((IComparable)razorNullable1.GetValue()).CompareTo(razorNullable2.GetValue());
			}

			throw new Exception("Values are not comparable.");
		}
	}
}
