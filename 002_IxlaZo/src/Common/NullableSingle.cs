/*
 * Wraps a float in a reference type so that a null reference can mean no value, and Parse maps
 * null or empty text to that null. Equality and hashing follow the wrapped float, and ordering
 * goes through CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// Nullable wrapper around a float
	/// </summary>
	public class NullableSingle : IFormattable, IRazorNullable, IComparable
	{
		private float nativeValue;

		public NullableSingle()
		{
		}

		public NullableSingle(float nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		public override string ToString()
		{
			return nativeValue.ToString();
		}

		public float Value
		{
			get
			{
				return nativeValue;
			}
			set
			{
				nativeValue = value;
			}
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
			return nativeValue;
		}

		public IRazorNullable ParseValue(string text)
		{
			return Parse(text);
		}

		public static NullableSingle Parse(string text)
		{
			if (text == null || text == "")
			{
				return null;
			}
			// float.Parse uses the current culture, so the decimal separator it expects depends on
			// the thread's culture; text it cannot read throws FormatException.
			return new NullableSingle(float.Parse(text));
		}

		public override bool Equals(object obj)
		{
			if (obj == null || !(obj is NullableSingle))
			{
				return false;
			}
			// Single.Equals counts two NaN values as equal, so wrappers that both hold NaN compare
			// equal here even though NaN == NaN is false.
			return nativeValue.Equals(((NullableSingle)obj).Value);
		}

		public override int GetHashCode()
		{
			return nativeValue.GetHashCode();
		}

		public int CompareTo(object obj)
		{
			if (obj is NullableSingle)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableSingle");
			}
		}
	}
}
