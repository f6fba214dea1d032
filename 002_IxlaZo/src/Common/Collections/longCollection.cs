/*
 * Keeps an ordered list of long values on top of CollectionBase. It offers a typed indexer and
 * Add, IndexOf, Insert, Remove and Contains over the inner List. The On* overrides reject any
 * boxed value that is not a long, so values arriving through the untyped IList interface are
 * checked as well.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class longCollection : CollectionBase
	{
		public long this[int index]
		{
			get
			{
				return( (long)List[index] );
			}
			set
			{
				List[index] = value;
			}
		}
		
		public int Add( long value )
		{
			return( List.Add( value ) );
		}
		
		public int IndexOf( long value )
		{
			return( List.IndexOf( value ) );
		}
		
		public void Insert( int index, long value )
		{
		  List.Insert( index, value );
		}
		
		public void Remove( long value )
		{
		  List.Remove( value );
		}
		
		public bool Contains( long value )
		{
		  // If value is not of type long, this will return false.
		  return( List.Contains( value ) );
		}
		
		/// <summary>
		/// A boxed int or other numeric type fails this test even when its value would fit in a
		/// long, because only an exact long passes.
		/// </summary>
		protected override void OnInsert( int index, Object value )
		{
		   if ( !(value is long) )
		      throw new ArgumentException( "value must be of type long.", "value" );
		}
		
		protected override void OnRemove( int index, Object value )
		{
		   if ( !(value is long) )
		      throw new ArgumentException( "value must be of type long.", "value" );
		}
		
		protected override void OnSet( int index, Object oldValue, Object newValue )
		{
		   if ( !(newValue is long) )
		      throw new ArgumentException( "newValue must be of type long.", "newValue" );
		}
		
		protected override void OnValidate( Object value )
		{
		   if ( !(value is long) )
		      throw new ArgumentException( "value must be of type long." );
		}
	}
}
