/*
 * Wraps a float in a reference type so that a missing value can be a null reference. Parse and
 * ParseValue map null or empty text to null and any other text to a new instance. ToString
 * overloads, Equals and GetHashCode defer to the wrapped float, and CompareTo passes both operands
 * to CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// A class to allow a nullable float.
	/// </summary>
	public class NullableFloat:IFormattable, IRazorNullable, IComparable
	{
		// no nativeValue means nullValue
		private float nativeValue;
		
		/// <summary>
		/// Leaves the wrapped float at its default of zero, so this is not a missing value.
		/// </summary>
		public NullableFloat()
		{}
		
		public NullableFloat(float nativeValue)
		{
			this.nativeValue = nativeValue;
		}
		
		public override string ToString()
		{
			return nativeValue.ToString();
		}
		
		public float Value
		{
			get {return nativeValue;}
			set {nativeValue = value;}
		}
		
		// IFormattable
		public string ToString(string format, System.IFormatProvider provider)
		{
			return nativeValue.ToString(format,provider);
		}

		// IFormattable
		public string ToString(System.IFormatProvider provider)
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
		
		public static NullableFloat Parse(string text)
		{
			if(text == null || text == "")
			{
				return null;
			}
			return new NullableFloat(float.Parse(text));
		}
		
		public override bool Equals(object obj)
		{   
			if (obj == null || !(obj is NullableFloat))
			{
				return false;
			}
			// float.Equals counts two NaN values as equal, unlike the == operator, so two
			// instances that both wrap NaN compare equal here.
			return nativeValue.Equals(((NullableFloat)obj).Value);
		}
		
		public override int GetHashCode()
		{
			return nativeValue.GetHashCode () ;
		}

		#region IComparable Members

		public int CompareTo(object obj)
		{
			if(obj is NullableFloat)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableFloat");
			}
		}

		#endregion
	}
}
