/*
 * Wraps an int in a reference type so that a missing value can be a null reference. Parse and
 * ParseValue return null for null or empty text and a new instance otherwise. Formatting, equality
 * and hashing all forward to the wrapped int, and CompareTo delegates both operands to
 * CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// A class to help encapsulate a nullable integer
	/// </summary>
	public class NullableInt32:IFormattable, IRazorNullable,IComparable
	{
		// no nativeValue means nullValue
		private int nativeValue;
		
		public NullableInt32()
		{}
		
		public NullableInt32(int nativeValue)
		{
			this.nativeValue = nativeValue;
		}
		
		public override string ToString()
		{
			return nativeValue.ToString();
		}
		
		public int Value
		{
			get{ return nativeValue;}
			set{ nativeValue = value; }
		}
		
		// IFormattable
		public string ToString(string format, System.IFormatProvider provider)
		{
			return nativeValue.ToString(format, provider);
		}

		// IFormattable
		public string ToString( System.IFormatProvider provider)
		{
			return nativeValue.ToString( provider);
		}
		
		// IFormattable
		public string ToString(string format)
		{
			return nativeValue.ToString(format);
		}
		
		public System.ValueType GetValue()
		{
			return nativeValue;
		}
		
		public IRazorNullable ParseValue(string text)
		{
			return Parse(text);
		}
		
		public static NullableInt32 Parse(string text)
		{
			if(text == null || text == "")
			{
				return null;
			}
			// int.Parse throws on text such as "12.5" or on a value beyond Int32 range such as
			// "3000000000". Only null and empty text become null.
			return new NullableInt32(int.Parse(text));
		}

		public override bool Equals(object obj)
		{   
			if (obj == null || !(obj is NullableInt32))
			{
				return false;
			}
			return nativeValue.Equals(((NullableInt32)obj).Value);
		}
		
		public override int GetHashCode()
		{
			return nativeValue.GetHashCode () ;
		}

		#region IComparable Members

		/// <summary>
		/// Throws for anything but a NullableInt32, including a null argument, because null fails
		/// the is test.
		/// </summary>
		public int CompareTo(object obj)
		{
			if(obj is NullableInt32)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableInt32");
			}
		}

		#endregion
	}
}
