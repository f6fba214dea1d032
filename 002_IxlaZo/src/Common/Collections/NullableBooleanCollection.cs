using System;

using System.Collections;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A strongly typed collection of NullableBoolean objects.
	/// </summary>
	public class NullableBooleanCollection : CollectionBase
	{
		/// <summary>
		/// Gets or sets the NullableBoolean element at the specified index.
		/// </summary>
		/// <param name="index">
		/// The zero-based index of the element to get or set.</param>
		/// <value>The NullableBoolean element at the noted index.</value>
		/// <exception cref="System.ArgumentOutOfRangeException">Index is less than low bound of the array - or - Index is equal to or greater than count of the array.</exception>
		public NullableBoolean this[int index]
		{
			get
			{
				return (NullableBoolean) this.List[index];
			}
			set
			{
				this.List[index] = value;
			}
		}

		/// <summary>
		/// Adds the specified object to the NullableBooleanCollection.
		/// </summary>
		/// <param name="value">
		/// An NullableBoolean node.</param>
		/// <returns>The zero-based index of the element added to the NullableBooleanCollection.</returns>
		public int Add(NullableBoolean value)
		{
			return this.List.Add(value);
		}

		/// <summary>
		/// Returns the index of the NullableBoolean in the NullableBooleanCollection.
		/// </summary>
		/// <param name="value">
		/// A NullableBoolean node.
		/// </param>
		/// <returns>The zero-based index of the value if found; otherwise, -1.</returns>
		public int IndexOf(NullableBoolean value)
		{
			return this.List.IndexOf(value);
		}

		/// <summary>
		/// Inserts the specified NullableBoolean object into the NullableBooleanCollection at the given index.
		/// </summary>
		/// <param name="index">The zero-based index at which the value is inserted.</param>
		/// <param name="value">
		/// The NullableBoolean object to insert into the NullableBooleanCollection.</param>
		public void Insert(int index, NullableBoolean value)
		{
			this.List.Insert(index, value);
		}

		/// <summary>
		/// Removes the first occurrence of a specific NullableBoolean object from the NullableBooleanCollection.
		/// </summary>
		/// <param name="value">The NullableBoolean object to remove from the NullableBooleanCollection.</param>
		public void Remove(NullableBoolean value)
		{
			// When no equal element exists, the base list throws ArgumentException instead of
			// doing nothing. Call Contains beforehand if the value might be missing.
			this.List.Remove(value);
		}

		/// <summary>
		/// Determines whether a NullableBoolean object is in the NullableBooleanCollection.
		/// </summary>
		/// <param name="value">The NullableBoolean object to locate in the NullableBooleanCollection.</param>
		/// <returns>true if value is found in the NullableBoolean array; otherwise, false.</returns>
		public bool Contains(NullableBoolean value)
		{
			// Equality comes from the element type's Equals, and no validation hook runs for
			// lookups.
			return this.List.Contains(value);
		}

		protected override void OnInsert(int index, object value)
		{
			if (!(value is NullableBoolean))
				throw new ArgumentException("value must be of type NullableBoolean.", "value");
		}

		/// <summary>
		/// Runs for Remove and RemoveAt before the element leaves the list. Clear does not invoke
		/// it.
		/// </summary>
		protected override void OnRemove(int index, object value)
		{
			if (!(value is NullableBoolean))
				throw new ArgumentException("value must be of type NullableBoolean.", "value");
		}

		/// <summary>
		/// The value being replaced is not examined; only newValue must be a NullableBoolean.
		/// </summary>
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			if (!(newValue is NullableBoolean))
				throw new ArgumentException("newValue must be of type NullableBoolean.", "newValue");
		}

		/// <summary>
		/// Called by the base list ahead of insert, set and remove, also when the collection is
		/// used through the untyped IList. Null or any other type is rejected before the list
		/// changes.
		/// </summary>
		protected override void OnValidate(object value)
		{
			if (!(value is NullableBoolean))
				throw new ArgumentException("value must be of type NullableBoolean.");
		}
		}
}
