/*
 * Holds NullableFloat objects in a CollectionBase, with typed wrappers that forward to the base
 * List so each add, insert, remove and set goes through the validation hooks below. Only IndexOf
 * and Contains read without a type check. Null is refused, since a null reference fails each is
 * test.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableFloatCollection : CollectionBase
	{
		#region Property

		public NullableFloat this [int index]
		{
			get
			{
				return (NullableFloat)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		#endregion

		#region CollectionBase-specific

		/// <summary>
		/// Returns the index the new item landed at, which equals Count before the call; for an
		/// empty collection that is 0.
		/// </summary>
		public int Add(NullableFloat value)
		{
			return List.Add(value);
		}

		public int IndexOf(NullableFloat value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableFloat value)
		{
			List.Insert(index, value);
		}

		public void Remove(NullableFloat value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableFloat value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (!(value is NullableFloat))
				throw new ArgumentException("value must be of type NullableFloat.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (!(value is NullableFloat))
				throw new ArgumentException("value must be of type NullableFloat.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (!(newValue is NullableFloat))
				throw new ArgumentException("newValue must be of type NullableFloat.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is NullableFloat))
				throw new ArgumentException("value must be of type NullableFloat.");
		}

		#endregion
	}
}
