using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{	
	/// <summary>
	/// A collection that stores <see cref='System.Boolean'/> objects.
	/// </summary>
	/// <seealso cref='BooleanCollection'/>
	public class BooleanCollection : CollectionBase
	{

		/// <summary>
		/// Initializes a new instance of <see cref='BooleanCollection'/>.
		/// </summary>
		public BooleanCollection()
		{
		}

		/// <summary>
		/// Represents the entry at the specified index of the <see cref='System.Boolean'/>.
		/// </summary>
		/// <param name='index'><para>The zero-based index of the entry to locate in the collection.</para></param>
		/// <value>
		/// <para> The entry at the specified index of the collection.</para>
		/// </value>
		/// <exception cref='System.ArgumentOutOfRangeException'><para><paramref name='index'/> is outside the valid range of indexes for the collection.</para></exception>
		public bool this[int index] 
		{
			get 
			{
				// Unboxes the stored object. OnValidate guarantees every entry is a boxed Boolean,
				// so this cast does not fail on stored data.
				return ((bool)(List[index]));
			}
			set 
			{
				List[index] = value;
			}
		}

		/// <summary>
		/// Adds a <see cref='System.Boolean'/> with the specified value to the 
		/// <see cref='BooleanCollection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Boolean'/> to add.</param>
		/// <returns>
		/// <para>The index at which the new element was inserted.</para>
		/// </returns>
		public int Add(bool value) 
		{
			// Appends at the end. The returned index is Count - 1 after the add.
			return List.Add(value);
		}

		/// <summary>
		/// Gets the index in the collection of the specified <see cref='System.Boolean'/>, if it exists in the collection.
		/// </summary>
		/// <param name='value'>The <see cref='System.Boolean'/> to locate in the collection.</param>
		/// <returns>
		/// <para>The zero-based index of the entry in the collection, or -1 if the object is not found 
		/// in the collection.</para>
		/// </returns>
		public int IndexOf(bool value) 
		{
			// Boxed booleans compare by value, so with only two possible values this returns the
			// first true or the first false entry.
			return List.IndexOf(value);
		}

		/// <summary>
		/// Inserts a <see cref='System.Boolean'/> into the <see cref='BooleanCollection'/> at the specified index.
		/// </summary>
		/// <param name='value'>The <see cref='System.Boolean'/> to insert.</param>
		/// <param name='index'>The zero-based index where <paramref name='value'/> should be inserted.</param>
		/// <returns><para>None.</para></returns>
		/// <exception cref='System.ArgumentOutOfRangeException'><para><paramref name='index'/> is outside the valid range of indexes for the collection.</para></exception>
		/// <seealso cref='BooleanCollection.Add'/>
		public void Insert(int index, bool value) 
		{
			List.Insert(index, value);
		}

		/// <summary>
		/// Removes a specific <see cref='System.Boolean'/> from the 
		/// <see cref='BooleanCollection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Boolean'/> to remove from the <see cref='BooleanCollection'/> .</param>
		/// <returns><para>None.</para></returns>
		public void Remove(bool value) 
		{
			// Removes only the first matching entry. CollectionBase throws ArgumentException if no
			// entry equals value.
			List.Remove(value);
		}

		/// <summary>
		/// Checks to see if a <see cref='System.Boolean'/> is in the <see cref='BooleanCollection'/> .
		/// </summary>
		/// <param name='value'>The <see cref='System.Boolean'/> to check for.</param>
		/// <returns>
		/// <para><see langword='true'/> if <paramref name='value'/> is found in the <see cref='BooleanCollection'/>; otherwise, <see langword='false'/>.</para>
		/// </returns>
		public bool Contains(bool value) 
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
		/// <para><paramref name='value'/> is not of type <see cref='System.Boolean'/>.</para>
		/// </exception>
		protected override void OnInsert(int index, Object value) 
		{
			// OnValidate has already run, so this repeats that check. A null value fails it,
			// because "is" is false for null.
			if (value is bool == false)
				throw new ArgumentException("value must be of type Boolean.", "value");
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
		/// <para><paramref name='value'/> is not of type <see cref='System.Boolean'/>.</para>
		/// </exception>
		protected override void OnRemove(int index, Object value) 
		{
			// Runs after the entry is found and before it leaves the inner list. A throw here
			// leaves the list unchanged.
			if (value is bool == false)
				throw new ArgumentException("value must be of type Boolean.", "value");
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
		/// <para><paramref name='newValue'/> is not of type <see cref='System.Boolean'/>.</para>
		/// </exception>
		protected override void OnSet(int index, Object oldValue, Object newValue) 
		{
			// A null or non-Boolean newValue throws, and the old entry stays at index.
			if (newValue is bool == false)
				throw new ArgumentException("newValue must be of type Boolean.", "newValue");
		}

		/// <summary>
		/// <para>Performs additional custom processes when validating a value.</para>
		/// </summary>
		/// <param name='value'>The value to validate.</param>
		/// <returns>
		/// <para>None.</para>
		/// </returns>
		/// <exception cref='ArgumentException'>
		/// <para><paramref name='value'/> is not of type <see cref='System.Boolean'/>.</para>
		/// </exception>
		protected override void OnValidate(Object value) 
		{
			// CollectionBase calls this before every insert, set and remove. It is the single rule
			// that keeps the list holding only boxed Booleans.
			if (value is bool == false)
				throw new ArgumentException("value must be of type Boolean.");
		}

	}
}
