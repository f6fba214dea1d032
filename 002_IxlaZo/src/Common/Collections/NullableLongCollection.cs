/*
 * Wraps CollectionBase's untyped list so callers can add, find, insert, remove and read
 * NullableLong elements without casting. Each public method forwards to the base List, and changes
 * to that list run the protected hooks below. The hooks reject any object that is not a
 * NullableLong, including null, with an ArgumentException.
 */
using System;
using System.Collections;

namespace IxlaZo.Common.Collections
{
    /// <summary>
    /// This class represents a strong collection of Nullable Longs.
    /// </summary>
    public class NullableLongCollection : System.Collections.CollectionBase
    {
        #region Public Properties

        public NullableLong this[int index]
        {
            // The cast holds for entries added through this class, because the hooks let only
            // NullableLong values in.
            get { return ((NullableLong)List[index]); }
            set { List[index] = value; }
        }

        #endregion

        #region Public Methods

        public int Add(NullableLong value)
        {
            // Returns the index at which the value was stored, which is the count before the add.
            return List.Add(value);
        }

        public int IndexOf(NullableLong value)
        {
            return List.IndexOf(value);
        }

        public void Insert(int index, NullableLong value)
        {
            List.Insert(index, value);
        }

        public void Remove(NullableLong value)
        {
            List.Remove(value);
        }

        public Boolean Contains(NullableLong value)
        {
            return (List.Contains(value));
        }

        #endregion

        #region Protected Methods

        protected override void OnInsert(Int32 index, Object value)
        {
            // A null value also fails the is test, so null entries are refused.
            if (!(value is NullableLong))
                throw new ArgumentException("value must be of type NullableLong.", "value");
        }

        protected override void OnRemove(Int32 index, Object value)
        {
            if (!(value is NullableLong))
                throw new ArgumentException("value must be of type NullableLong.", "value");
        }

        protected override void OnSet(Int32 index, Object oldValue, Object newValue)
        {
            if (!(newValue is NullableLong))
                throw new ArgumentException("newValue must be of type NullableLong.", "newValue");
        }

        /// <summary>
        /// CollectionBase runs this check before it changes the list, so a value of the wrong type
        /// stops the change before any element moves.
        /// </summary>
        protected override void OnValidate(Object value)
        {
            if (!(value is NullableLong))
                throw new ArgumentException("value must be of type NullableLong.");
        }

        #endregion
    }
}
