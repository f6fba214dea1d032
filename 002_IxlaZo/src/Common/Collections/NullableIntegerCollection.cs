/*
 * Wraps CollectionBase so that it stores only NullableInteger objects. Typed methods forward to
 * List, while the overrides below guard every path that changes contents. Lookups compare items by
 * Equals, and mismatched types are refused with ArgumentException.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableIntegerCollection : CollectionBase
	{
		public NullableInteger this[int index]
		{
			get{ return (NullableInteger)this.List[index]; }
			set{ this.List[index] = value; }
		}
		public int Add(NullableInteger value)
		{
			return ( this.List.Add( value ) );
		}
		public int IndexOf(NullableInteger value)
		{
			return ( this.List.IndexOf( value ) );
		}
		public void Insert(int index, NullableInteger value)
		{
			this.List.Insert( index, value );
		}
		public void Remove(NullableInteger value)
		{
			this.List.Remove( value );
		}
		public bool Contains(NullableInteger value)
		{
			// If value is not of type Integer, this will return false.
			return ( this.List.Contains( value ) );
		}
		protected override void OnInsert(int index, object value)
		{
			if ( !(value is NullableInteger) )
				throw new ArgumentException("value must be of type NullableInteger.", "value");
		}
		protected override void OnRemove(int index, object value)
		{
			if ( !(value is NullableInteger) )
				throw new ArgumentException("value must be of type NullableInteger.", "value");
		}
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if ( !(newValue is NullableInteger) )
				throw new ArgumentException("newValue must be of type NullableInteger.", "newValue");
		}
		/// <summary>
		/// CollectionBase calls OnValidate before OnInsert, OnRemove and OnSet, so a wrong type is
		/// rejected here first. The same check in those hooks acts only as a second guard.
		/// </summary>
		protected override void OnValidate(object value)
		{
			if ( !(value is NullableInteger) )
				throw new ArgumentException( "value must be of type NullableInteger." );
		}
	}
}
