/*
 * Holds NullableDouble objects in insertion order through CollectionBase. The typed wrappers pass
 * values to List, whose validation hooks below admit only NullableDouble, so the indexer's cast
 * back cannot fail on stored items.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableDoubleCollection : CollectionBase
	{
		public NullableDouble this[int index]
		{
			get{ return (NullableDouble)this.List[index]; }
			set{ this.List[index] = value; }
		}
		public int Add(NullableDouble value)
		{
			return ( this.List.Add( value ) );
		}
		/// <summary>
		/// IndexOf and Contains skip the validation hooks: an absent or foreign value simply yields
		/// -1 or false, with matches found through each stored object's Equals.
		/// </summary>
		public int IndexOf(NullableDouble value)
		{
			return ( this.List.IndexOf( value ) );
		}
		public void Insert(int index, NullableDouble value)
		{
			// Valid indexes run from 0 to Count, and Count appends at the end.
			this.List.Insert( index, value );
		}
		public void Remove(NullableDouble value)
		{
			this.List.Remove( value );
		}
		public bool Contains(NullableDouble value)
		{
			// If value is not of type Double, this will return false.
			return ( this.List.Contains( value ) );
		}
		protected override void OnInsert(int index, object value)
		{
			if ( !(value is NullableDouble) )
				throw new ArgumentException("value must be of type NullableDouble.", "value");
		}
		protected override void OnRemove(int index, object value)
		{
			if ( !(value is NullableDouble) )
				throw new ArgumentException("value must be of type NullableDouble.", "value");
		}
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if ( !(newValue is NullableDouble) )
				throw new ArgumentException("newValue must be of type NullableDouble.", "newValue");
		}
		protected override void OnValidate(object value)
		{
			if ( !(value is NullableDouble) )
				throw new ArgumentException( "value must be of type NullableDouble." );
		}
	}
}
