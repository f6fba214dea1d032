/*
 * Stores float values, boxed inside CollectionBase's inner list, with typed wrappers that unbox on
 * read. The validation hooks accept only boxed float, so a double such as 1.5 added through IList
 * throws ArgumentException rather than being converted.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class SingleCollection : CollectionBase
	{
		public float this[int index]
		{
			get{ return (float) this.List[index]; }
			set{ this.List[index] = value; }
		}
		public int Add(float value)
		{
			return ( this.List.Add( value ) );
		}
		public int IndexOf(float value)
		{
			// Matching uses Single.Equals, so IndexOf(float.NaN) finds a stored NaN even though
			// NaN == NaN is false.
			return ( this.List.IndexOf( value ) );
		}
		public void Insert(int index, float value)
		{
			this.List.Insert( index, value );
		}
		public void Remove(float value)
		{
			this.List.Remove( value );
		}
		public bool Contains(float value)
		{
			// If value is not of type float, this will return false.
			return ( this.List.Contains( value ) );
		}
		protected override void OnInsert(int index, object value)
		{
			if ( !(value is float) )
				throw new ArgumentException("value must be of type Single.", "value");
		}
		protected override void OnRemove(int index, object value)
		{
			if ( !(value is float) )
				throw new ArgumentException("value must be of type Single.", "value");
		}
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if ( !(newValue is float) )
				throw new ArgumentException("newValue must be of type Single.", "newValue");
		}
		protected override void OnValidate(object value)
		{
			if ( !(value is float) )
				throw new ArgumentException( "value must be of type Single." );
		}
	}
}
