/*
 * Wraps a bool in a reference type so that "no value" can be represented by a null reference
 * instead of by false. Parse and its IRazorNullable counterpart ParseValue turn text into an
 * instance, giving null for null or empty text. Equality and hashing use only the wrapped bool,
 * while ordering is handed to CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	public class NullableBoolean : IRazorNullable, IComparable
    {
        private bool nativeValue;


        /// <summary>
        /// The parameterless constructor leaves the wrapped value at false.
        /// </summary>
        public NullableBoolean()
        {
        }

        public NullableBoolean(bool nativeValue)
        {
            this.nativeValue = nativeValue;
        }


        public override string ToString()
        {
            return nativeValue.ToString();
        }

        public bool Value
        {
            get { return nativeValue; }
            set { nativeValue = value; }
        }

        #region IRazorNullable Members

        /// <summary>
        /// The bool is boxed, so callers receive it as a ValueType.
        /// </summary>
        public ValueType GetValue()
        {
            return nativeValue;
        }

        public IRazorNullable ParseValue(string text)
        {
            return NullableBoolean.Parse(text);
        }

        #endregion

        public static NullableBoolean Parse(string text)
        {
            // Check for empty string, return nulls if that's the case
            if ((text == null) || (text == string.Empty))
                return null;

            // bool.Parse ignores case and surrounding whitespace, so " TRUE " parses, but text
            // such as "yes" throws FormatException rather than returning null.
            return new NullableBoolean(bool.Parse(text));
        }


        #region IComparable Members

        /// <summary>
        /// Any other argument, including null, throws ArgumentException.
        /// </summary>
        public int CompareTo(object obj)
        {
            // If comparing with another NullableBoolean, use the common nullable comparison.
            if ( obj is NullableBoolean)
                return CommonTypes.CompareRazorNullables(this,(NullableBoolean)obj);
            else 
                throw new ArgumentException("Object is not a NullableBoolean");
        }

        public override bool Equals(object obj)
        {
            if (obj == null || !(obj is NullableBoolean))
                return false;
            return nativeValue.Equals(((NullableBoolean)obj).Value);
        }

        public override int GetHashCode()
        {
            return nativeValue.GetHashCode ();
        }

        #endregion
    }
}
