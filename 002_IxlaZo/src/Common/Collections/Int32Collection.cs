using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A collection that stores <see cref='System.Int32'/> objects.
	/// </summary>
	/// <seealso cref='Int32Collection'/>
	public class Int32Collection : CollectionBase
	{

		/// <summary>
		/// Initializes a new instance of <see cref='Int32Collection'/>.
		/// </summary>
		public Int32Collection()
		{
		}

		/// <summary>
		/// Represents the entry at the specified index of the <see cref='System.Int32'/>.
		/// </summary>
		/// <param name='index'><para>The zero-based index of the entry to locate in the collection.</para></param>
		/// <value>
		/// <para> The entry at the specified index of the collection.</para>
		/// </value>
		/// <exception cref='System.ArgumentOutOfRangeException'><para><paramref name='index'/> is outside the valid range of indexes for the collection.</para></exception>
		public int this[int index] 
		{
			// Unboxes the stored object. Every write path is checked in OnValidate, so the cast
			// only sees boxed Int32 values.
			get 
			{
				return ((int)(List[index]));
			}
			set 
			{
				List[index] = value;
			}
		}

		/// <summary>
		/// Adds a <see cref='System.Int32'/> with the specified value to the 
		/// <see cref='Int32Collection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Int32'/> to add.</param>
		/// <returns>
		/// <para>The index at which the new element was inserted.</para>
		/// </returns>
		public int Add(int value) 
		{
			// Appends at the end, so the returned index is Count - 1 after the add.
			return List.Add(value);
		}

		/// <summary>
		/// Gets the index in the collection of the specified <see cref='System.Int32'/>, if it exists in the collection.
		/// </summary>
		/// <param name='value'>The <see cref='System.Int32'/> to locate in the collection.</param>
		/// <returns>
		/// <para>The zero-based index of the entry in the collection, or -1 if the object is not found 
		/// in the collection.</para>
		/// </returns>
		public int IndexOf(int value) 
		{
			// Boxed ints compare by value through Equals, so this finds the first entry equal to
			// value, not the same box. With duplicates, only the first index is returned.
			return List.IndexOf(value);
		}

		/// <summary>
		/// Inserts a <see cref='System.Int32'/> into the <see cref='Int32Collection'/> at the specified index.
		/// </summary>
		/// <param name='value'>The <see cref='System.Int32'/> to insert.</param>
		/// <param name='index'>The zero-based index where <paramref name='value'/> should be inserted.</param>
		/// <returns><para>None.</para></returns>
		/// <exception cref='System.ArgumentOutOfRangeException'><para><paramref name='index'/> is outside the valid range of indexes for the collection.</para></exception>
		/// <seealso cref='Int32Collection.Add'/>
		public void Insert(int index, int value) 
		{
			List.Insert(index, value);
		}

		/// <summary>
		/// Removes a specific <see cref='System.Int32'/> from the 
		/// <see cref='Int32Collection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Int32'/> to remove from the <see cref='Int32Collection'/> .</param>
		/// <returns><para>None.</para></returns>
		public void Remove(int value) 
		{
			// Removes only the first matching entry. CollectionBase throws ArgumentException when
			// no entry matches, so check Contains first if absence is expected.
			List.Remove(value);
		}

		/// <summary>
		/// Checks to see if a <see cref='System.Int32'/> is in the <see cref='Int32Collection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Int32'/> to check for.</param>
		/// <returns>
		/// <para><see langword='true'/> if <paramref name='value'/> is found in the <see cref='Int32Collection'/>; otherwise, <see langword='false'/>.</para>
		/// </returns>
		public bool Contains(int value) 
		{
			return List.Contains(value);
		}

		/// <summary>
		/// Performs additional custom processes when validating a value.
		/// </summary>
		/// <param name='index'>The zero-based index at which <paramref name='value'/> can be located.</param>
		/// <param name='value'>The value to validate.</param>
		/// <returns>None.</returns>
		/// <exception cref='System.ArgumentException'>
		/// <para><paramref name='value'/> is not of type <see cref='System.Int32'/>.</para>
		/// </exception>
		protected override void OnInsert(int index, Object value) 
		{
			// CollectionBase has already called OnValidate before this runs, so this repeats that
			// check. A null value also fails it, because "is" is false for null.
			if (value is int == false)
				throw new ArgumentException("value must be of type Int32.", "value");
		}

		/// <summary>
		/// <para>Performs additional custom processes when validating a value.</para>
		/// </summary>
		/// <param name='index'>The zero-based index at which the value can be located.</param>
		/// <param name='value'>The value to validate.</param>
		/// <returns>
		/// <para>None.</para>
		/// </returns>
		/// <exception cref='ArgumentException'>
		/// <para><paramref name='value'/> is not of type <see cref='System.Int32'/>.</para>
		/// </exception>
		protected override void OnRemove(int index, Object value) 
		{
			// Runs after OnValidate and after the value is found, just before the entry is removed
			// from the inner list.
			if (value is int == false)
				throw new ArgumentException("value must be of type Int32.", "value");
		}

		/// <summary>
		/// <para>Performs additional custom processes when validating a value.</para>
		/// </summary>
		/// <param name='index'>The zero-based index at which the value can be located.</param>
		/// <param name='oldValue'>The value being replaced.</param>
		/// <param name='newValue'>The value to validate.</param>
		/// <returns>
		/// <para>None.</para>
		/// </returns>
		/// <exception cref='ArgumentException'>
		/// <para><paramref name='newValue'/> is not of type <see cref='System.Int32'/>.</para>
		/// </exception>
		protected override void OnSet(int index, Object oldValue, Object newValue) 
		{
			// A null or non-Int32 newValue throws here, and the old entry stays in place.
			if (newValue is int == false)
				throw new ArgumentException("newValue must be of type Int32.", "newValue");
		}

		/// <summary>
		/// <para>Performs additional custom processes when validating a value.</para>
		/// </summary>
		/// <param name='value'>The value to validate.</param>
		/// <returns>
		/// <para>None.</para>
		/// </returns>
		/// <exception cref='ArgumentException'>
		/// <para><paramref name='value'/> is not of type <see cref='System.Int32'/>.</para>
		/// </exception>
		protected override void OnValidate(Object value) 
		{
			// CollectionBase calls this first for Add, Insert, Remove and the indexer setter. It
			// is the one gate that keeps non-Int32 objects and null out of the list.
			if (value is int == false)
				throw new ArgumentException("value must be of type Int32.");
		}

	}
}
