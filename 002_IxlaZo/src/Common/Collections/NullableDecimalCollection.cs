/*
 * Keeps a list of NullableDecimal objects on top of CollectionBase. The typed members forward to
 * the base List, whose hooks run OnValidate and then OnInsert, OnRemove or OnSet. Any other type,
 * null included, is refused with ArgumentException before it is stored.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	public class NullableDecimalCollection : CollectionBase
	{
		#region Property

		/// <summary>
		/// The cast cannot fail for a stored item, because every insert and every set first passes
		/// the type checks below; an index outside 0 to Count-1 throws.
		/// </summary>
		public NullableDecimal this [int index]
		{
			get
			{
				return (NullableDecimal)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		#endregion

		#region CollectionBase-specific

		public int Add(NullableDecimal value)
		{
			return List.Add(value);
		}

		public int IndexOf(NullableDecimal value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, NullableDecimal value)
		{
			List.Insert(index, value);
		}

		public void Remove(NullableDecimal value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableDecimal value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, Object value)
		{
			if (!(value is NullableDecimal))
				throw new ArgumentException("value must be of type NullableDecimal.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (!(value is NullableDecimal))
				throw new ArgumentException("value must be of type NullableDecimal.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (!(newValue is NullableDecimal))
				throw new ArgumentException("newValue must be of type NullableDecimal.", "newValue");
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is NullableDecimal))
				throw new ArgumentException("value must be of type NullableDecimal.");
		}

		#endregion
	}
}
