/*
 * Keeps Guid values in the untyped list inherited from CollectionBase. The typed wrappers box
 * values going in, and the indexer unboxes them coming out. The validation hooks throw
 * ArgumentException for anything that is not a Guid, including null. That also covers callers who
 * reach the list through the untyped IList interface, so the unboxing cast in the indexer never
 * meets another type.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A strongly typed collection of Guid values.
	/// </summary>
	public class GuidCollection : CollectionBase 
	{ 
		public Guid this[int index] 
		{ 
			get { return (Guid)List[index]; } 
			set { List[index] = value; } 
		} 

		public int Add(Guid value) 
		{ 
			return (List.Add(value)); 
		} 

		public int IndexOf(Guid value) 
		{ 
			// The inner list compares boxed values with Guid.Equals, so a separately built Guid
			// with the same value is found.
			return (List.IndexOf(value)); 
		} 

		public void Insert(int index, Guid value) 
		{ 
			List.Insert(index, value); 
		} 

		public void Remove(Guid value) 
		{ 
			List.Remove(value); 
		} 

		public bool Contains(Guid value) 
		{ 
			// If value is not of type Guid, this will return false. 
			return (List.Contains(value)); 
		} 

		protected override void OnInsert(int index, object value) 
		{ 
			if (!(value is Guid)) 
				throw new ArgumentException("value must be of type Guid.", "value"); 
		} 

		protected override void OnRemove(int index, object value) 
		{ 
			if (!(value is Guid)) 
				throw new ArgumentException("value must be of type Guid.", "value"); 
		} 

		protected override void OnSet(int index, object oldValue, object newValue) 
		{ 
			if (!(newValue is Guid)) 
				throw new ArgumentException("newValue must be of type Guid.", "newValue"); 
		} 

		protected override void OnValidate(object value) 
		{ 
			if (!(value is Guid)) 
				throw new ArgumentException("value must be of type Guid."); 
		} 
	} 
}
