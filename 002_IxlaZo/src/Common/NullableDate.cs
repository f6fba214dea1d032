/*
 * Wraps a DateTime in a reference type so that a missing date can be held as a null NullableDate.
 * Parse yields null for null or empty text, Value and GetValue expose the wrapped date, and the
 * ToString family forwards to DateTime. Equals and GetHashCode go by the wrapped date, while
 * CompareTo hands ordering to CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	public class NullableDate : IFormattable, IRazorNullable, IComparable, INullableDateTime
	{
		private DateTime nativeValue;

		#region Constructors

		/// <summary>
		/// Leaves nativeValue at default(DateTime), which is DateTime.MinValue, not null.
		/// </summary>
		public NullableDate()
		{
		}

		public NullableDate(DateTime nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		#endregion

		#region DateTime-inspired members

		public override string ToString()
		{
			return nativeValue.ToString();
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

		public string ToShortDateString()
		{
			return nativeValue.ToShortDateString();
		}

		public string ToShortTimeString()
		{
			return nativeValue.ToShortTimeString();
		}

		public string ToLongDateString()
		{
			return nativeValue.ToLongDateString();
		}

		public  string ToLongTimeString()
		{
			return nativeValue.ToLongTimeString();
		}

		#endregion

		#region IRazorNullable members

		public DateTime Value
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

		public System.ValueType GetValue()
		{
			return nativeValue;
		}

		public IRazorNullable ParseValue(string text)
		{
			return NullableDate.Parse(text);
		}

		public static NullableDate Parse(string text)
		{
			// Empty input means no date, so the caller gets null rather than an object. Other text
			// goes to DateTime.Parse under the current culture, which throws FormatException if
			// the text is not a date.
			if (text == null || text == "")
			{
				return null;
			}

			return new NullableDate(DateTime.Parse(text));
		}

		#endregion

		#region Native object

		public override bool Equals(object obj)
		{
			// Equality is by value: two separate instances holding the same DateTime are equal,
			// which keeps GetHashCode below consistent.
			if (obj == null || !(obj is NullableDate))
			{
				return false;
			}

			return nativeValue.Equals(((NullableDate)obj).Value);
		}

		public override int GetHashCode()
		{
			return nativeValue.GetHashCode();
		}

		#endregion

		#region Static helpers

		public static NullableDate Now
		{
			get
			{
				return new NullableDate(DateTime.Now);
			}
		}

		#endregion

		#region IComparable Members

		public int CompareTo(object obj)
		{
			// A null argument fails this is test and throws as well.
			if (obj is NullableDate)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableDate");
			}
		}

		#endregion
	}
}
