using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// Nullable Double, this class acts just as a container for the double native type
	/// and works just like the IRazorNullable interface
	/// </summary>
	public class NullableDouble : IFormattable, IRazorNullable, IComparable
	{
		private double nativeValue;

		/// <summary>
		/// Creates a new NullableDouble, this will be initialized to zero
		/// </summary>
		public NullableDouble()
		{
		}

		/// <summary>
		/// Creates a new NullableDouble from the double value given
		/// </summary>
		/// <param name="nativeValue">Value to initilize NullableDouble to</param>
		public NullableDouble(double nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		/// <summary>
		/// Gets the string representation of this nullable
		/// </summary>
		/// <returns>String representation of double value</returns>
		public override string ToString()
		{
			return nativeValue.ToString();
		}

		/// <summary>
		/// Get or sets the native value backing the NullableDouble
		/// </summary>
		public Double Value
		{
			get { return nativeValue; }
			set { nativeValue = value; }
		}

        /// <summary>
        /// Gets the string value of this nullable based on the format and provider
        /// </summary>
        /// <param name="format">The string format to print out the double as</param>
        /// <param name="provider">The provider to use for formatting</param>
        /// <returns>
        /// String value of the native data type based on the format and provider given
        /// </returns>
        public string ToString(string format, IFormatProvider provider)
		{
			return nativeValue.ToString(format, provider);
		}

        /// <summary>
        /// Gets the string value of this nullable based on the provider
        /// </summary>
        /// <param name="provider">The provider to use for formatting</param>
        /// <returns>
        /// String value of the native data type based on the provider given
        /// </returns>
        public string ToString(IFormatProvider provider)
		{
			return nativeValue.ToString(provider);
		}

		/// <summary>
		/// Gets the string value of this object based on the format given
		/// </summary>
		/// <param name="format">The format to use</param>
		/// <returns>string value of underlying object</returns>
		public string ToString(string format)
		{
			return nativeValue.ToString(format);
		}

        /// <summary>
        /// Gets the underlying native value of this nullable
        /// </summary>
        /// <returns>native value of this instance</returns>
        public ValueType GetValue()
        {
            // Returns the double boxed.
            return nativeValue;
        }

        /// <summary>
        /// Attempts to parse the given string into a valid NullableDouble
        /// </summary>
        /// <param name="text">The text to parse</param>
        /// <returns>A constructed NullableDouble from the given text</returns>
        public IRazorNullable ParseValue(string text)
        {
            // Ignores this instance's value. It exists so that callers holding only an
            // IRazorNullable can parse text into the same type.
            return NullableDouble.Parse(text);
        }

        /// <summary>
        /// Attempts to parse the given string into a valid NullableDouble
        /// </summary>
        /// <param name="text">The text to parse</param>
        /// <returns>A constructed NullableDouble from the given text</returns>
        public static NullableDouble Parse(string text)
        {
            // Null or empty text means no value and returns null. Other text is parsed with the
            // current culture's separators, so "1,5" reads as 1.5 under a culture that uses a
            // decimal comma. Text that is not a number throws FormatException.
            if ((text == null) || (text == ""))
                return null;

            return new NullableDouble(double.Parse(text));
        }

        /// <summary>
        /// Determines whether the given object is a NullableDouble with the same value
        /// </summary>
        /// <param name="obj">Object to compare against</param>
        /// <returns>true if the values are equal, otherwise false</returns>
        public override bool Equals(Object obj)
        {
            // Only another NullableDouble can be equal. Double.Equals treats NaN as equal to NaN,
            // and 0.0 as equal to -0.0.
            if ((obj == null) || !(obj is NullableDouble))
                return false;

            return nativeValue.Equals(((NullableDouble)obj).Value);
        }

        /// <summary>
        /// Returns the hashcode for the object, this simply calls GetHashCode for the internal
        /// native data type
        /// </summary>
        public override int GetHashCode()
        {
            // Equal values give equal hash codes. Value is mutable, so changing it changes the
            // hash code of an instance already stored as a key.
            return nativeValue.GetHashCode();
        }

        /// <summary>
        /// Compares this current NullableDouble with another one
        /// </summary>
        /// <param name="obj"></param>
        /// <returns>
        /// -1  (this instance is less than x) 
        /// 0   (this instance is equal to x)
        /// 1   (this instance is greater than x)
        /// </returns>
        public int CompareTo(object obj)
        {
            // Null, or any other type, throws ArgumentException. The ordering itself comes from
            // CommonTypes.CompareRazorNullables.
            if (obj is NullableDouble)
            {
                return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
            }
            else
            {
                throw new System.ArgumentException("Object is not a NullableDouble");
            }
        }
    }
}
