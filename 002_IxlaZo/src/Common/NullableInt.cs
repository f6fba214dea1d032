using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// A nullable int. Supports all interfaces that int support, in addition
	/// to the IRazorNullable interface. It also implements the equality operator based 
	/// on underlying value. To check a nullable value, set it to 'null'.
	/// </summary>
	public class NullableInt : IFormattable, IRazorNullable, IComparable
	{
		/// <summary>
		/// A hackish way to store the nullable value and avoid making a copy
		/// every time someone sets or gets the underlying value
		/// </summary>
		private Int32 nativeValue;
		
		/// <summary>
		/// Wraps 0. A missing value is a null reference, not a state of this object.
		/// </summary>
		public NullableInt()
		{

		}
		
		public NullableInt(Int32 nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		public override string ToString()
		{
			return this.nativeValue.ToString();
		}

		#region IRazorNullable

		// the underlying type of the Nullable 
		public Int32 Value
		{
			get {
				return this.nativeValue;
			}
			set {
				this.nativeValue = value;
			}
		}

		#region IFormattable methods

		public string ToString(string format, IFormatProvider provider)
		{
			return this.nativeValue.ToString(format, provider);
		}
		
		public string ToString(IFormatProvider provider)
		{
			return this.nativeValue.ToString(provider);
		}
		
		public string ToString(string format)
		{
			return this.nativeValue.ToString(format);
		}

		#endregion
		
		public ValueType GetValue()
		{
			// Returns the Int32 boxed.
			return this.nativeValue;			
		}

		public IRazorNullable ParseValue(string text)
		{
			return Parse(text);
		}

		public static NullableInt Parse(string text)
		{
			// Only null and "" give null. Whitespace-only text reaches Int32.Parse and throws
			// FormatException.
			if(text == null || text == "") {
				return null;
			}

			// Values beyond the Int32 range, such as "3000000000", throw OverflowException.
			return new NullableInt( Int32.Parse(text) );			
		}

		#endregion

		#region System.Object Overrides

		public override bool Equals(object obj)
		{
			// Matches only another NullableInt. A boxed int with the same value is not equal.
			if(obj == null || !(obj is NullableInt)) {
				return false;
			}
			
			return this.nativeValue.Equals( ((NullableInt)obj).Value );
		}
				
		public override int GetHashCode()
		{
			// Uses the Int32 hash so that equal wrappers hash alike.
			return this.nativeValue.GetHashCode();
		}

		#endregion
		
		#region IComparable methods

		public int CompareTo(object obj)
		{
			if(obj is NullableInt) {
				// Any other type, including null, throws ArgumentException.
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else {
				throw new ArgumentException("Object is not a NullableInt");
			}
		}

		#endregion

	}
}
