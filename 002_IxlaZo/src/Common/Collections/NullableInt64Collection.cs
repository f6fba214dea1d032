/*
 * Stores NullableInt64 objects in a CollectionBase and narrows its untyped list to that type. The
 * public members pass straight to List, and the overridden hooks, which List calls around Add,
 * Insert, Remove and the indexer's set, throw ArgumentException for any other value or for null.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableInt64Collection : CollectionBase
	{
		#region Property

		public NullableInt64 this [int index]
		{
			get
			{
				return (NullableInt64)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		#endregion

		#region CollectionBase-specific

		public int Add(NullableInt64 value)
		{
			return List.Add(value);
		}

		public int IndexOf(NullableInt64 value)
		{
			// The search matches with the stored objects' Equals rather than by reference and
			// returns -1 when nothing matches; Contains below follows the same rule.
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableInt64 value)
		{
			List.Insert(index, value);
		}

		public void Remove(NullableInt64 value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableInt64 value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (!(value is NullableInt64))
				throw new ArgumentException("value must be of type NullableInt64.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (!(value is NullableInt64))
				throw new ArgumentException("value must be of type NullableInt64.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (!(newValue is NullableInt64))
				throw new ArgumentException("newValue must be of type NullableInt64.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is NullableInt64))
				throw new ArgumentException("value must be of type NullableInt64.");
		}

		#endregion
	}
}
