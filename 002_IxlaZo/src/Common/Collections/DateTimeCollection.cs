/*
 * Strongly typed list of DateTime values built on CollectionBase. The typed members box each value
 * into the inner List. The overridden hooks throw ArgumentException whenever a non-DateTime
 * reaches the list, including values passed through its untyped IList interface.
 */
using System;

namespace IxlaZo.Common.Collections
{
	public class DateTimeCollection :  System.Collections.CollectionBase
	{

		public System.DateTime this[int index] 
		{
			get
			{
				// The hooks below admit only DateTime, so this unboxing cast holds for every
				// stored item.
				return (System.DateTime) List[index];
			}
			set
			{
				List[index] = value;
			}
		}
		
		public int Add(System.DateTime value)
		{
			return List.Add(value);
		}
		
		public int IndexOf(System.DateTime value) 
		{
			// Boxed DateTime values are compared with Equals, so IndexOf, Contains and Remove
			// match by value, not by reference.
			return List.IndexOf(value);
		}
		
		public void Insert(int index, System.DateTime value) 
		{
			List.Insert(index, value);
		}
		
		public void Remove(System.DateTime value) 
		{
			List.Remove(value);
		}
		
		public bool Contains(System.DateTime value) 
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value) 
		{
			if (! (value is System.DateTime))
				throw new ArgumentException("value must be of type DateTime.", "value");
		}

		protected override void OnRemove(int index, Object value) 
		{
			if (! (value is System.DateTime))
				throw new ArgumentException("value must be of type DateTime.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue) 
		{
			if (! (newValue is System.DateTime))
				throw new ArgumentException("newValue must be of type DateTime.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is System.DateTime))
				throw new ArgumentException("value must be of type DateTime.");
		}
	}
}
