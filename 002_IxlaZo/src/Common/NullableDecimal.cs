/*
 * Wraps a decimal in a reference type so that a missing value can be a null reference. Parse and
 * ParseValue turn null or empty text into null and any other text into a new instance. Formatting,
 * equality and hashing pass straight through to the wrapped decimal, and CompareTo hands both
 * operands to CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// A class to allow a nullable decimal.
	/// </summary>
	public class NullableDecimal:IFormattable, IRazorNullable, IComparable
	{
		// no nativeValue means nullValue
		private decimal nativeValue;
		
		/// <summary>
		/// An instance built this way holds decimal's default of zero, not a missing value.
		/// </summary>
		public NullableDecimal()
		{}
		
		public NullableDecimal(decimal nativeValue)
		{
			this.nativeValue = nativeValue;
		}
		
		public override string ToString()
		{
			return nativeValue.ToString();
		}
		
		public decimal Value
		{
			get {return nativeValue;}
			set {nativeValue = value;}
		}
		
		// IFormattable
		public string ToString(string format, System.IFormatProvider provider)
		{
            return nativeValue.ToString(format, provider);
		}

		// IFormattable
		public string ToString(System.IFormatProvider provider)
		{
			return nativeValue.ToString(provider);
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
		
		public static NullableDecimal Parse(string text)
		{
			if(text == null || text == "")
			{
                return null;
			}
			// decimal.Parse uses the current culture and throws on text it cannot read, such as
			// whitespace only, because only null and empty text are caught above.
			return new NullableDecimal(decimal.Parse(text));
		}
		
		public override bool Equals(object obj)
		{   
			if (obj == null || !(obj is NullableDecimal))
			{
				return false;
			}
			return nativeValue.Equals(((NullableDecimal)obj).Value);
		}
		
		public override int GetHashCode()
		{
			return nativeValue.GetHashCode () ;
		}

		#region IComparable Members

		public int CompareTo(object obj)
		{
			if(obj is NullableDecimal)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableDecimal");
			}
		}

		#endregion
	}
}
