/*
 * Wraps a DateTime in a reference type so that a missing date can be a null reference. Parse turns
 * null or empty text into null and any other text into an instance. The ToString overloads and
 * Value forward to the wrapped DateTime. Equality and hashing go by that value, and ordering is
 * delegated to CommonTypes and accepts only NullableDateTime.
 */
using System;
using System.Data.Odbc;

namespace IxlaZo.Common {
	public class NullableDateTime: IFormattable, IRazorNullable, IComparable, INullableDateTime {

		private System.DateTime nativeValue;
		/// <summary>
		/// The wrapped value stays at default(DateTime) until Value is set.
		/// </summary>
		public NullableDateTime() {
		}

		public NullableDateTime(System.DateTime nativeValue) {
			this.nativeValue = nativeValue;
		}

		public override string ToString() {
			return nativeValue.ToString();
		}

		public string ToString(string format, IFormatProvider provider) {
			return nativeValue.ToString(format, provider);
		}

		public string ToString(IFormatProvider provider) {
			return nativeValue.ToString(provider);
		}

		public string ToString(string format) {
			return nativeValue.ToString(format);
		}

		public string ToShortDateString() {
			return nativeValue.ToShortDateString();
		}

		public string ToShortTimeString() {
			return nativeValue.ToShortTimeString();
		}

		public string ToLongDateString() {
			return nativeValue.ToLongDateString();
		}

		public string ToLongTimeString() {
			return nativeValue.ToLongTimeString();
		}

		public DateTime Value {
			get {
				return nativeValue;
			}
			set {
				nativeValue = value;
			}
		}

		public System.ValueType GetValue() {
			return nativeValue;
		}

		public IRazorNullable ParseValue(string text) {
			return Parse(text);
		}

		public static NullableDateTime Parse(string text) {
			if (text == null || text == "") {
				return null;
			}
			// DateTime.Parse reads the text with the current culture and throws FormatException
			// when it cannot read it.
			return new NullableDateTime(DateTime.Parse(text));
		}

		public override bool Equals(object obj) {
			if (obj == null || ! (obj is NullableDateTime)) {
				return false;
			}
			return this.nativeValue.Equals(((NullableDateTime) obj).Value);
		}

		public override int GetHashCode() {
			return nativeValue.GetHashCode();
		}

		public NullableDateTime Now {
			// Each read builds a new instance holding the current local time, whatever this
			// instance holds.
			get { return new NullableDateTime(DateTime.Now); }
		}

		public int CompareTo(object obj) {
			if (obj is NullableDateTime) {
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable) obj);
			} else {
				throw new ArgumentException("Object is not a NullableDateTime");
			}
		}
	}
}
