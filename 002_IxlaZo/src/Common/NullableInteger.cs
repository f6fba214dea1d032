using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// Nullable Integer, this class acts just as a container for the int native type
	/// and inherits all IRazorNullable behavior
	/// </summary>
	public class NullableInteger : IFormattable, IRazorNullable, IComparable
	{
		private int nativeValue;

		/// <summary>
		/// Creates a new NullableInteger, this will be initialized to zero
		/// </summary>
		public NullableInteger()
		{
		}

		/// <summary>
		/// Creates a new NullableInteger object from the int value given
		/// </summary>
		/// <param name="nativeValue">Value to initilize NullableInteger to</param>
		public NullableInteger(int nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		/// <summary>
		/// Gets the string representation of this nullable
		/// </summary>
		/// <returns>String representation of int value</returns>
		public override string ToString()
		{
			return nativeValue.ToString();
		}

		/// <summary>
		/// Get or sets the native value backing the NullableInteger
		/// </summary>
		public Int32 Value
		{
			get { return nativeValue; }
			set { nativeValue = value; }
		}

        /// <summary>
        /// Gets the string value of this nullable based on the format and provider
        /// </summary>
        /// <param name="format">The string format to print out the integer as</param>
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
            // Returns the int boxed.
            return nativeValue;
        }

        /// <summary>
        /// Attempts to parse the given string into a valid NullableInteger
        /// </summary>
        /// <param name="text">The text to parse</param>
        /// <returns>A constructed NullableInteger from the given text</returns>
        public IRazorNullable ParseValue(string text)
        {
            // Ignores this instance's value. It exists so that callers holding only an
            // IRazorNullable can parse text into the same type.
            return NullableInteger.Parse(text);
        }

        /// <summary>
        /// Attempts to parse the given string into a valid NullableInteger
        /// </summary>
        /// <param name="text">The text to parse</param>
        /// <returns>A constructed NullableInteger from the given text</returns>
        public static NullableInteger Parse(string text)
        {
            // Null or empty text means no value and returns null. Whitespace, non-numeric text or
            // values outside the int range reach int.Parse, which throws FormatException or
            // OverflowException under the current culture.
            if ((text == null) || (text == ""))
                return null;

            return new NullableInteger(int.Parse(text));
        }

        /// <summary>
        /// Determines whether the given object is a NullableInteger with the same value
        /// </summary>
        /// <param name="obj">Object to compare against</param>
        /// <returns>true if the values are equal, otherwise false</returns>
        public override bool Equals(Object obj)
        {
            // Only another NullableInteger can be equal. A boxed int of the same value compares as
            // unequal.
            if ((obj == null) || !(obj is NullableInteger))
                return false;

            return nativeValue.Equals(((NullableInteger)obj).Value);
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
        /// Compares this current NullableInteger with another one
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
            if (obj is NullableInteger)
            {
                return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
            }
            else
            {
                throw new System.ArgumentException("Object is not a NullableInteger");
            }
        }
    }
}
