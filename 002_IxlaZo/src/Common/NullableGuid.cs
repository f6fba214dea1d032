/*
 * Wraps a Guid in a reference type so that a null reference can mean no value. Equality and
 * hashing follow the wrapped Guid, and ordering goes through CommonTypes.CompareRazorNullables.
 */
using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// Nullable wrapper around a Guid
	/// </summary>
	public class NullableGuid : IFormattable, IRazorNullable, IComparable
	{
		private Guid nativeValue;

		public NullableGuid()
		{
		}

		public NullableGuid(Guid nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		public override string ToString()
		{
			return nativeValue.ToString();
		}

		public Guid Value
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

		public static NullableGuid Parse(string text)
		{
			// Null and empty text both give a null reference rather than a wrapper. Any other text
			// goes to the Guid constructor, which throws FormatException when the text is not a
			// valid Guid.
			if (text == null || text == "")
			{
				return null;
			}
			return new NullableGuid(new Guid(text));
		}

		public override bool Equals(object obj)
		{
			if (obj == null || !(obj is NullableGuid))
			{
				return false;
			}
			return nativeValue.Equals(((NullableGuid)obj).Value);
		}

		public override int GetHashCode()
		{
			return nativeValue.GetHashCode();
		}

		public int CompareTo(object obj)
		{
			// A null argument falls through to the else branch and throws, because null is never a
			// NullableGuid.
			if (obj is NullableGuid)
			{
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else
			{
				throw new ArgumentException("Object is not a NullableGuid");
			}
		}
	}
}
