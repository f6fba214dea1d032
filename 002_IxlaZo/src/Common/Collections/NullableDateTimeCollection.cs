/*
 * Keeps an ordered list of NullableDateTime objects on top of CollectionBase. The typed members
 * hand straight to the inherited List, and the On... overrides reject anything else. So items
 * slipped in through the untyped IList interface, null included, throw ArgumentException before
 * the inner list changes.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableDateTimeCollection : CollectionBase
	{
		public NullableDateTime this[int index]
		{
			get{ return (NullableDateTime)this.List[index]; }
			set{ this.List[index] = value; }
		}
		public int Add(NullableDateTime value)
		{
			// Returns the zero-based slot the item landed in, so the first Add returns 0 and the
			// third returns 2.
			return ( this.List.Add( value ) );
		}
		public int IndexOf(NullableDateTime value)
		{
			return ( this.List.IndexOf( value ) );
		}
		public void Insert(int index, NullableDateTime value)
		{
			this.List.Insert( index, value );
		}
		public void Remove(NullableDateTime value)
		{
			// The inherited IList.Remove validates the value and throws ArgumentException when no
			// equal item is found.
			this.List.Remove( value );
		}
		public bool Contains(NullableDateTime value)
		{
			// If value is not of type DateTime, this will return false.
			return ( this.List.Contains( value ) );
		}
		protected override void OnInsert(int index, object value)
		{
			if ( !(value is NullableDateTime) )
				throw new ArgumentException("value must be of type NullableDateTime.", "value");
		}
		protected override void OnRemove(int index, object value)
		{
			if ( !(value is NullableDateTime) )
				throw new ArgumentException("value must be of type NullableDateTime.", "value");
		}
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if ( !(newValue is NullableDateTime) )
				throw new ArgumentException("newValue must be of type NullableDateTime.", "newValue");
		}
		protected override void OnValidate(object value)
		{
			if ( !(value is NullableDateTime) )
				throw new ArgumentException( "value must be of type NullableDateTime." );
		}
	}
}
