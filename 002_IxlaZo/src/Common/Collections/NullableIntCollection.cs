/*
 * Keeps a type-checked list of NullableInt objects. Each typed member delegates to the List of
 * CollectionBase, which calls OnValidate first and then the matching OnInsert, OnRemove or OnSet,
 * so anything that is not a NullableInt, null included, is turned away with ArgumentException.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableIntCollection : CollectionBase
	{
		#region Property

		public NullableInt this [int index]
		{
			get
			{
				return (NullableInt)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		#endregion

		#region CollectionBase-specific

		public int Add(NullableInt value)
		{
			return List.Add(value);
		}

		public int IndexOf(NullableInt value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableInt value)
		{
			// Index may range from 0 to Count, where Count appends; items at and after index move
			// up by one.
			List.Insert(index, value);
		}

		public void Remove(NullableInt value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableInt value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (!(value is NullableInt))
				throw new ArgumentException("value must be of type NullableInt.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (!(value is NullableInt))
				throw new ArgumentException("value must be of type NullableInt.", "value");
		}

		/// <summary>
		/// Only the new value is checked; the old one was validated when it was stored.
		/// </summary>
		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (!(newValue is NullableInt))
				throw new ArgumentException("newValue must be of type NullableInt.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is NullableInt))
				throw new ArgumentException("value must be of type NullableInt.");
		}

		#endregion
	}
}
