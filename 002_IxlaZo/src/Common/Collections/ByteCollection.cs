using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A collection of Byte objects.
	/// </summary>
	public class ByteCollection : CollectionBase
	{
		/// <summary>
		/// Default indexer property.  Gets/sets a Byte at the specified position
		/// in the collection.
		/// </summary>
		public byte this[int index]
		{
			get
			{
				// Items are held boxed by CollectionBase, so reading unboxes them back to byte.
				return (byte)List[index];
			}
			set
			{
				// Goes through OnValidate and OnSet, so only a byte can be stored.
				List[index] = value;
			}
		}
		
		#region Common CollectionBase methods.
		/// <summary>
		/// Add a Byte to the collection.
		/// </summary>
		/// <param name="value">A Byte to add to the collection.</param>
		/// <returns>The position in the collection of the new Byte</returns>
		public int Add(byte value)
		{
			// Duplicates are allowed. Returns the index of the new item, which is the old Count.
			return(List.Add(value));
		}
		
		/// <summary>
		/// Get the position of a value in the collection.
		/// </summary>
		/// <param name="value">A Byte object to locate.</param>
		/// <returns>The position of the value in the collection, or -1 if the value is not in 
		/// the collection.</returns>
		public int IndexOf(byte value)
		{
			// Boxed bytes compare by value, so the first item equal to value is found.
			return(List.IndexOf(value));
		}
		
		/// <summary>
		/// Insert a value into the collection at the specified position.
		/// </summary>
		/// <param name="index">The zero-based position to insert the Byte object.</param>
		/// <param name="value">The Byte object to insert.</param>
		public void Insert(int index, byte value)
		{
			List.Insert(index, value);
		}
		
		/// <summary>
		/// Remove a value from the collection.
		/// </summary>
		/// <param name="value">The Byte object to remove.</param>
		public void Remove(byte value)
		{
			// Removes only the first match. CollectionBase throws ArgumentException when the value
			// is not present.
			List.Remove(value);
		}

		/// <summary>
		/// Determine if a Byte is in the collection.
		/// </summary>
		/// <param name="value">The Byte object to find.</param>
		/// <returns>True if the value is found, false otherwise</returns>
		public bool Contains(byte value)
		{
			return(List.Contains(value));
		}
		
		#endregion

		#region Common CollectionBase events.

		/// <summary>
		/// Override OnInsert to ensure all items in the collection are of type byte.
		/// </summary>
		/// <param name="index">The zero-based position to insert the Byte object.</param>
		/// <param name="value">The object to insert.</param>
		protected override void OnInsert(int index, object value)
		{ 
			// CollectionBase calls OnValidate before this hook, so a non-byte value is normally
			// rejected there first.
			if (!(value is byte))
				throw new ArgumentException("value must be of type Byte.", "value");
		}
		
		/// <summary>
		/// Override OnRemove to ensure all items in the collection are of type byte.
		/// </summary>
		/// <param name="index">The zero-based position to insert the Byte object.</param>
		/// <param name="value">The object to remove.</param>
		protected override void OnRemove(int index, object value)
		{
			// OnValidate has already run for Remove, so this repeats the same type rule.
			if (!(value is byte))
				throw new ArgumentException("value must be of type Byte.", "value");
		}
		
		/// <summary>
		/// Override SOnSet to ensure all items in the collection are of type byte.
		/// </summary>
		/// <param name="index">The zero-based position to set the Byte object.</param>
		/// <param name="oldValue">The old value.</param>
		/// <param name="newValue">The new value.</param>
		protected override void OnSet(int index, object oldValue, object newValue)
		{
			// Runs after OnValidate for indexer writes; the old value is not checked.
			if (!(newValue is byte))
				throw new ArgumentException("newValue must be of type Byte.", "newValue");
		}

		/// <summary>
		/// Override OnValidate to ensure all items in the collection are of type byte.
		/// </summary>
		/// <param name="value">The object to validate.</param>
		protected override void OnValidate(object value)
		{
			// Checks the boxed type exactly. Adding 5 through the untyped IList interface fails,
			// because the literal 5 is boxed as int, not byte.
			if (!(value is byte))
				throw new ArgumentException("value must be of type Byte.");
		}
		
		#endregion
	}
}
