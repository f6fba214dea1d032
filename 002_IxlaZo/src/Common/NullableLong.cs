/*
 * Wraps a long in a reference type so a value can be absent: Parse gives null for null or empty
 * text, and an instance formats, compares and hashes by its long alone, so two instances holding 5
 * are equal. Ordering is left to CommonTypes.CompareRazorNullables.
 */
namespace IxlaZo.Common
{
	public class NullableLong : System.IFormattable, IRazorNullable, System.IComparable
	{
		private long nativeValue;

		/// <summary>
		/// Leaves the value at 0.
		/// </summary>
		public NullableLong()
		{
		}

		public NullableLong(long nativeValue)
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
		
		public long Value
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

		/// <summary>
		/// Returns the long boxed.
		/// </summary>
		public System.ValueType GetValue()
		{
			return nativeValue;
		}

		public IRazorNullable ParseValue(string text)
		{
			return NullableLong.Parse(text);
		}

		public static NullableLong Parse(string text)
		{
			// Null or empty text yields null rather than zero; other text goes to Int64.Parse,
			// which throws on text such as "12a" or on values past the long range.
			if (text == null || text == "")
			{
				return null;
			}
			else
			{
				return new NullableLong(System.Int64.Parse(text));
			}
		}

		#endregion

		#region Comparison Methods

		public override bool Equals(object obj)
		{
			if (obj == null || !(obj is NullableLong))
			{
				return false;
			}
			else
			{
                return nativeValue.Equals(((NullableLong)obj).Value);
			}
		}

        public override int GetHashCode()
        {
            return nativeValue.GetHashCode();
        }

		public int CompareTo(object obj)
		{
			// Null or any other type throws ArgumentException.
			if (obj is NullableLong)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new System.ArgumentException("Object is not a NullableLong");
			}
		}
		#endregion
	}
}
