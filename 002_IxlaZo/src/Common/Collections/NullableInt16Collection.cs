using System;
using System.Collections;
using IxlaZo.Common;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A strongly typed collection of NullableInt16 objects.
	/// </summary>
	public class NullableInt16Collection : CollectionBase
	{
		/// <summary>
		/// Gets or sets the NullableInt16 element at the specified index.
		/// </summary>
		/// <param name="index">
		/// The zero-based index of the element to get or set.</param>
		/// <value>The NullableInt16 element at the noted index.</value>
		/// <exception cref="System.ArgumentOutOfRangeException">Index is less than low bound of the array - or - Index is equal to or greater than count of the array.</exception>
		public NullableInt16 this[int index]
		{
			get
			{
				return (NullableInt16) this.List[index];
			}
			set
			{
				this.List[index] = value;
			}
		}

		/// <summary>
		/// Adds the specified object to the NullableInt16Collection.
		/// </summary>
		/// <param name="value">
		/// An NullableInt16 node.</param>
		/// <returns>The zero-based index of the element added to the NullableInt16Collection.</returns>
		public int Add(NullableInt16 value)
		{
			return this.List.Add(value);
		}

		/// <summary>
		/// Returns the index of the NullableInt16 in the NullableInt16Collection.
		/// </summary>
		/// <param name="value">
		/// A NullableInt16 node.
		/// </param>
		/// <returns>The zero-based index of the value if found; otherwise, -1.</returns>
		public int IndexOf(NullableInt16 value)
		{
			// Matching uses Equals on the element type, so two distinct objects may count as the
			// same element.
			return this.List.IndexOf(value);
		}

		/// <summary>
		/// Inserts the specified NullableInt16 object into the NullableInt16Collection at the given index.
		/// </summary>
		/// <param name="index">The zero-based index at which the value is inserted.</param>
		/// <param name="value">
		/// The NullableInt16 object to insert into the NullableInt16Collection.</param>
		public void Insert(int index, NullableInt16 value)
		{
			this.List.Insert(index, value);
		}

		/// <summary>
		/// Removes the first occurrence of a specific NullableInt16 object from the NullableInt16Collection.
		/// </summary>
		/// <param name="value">The NullableInt16 object to remove from the NullableInt16Collection.</param>
		public void Remove(NullableInt16 value)
		{
			// If no equal element is present, the base list throws ArgumentException rather than
			// ignoring the call. Check Contains first when the value may be absent.
			this.List.Remove(value);
		}

		/// <summary>
		/// Determines whether a NullableInt16 object is in the NullableInt16Collection.
		/// </summary>
		/// <param name="value">The NullableInt16 object to locate in the NullableInt16Collection.</param>
		/// <returns>true if value is found in the NullableInt16 array; otherwise, false.</returns>
		public bool Contains(NullableInt16 value)
		{
			return this.List.Contains(value);
		}

		protected override void OnInsert(int index, object value)
		{
			if (!(value is NullableInt16))
				throw new ArgumentException("value must be of type NullableInt16.", "value");
		}

		/// <summary>
		/// Runs for both Remove and RemoveAt, before the element is taken out. Clear does not call
		/// this.
		/// </summary>
		protected override void OnRemove(int index, object value)
		{
			if (!(value is NullableInt16))
				throw new ArgumentException("value must be of type NullableInt16.", "value");
		}

		/// <summary>
		/// Only the incoming value is checked; the element being replaced is not inspected.
		/// </summary>
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if (!(newValue is NullableInt16))
				throw new ArgumentException("newValue must be of type NullableInt16.", "newValue");
		}

		/// <summary>
		/// The base list calls this before every insert, set and remove, including calls made
		/// through the untyped IList interface. A null or any other type throws here, and the list
		/// is left unchanged.
		/// </summary>
		protected override void OnValidate(object value)
		{
			if (!(value is NullableInt16))
				throw new ArgumentException("value must be of type NullableInt16.");
		}
}
}
