/*
 * Keeps an ordered list of NullableInt32 values on top of CollectionBase, which calls the hooks
 * below before each add, insert, set or remove. Any other value is refused with an
 * ArgumentException, even through the untyped IList interface.
 */
namespace IxlaZo.Common.Collections
{
    public class NullableInt32Collection : System.Collections.CollectionBase
    {

        public NullableInt32 this[int index]
        {
            // The cast holds because the hooks below let nothing but NullableInt32 into the list.
            get { return ((NullableInt32)(List[index])); }
            set { List[index] = value; }
        }


        /// <summary>
        /// Returns the zero-based position of the new item, so the first Add returns 0.
        /// </summary>
        public int Add(NullableInt32 value)
        {
            return (List.Add(value));
        }

        /// <summary>
        /// Items are matched with Equals, and -1 is returned when none matches.
        /// </summary>
        public int IndexOf(NullableInt32 value)
        {
            return (List.IndexOf(value));
        }

        public void Insert(int index, NullableInt32 value)
        {
            List.Insert(index, value);
        }

        public void Remove(NullableInt32 value)
        {
            List.Remove(value);
        }

        public bool Contains(NullableInt32 value)
        {
            return (List.Contains(value));
        }

        protected override void OnInsert(int index, object value)
        {
            if (!(value is NullableInt32))
                throw new System.ArgumentException("value must be of type NullableInt32.", "value");
        }

        protected override void OnRemove(int index, object value)
        {
            if (!(value is NullableInt32))
                throw new System.ArgumentException("value must be of type NullableInt32.", "value");
        }

        protected override void OnSet(int index, object oldValue, object newValue)
        {
            if (!(newValue is NullableInt32))
                throw new System.ArgumentException("newValue must be of type NullableInt32.", "newValue");
        }

        /// <summary>
        /// CollectionBase runs this before the specific hooks on each change, so those repeat the
        /// same test.
        /// </summary>
        protected override void OnValidate(object value)
        {
            if (!(value is NullableInt32))
                throw new System.ArgumentException("value must be of type NullableInt32.");
        }
    }
}
