/*
 * Wraps a byte in a class so that a missing value can be a null reference instead of zero. Parse
 * turns null or empty text into null and sends other text through byte.Parse. Equals and
 * GetHashCode use only the wrapped byte, and CompareTo passes ordering to
 * CommonTypes.CompareRazorNullables.
 */
namespace IxlaZo.Common
{
	public class NullableByte : System.IFormattable, IRazorNullable, System.IComparable
	{
		private byte nativeValue;

		/// <summary>
		/// The field keeps its default, so an instance made here holds 0.
		/// </summary>
		public NullableByte()
		{
		}

		public NullableByte(byte nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		#region Major Methods

		public override string ToString()
		{
			return nativeValue.ToString();
		}

		#endregion

		#region Properties
		
		public byte Value
		{
			get{return nativeValue;}
			set{nativeValue = value;}
		}

        #endregion

        #region IFormattable Methods

        public string ToString(string format, System.IFormatProvider provider)
		{
			return nativeValue.ToString(format, provider);
		}

        public string ToString(System.IFormatProvider provider)
        {
            return nativeValue.ToString(provider);
        }

        public string ToString(string format)
        {
            return nativeValue.ToString(format);
        }

        #endregion

        #region Static Methods

		public System.ValueType GetValue()
		{
			return nativeValue;
		}

		public IRazorNullable ParseValue(string text)
		{
			return NullableByte.Parse(text);
		}

		public static NullableByte Parse(string text)
		{
			// Empty input gives a null reference, not an instance holding 0. Other text goes to
			// byte.Parse, which throws for non-digits or for values outside 0 to 255, such as
			// "256".
			if (text == null || text == "")
			{
				return null;
			}
			else
			{
				return new NullableByte(byte.Parse(text));
			}
		}

		#endregion

		#region Comparison Methods

		public override bool Equals(object obj)
		{
			if (obj == null || !(obj is NullableByte))
			{
				return false;
			}
			else
			{
                return nativeValue.Equals(((NullableByte)obj).Value);
			}
		}

        public override int GetHashCode()
        {
            return nativeValue.GetHashCode();
        }

		public int CompareTo(object obj)
		{
			// A null argument fails this test, so CompareTo(null) throws rather than sorting null
			// first.
			if (obj is NullableByte)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new System.ArgumentException("Object is not a NullableByte");
			}
		}
		#endregion
	}
}
