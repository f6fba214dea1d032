using System;

namespace IxlaZo.Common
{
	/// <summary>
	/// A nullable Int16. Supports all interfaces that Int16 support, in addition
	/// to the IRazorNullable interface. It also implements the equality operator based 
	/// on underlying value. To check a nullable value, set it to 'null'.
	/// </summary>
	public class NullableShort : IFormattable, IRazorNullable, IComparable
	{
		/// <summary>
		/// A hackish way to store the nullable value and avoid making a copy
		/// every time someone sets or gets the underlying value
		/// </summary>
		private Int16 nativeValue;
		
		/// <summary>
		/// Wraps 0. Absence of a value is expressed by a null reference, never by a state of this
		/// object.
		/// </summary>
		public NullableShort()
		{

		}
		
		public NullableShort(Int16 nativeValue)
		{
			this.nativeValue = nativeValue;
		}

		public override string ToString()
		{
			return this.nativeValue.ToString();
		}

		#region IRazorNullable

		// the underlying type of the Nullable 
		public Int16 Value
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
		
		/// <summary>
		/// Returns the Int16 boxed.
		/// </summary>
		public ValueType GetValue()
		{
			return this.nativeValue;			
		}

		public IRazorNullable ParseValue(string text)
		{
			return Parse(text);
		}

		public static NullableShort Parse(string text)
		{
			// Only null and "" give a null reference. Whitespace such as " " reaches Int16.Parse
			// and throws FormatException.
			if(text == null || text == "") {
				return null;
			}

			// Values outside -32768 to 32767 throw OverflowException.
			return new NullableShort( Int16.Parse(text) );			
		}

		#endregion
		
		#region System.Object Overrides

		public override bool Equals(object obj)
		{
			// Equal only to another NullableShort with the same value. A plain Int16 of the same
			// number compares unequal.
			if(obj == null || !(obj is NullableShort)) {
				return false;
			}
			
			return this.nativeValue.Equals( ((NullableShort)obj).Value );
		}
				
		public override int GetHashCode()
		{
			// Uses the Int16 hash, so wrappers that are equal also hash alike.
			return this.nativeValue.GetHashCode();
		}

		#endregion
			
		#region IComparable methods

		public int CompareTo(object obj)
		{
			if(obj is NullableShort) {
				// Any other type, and null, throws ArgumentException.
				return CommonTypes.CompareRazorNullables(this, (IRazorNullable)obj);
			}
			else {
				throw new ArgumentException("Object is not a NullableShort");
			}
		}

		#endregion

	}
}
