/*
 * Stores int values in a CollectionBase list and throws ArgumentException for any value that is
 * not a boxed int, so every element can be unboxed when read back. IntegerCollection inherits this
 * behaviour unchanged.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class intCollection : CollectionBase 
	{
		public int this[int index]   
		{
			// The cast unboxes the stored object, and the hooks below keep every element an int,
			// so it does not fail on type.
			get   {return (int)List[index];}
			set   {List[index] = value;}
		}

		public int Add(int value)   
		{
			return List.Add(value);
		}
		
		public int IndexOf(int value)   
		{
			return List.IndexOf(value);
		}
		
		public void Insert(int index, int value) 
		{
			List.Insert(index, value); 
		}
		
		public void Remove(int value)   
		{
			List.Remove(value);
		}
		
		public bool Contains(int value)   
		{
			// If value is not of type Int32, this will return false.
			return List.Contains(value);
		}

		protected override void OnInsert(int index, object value) 
		{
			if ( ! ( value is int ) )
				throw new ArgumentException("value must be of type int.", "value");
		}
		
		protected override void OnRemove(int index, object value)
		{
			if ( ! ( value is int ) )
				throw new ArgumentException("value must be of type int.", "value");		
		}
		
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if (! (newValue is int))
				throw new ArgumentException("newValue must be of type int.", "newValue");
		}

		/// <summary>
		/// CollectionBase runs OnValidate before an insert, set or remove, so this check also
		/// covers writes made through the non-generic IList view.
		/// </summary>
		protected override void OnValidate(Object value)
		{
			if ( ! ( value is int ) )
				throw new ArgumentException("value must be of type int.");	
		}
	}
}

//Provided to ease change-over to Common.
namespace IxlaZo.Common.Collections
{
	public class IntegerCollection : intCollection 
	{
	}
}
