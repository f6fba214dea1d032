/*
 * Holds decimals in the untyped list that CollectionBase provides and adds typed accessors on top.
 * The base class's validation hooks reject any value that is not a decimal, including values added
 * by callers that reach the list through the IList interface.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// Strongly typed collection of decimals
	/// </summary>
	public class DecimalCollection : CollectionBase
	{
		public DecimalCollection()
		{
		}

		public decimal this[int index]
		{
			get
			{
				// The unboxing cast works because every stored item has already passed the hooks
				// below, so the list only ever holds boxed decimals.
				return (decimal)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		public int Add(decimal value)
		{
			return List.Add(value);
		}

		public int IndexOf(decimal value)
		{
			return List.IndexOf(value);
		}

		public void Insert(int index, decimal value)
		{
			List.Insert(index, value);
		}

		public void Remove(decimal value)
		{
			List.Remove(value);
		}

		public bool Contains(decimal value)
		{
			return List.Contains(value);
		}

		protected override void OnInsert(int index, object value)
		{
			if (!(value is decimal))
				throw new ArgumentException("value must be of type Decimal.", "value");
		}

		protected override void OnRemove(int index, object value)
		{
			if (!(value is decimal))
				throw new ArgumentException("value must be of type Decimal.", "value");
		}

		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if (!(newValue is decimal))
				throw new ArgumentException("newValue must be of type Decimal.", "newValue");
		}

		protected override void OnValidate(object value)
		{
			if (!(value is decimal))
				throw new ArgumentException("value must be of type Decimal.");
		}
	}
}
