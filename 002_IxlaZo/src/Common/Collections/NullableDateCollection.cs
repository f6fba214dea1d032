using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
    /// <summary>
    /// Represents a strong-typed collection of NullableDate objects.
    /// </summary>
    public class NullableDateCollection : CollectionBase {
        /// <summary>
        /// Gets or sets the NullableDate at the specified index.
        /// </summary>
        /// <value>The NullableDate stored at the specified index.</value>
        public NullableDate this[int index] {
            get { return (NullableDate) this.List[index]; }
            // Runs OnValidate and OnSet before replacing the item. An index outside 0 to Count - 1
            // throws ArgumentOutOfRangeException.
            set { this.List[index] = value; }
        }

        /// <summary>
        /// Adds a NullableDate object to the end of the collection.
        /// </summary>
        /// <param name="value">The NullableDate object to be added to the end of the collection.</param>
        /// <returns>The collection index at which the value has been added.</returns>
        public int Add(NullableDate value) {
            // Going through List rather than InnerList makes CollectionBase run the OnValidate and
            // OnInsert checks.
            return(this.List.Add(value));
        }

        /// <summary>
        /// Determines the index of a specific NullableDate in the collection.
        /// </summary>
        /// <param name="value">The NullableDate object to locate in the collection.</param>
        /// <returns>The collection index of value if found in the collection; otherwise, -1.</returns>
        public int IndexOf(NullableDate value) {
            // Lookups skip validation and compare with Equals. A value that is not found,
            // including null, gives -1.
            return(this.List.IndexOf(value));
        }

        /// <summary>
        /// Inserts a NullableDate object into the collection at the specified index.
        /// </summary>
        /// <param name="index">The index at which value should be inserted (zero based).</param>
        /// <param name="value">The NullableDate object to insert into the collection.</param>
        public void Insert(int index, NullableDate value) {
            this.List.Insert(index, value);
        }

        /// <summary>
        /// Removes a specific NullableDate from the collection.
        /// </summary>
        /// <param name="value">The NullableDate object to remove from the collection.</param>
        public void Remove(NullableDate value) {
            // Throws ArgumentException when no equal item is present. Only the first equal item is
            // removed.
            this.List.Remove(value);
        }

        /// <summary>
        /// Determines if a NullableDate is in the collection.
        /// </summary>
        /// <param name="value">The NullableDate object to locate in the collection.</param>
        /// <returns>True if value is found in the collection; otherwise, false.</returns>
        public bool Contains(NullableDate value) {
            return(this.List.Contains(value));
        }

        /// <summary>
        /// Checks that a value being inserted into the collection is a NullableDate.
        /// </summary>
        /// <param name="index">Position where new value is to be inserted.</param>
        /// <param name="value">The value used to extend the CollectionBase.</param>
        protected override void OnInsert(int index, object value) {
		    // Runs after OnValidate and before the item is stored, so a throw here leaves the list
		    // unchanged.
		    if (!(value is NullableDate ))
			    throw new ArgumentException("value must be of type NullableDate.", "value");
        }

        /// <summary>
        /// Checks that a value being removed from the collection is a NullableDate.
        /// </summary>
        /// <param name="index">Index position of where to remove the value.</param>
        /// <param name="value">The value used to extend the CollectionBase.</param>
        protected override void OnRemove(int index, object value) {
		    if (!(value is NullableDate))
                throw new ArgumentException("value must be of type NullableDate.", "value");
        }

        /// <summary>
        /// Checks that a value being set at the specified index is a NullableDate.
        /// </summary>
        /// <param name="index">Index position of where to set the value.</param>
        /// <param name="oldValue">The old value being overwritten.</param>
        /// <param name="newValue">The new value being used to update the CollectionBase.</param>
        protected override void OnSet(int index, object oldValue, object newValue){
		    // Only the incoming value is checked. The value being replaced is not examined.
		    if(!(newValue is NullableDate))
                throw new ArgumentException("newValue must be of type NullableDate.", "newValue");
        }

        /// <summary>
        /// Checks that a value is a NullableDate.
        /// </summary>
        /// <param name="value">The value used to extend the CollectionBase.</param>
        protected override void OnValidate(object value){
    		// CollectionBase calls this before OnInsert, OnSet and OnRemove. A null value fails
    		// the type test, so null is rejected here with an ArgumentException rather than the
    		// base ArgumentNullException.
    		if (!(value is NullableDate))
			    throw new ArgumentException("value must be of type NullableDate.");
        }
    }
}
