/*
 * Provides two typed lists, one of NullableGuid and one of NullableByte, built on CollectionBase.
 * Their typed members forward to the inherited List. List's add, insert, set and remove calls run
 * the hooks here before storage changes, so a value of any other type, or null, is rejected with
 * ArgumentException and never stored.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace IxlaZo.Common.Collections
{
	public class NullableGuidCollection : CollectionBase
	{
		/// <summary>
		/// The getter casts the stored object back, and the hooks ensure each element already has
		/// this type, so for a valid index the cast cannot fail.
		/// </summary>
		public NullableGuid this[int index]
		{ 
			get
			{ 
				return ((NullableGuid)List[index]);
			}
			set
			{ 
				List[index] = value;
			}
		}

		/// <summary>
		/// Returns the zero-based position of the new element, which equals the Count before the
		/// call.
		/// </summary>
		public int Add(NullableGuid value) 
		{
			return(List.Add(value));
		}

		public int IndexOf(NullableGuid value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableGuid value)
		{
			List.Insert(index, value);
		}

		/// <summary>
		/// CollectionBase throws ArgumentException when the value is not in the list, rather than
		/// ignoring it.
		/// </summary>
		public void Remove(NullableGuid value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableGuid value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (! (value is NullableGuid))
				throw new ArgumentException("value must be of type NullableGuid.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (! (value is NullableGuid))
				throw new ArgumentException("value must be of type NullableGuid.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (! (newValue is NullableGuid))
				throw new ArgumentException("newValue must be of type NullableGuid.", "newValue");
		}

		/// <summary>
		/// CollectionBase calls this before OnInsert, OnSet and OnRemove, so a wrong type is caught
		/// here first.
		/// </summary>
		protected override void OnValidate(Object value)
		{
			if (! (value is NullableGuid))
				throw new ArgumentException("value must be of type NullableGuid.");
		}
	}

	public class NullableByteCollection : CollectionBase
	{
		/// <summary>
		/// Works like the NullableGuid indexer: reads cast back elements that the hooks have
		/// already type-checked.
		/// </summary>
		public NullableByte this[int index]
		{ 
			get
			{ 
				return ((NullableByte)List[index]);
			}
			set
			{ 
				List[index] = value;
			}
		}

		public int Add(NullableByte value) 
		{
			return(List.Add(value));
		}

		public int IndexOf(NullableByte value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableByte value)
		{
			List.Insert(index, value);
		}

		public void Remove(NullableByte value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableByte value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (! (value is NullableByte))
				throw new ArgumentException("value must be of type NullableByte.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (! (value is NullableByte))
				throw new ArgumentException("value must be of type NullableByte.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (! (newValue is NullableByte))
				throw new ArgumentException("newValue must be of type NullableByte.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			// This is the first check on each add, insert, set or remove, as in
			// NullableGuidCollection.
			if (! (value is NullableByte))
				throw new ArgumentException("value must be of type NullableByte.");
		}
	}
}
