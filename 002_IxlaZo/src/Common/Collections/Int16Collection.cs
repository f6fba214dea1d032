/*
 * Strongly typed list of short values built on CollectionBase, following the same pattern as the
 * DateTime list. Typed members box into the inner List, and the overridden hooks reject any value
 * that is not Int16.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class Int16Collection :  System.Collections.CollectionBase
	{

		public short this[int index] 
		{
			get
			{
				return (short)List[index];
			}
			set
			{
				List[index] = value;
			}
		}
		
		public int Add(short value)
		{
			// The value is boxed as Int16 here. An int added through the untyped IList would box
			// as Int32 and be rejected by OnValidate.
			return List.Add(value);
		}
		
		public int IndexOf(short value) 
		{
			// IndexOf, Contains and Remove match by value, because boxed Int16 values are compared
			// with Equals.
			return List.IndexOf(value);
		}
		
		public void Insert(int index, short value) 
		{
			List.Insert(index, value);
		}
		
		public void Remove(short value) 
		{
			List.Remove(value);
		}
		
		public bool Contains(short value) 
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value) 
		{
			if (! (value is System.Int16))
				throw new ArgumentException("value must be of type Int16.", "value");
		}

		protected override void OnRemove(int index, Object value) 
		{
			if (! (value is System.Int16))
				throw new ArgumentException("value must be of type Int16.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue) 
		{
			if (! (newValue is System.Int16))
				throw new ArgumentException("newValue must be of type Int16.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is System.Int16))
				throw new ArgumentException("value must be of type Int16.");
		}
	}
}
