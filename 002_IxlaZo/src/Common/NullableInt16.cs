/*
 * Wraps a 16-bit integer in a reference type, so a missing value can be represented by a null
 * reference. Parse turns null or empty text into null and anything else into a new instance.
 * Formatting and hashing delegate to the wrapped short. Equality compares the wrapped values, and
 * ordering is handed to CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	public class NullableInt16 : IFormattable, IRazorNullable, IComparable
	{
		/// <summary>
		/// Starts at 0 when the parameterless constructor is used.
		/// </summary>
		private System.Int16 nativeValue;

		public NullableInt16()
		{}
		public NullableInt16(System.Int16 nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		public override string ToString()
		{
			return this.nativeValue.ToString();
		}

		public System.Int16 Value
		{
			get	{ return this.nativeValue;	}
			set	{ this.nativeValue = value;	}
		}

		public string ToString(string format, IFormatProvider provider)
		{
			return nativeValue.ToString(format, provider);
		} 

		public string ToString(IFormatProvider provider)
		{
			return nativeValue.ToString(provider);
		}	

		public string ToString(string format)
		{
			return nativeValue.ToString(format);
		}

		public ValueType GetValue()
		{
			// Boxes value
			ValueType valType = this.nativeValue;
			return valType;
		}

		public IRazorNullable ParseValue(string text)
		{
			// Ignores this instance's value and may return null for empty text.
			return NullableInt16.Parse(text);
		}

		public static NullableInt16 Parse(string text)
		{
			// "12" gives 12. "40000" exceeds 32767, so Int16.Parse throws OverflowException, and
			// "abc" throws FormatException.
			if (text == null || text == "")
				return null ;
			else
				return new NullableInt16( System.Int16.Parse( text ) );
		}

		// Redefine system methods
		public override bool Equals(object obj)
		{ 
			// Two separate instances holding 5 are equal, and GetHashCode hashes the same field,
			// so hash-based lookups agree with Equals.
			if (obj == null || !(obj is NullableInt16) ) 
				return false;
			else
				return this.nativeValue.Equals( ((NullableInt16) obj).Value );
		}
		
		public override int GetHashCode () 
		{ 
			return this.nativeValue.GetHashCode();
		}

		public int CompareTo(object obj)
		{
			// Any other argument, null included, throws ArgumentException instead of ranking.
			if( obj is NullableInt16 )
			{
				return CommonTypes.CompareRazorNullables( this, (IRazorNullable) obj );
			}
			else
			{
				throw new ArgumentException("Object is not a NullableInt16");
			}
		}


	}
}
