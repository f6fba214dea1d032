/*
 * Keeps NullableShort values in a typed list built on CollectionBase. The typed wrappers pass each
 * call to List, whose insert, remove and set paths invoke the On* hooks below. Those hooks reject
 * any object that is not a NullableShort, including null.
 */
using System;
using System.Collections;


namespace IxlaZo.Common.Collections
{
	public class NullableShortCollection : CollectionBase
	{
		public NullableShort this[int index]
		{
			// The cast holds for stored items because each write through List is checked by the
			// hooks.
			get { return ((NullableShort) List[index]); }
			set { List[index] = value; }
		} 

		public int Add(NullableShort value)
		{
			// Returns the zero-based index at which the value was appended.
			return(List.Add(value));
		}

		public int IndexOf(NullableShort value)
		{
			return(List.IndexOf(value));
		}

		public void Insert(int index, NullableShort value)
		{
			List.Insert(index, value);
		}

		public void Remove(NullableShort value)
		{
			List.Remove(value);
		}

		public bool Contains(NullableShort value)
		{
			// If value is not of type NullableShort, this will return false.
			return(List.Contains(value));
		}

		protected override void OnInsert(int index, Object value)
		{
			if (value is NullableShort == false)
				throw new ArgumentException("value must be of type NullableShort.", "value");
		}

		protected override void OnRemove(int index, Object value)
		{
			if (value is NullableShort == false)
				throw new ArgumentException("value must be of type NullableShort.", "value");
		}

		protected override void OnSet(int index, Object oldValue, Object newValue)
		{
			if (newValue is NullableShort == false)
				throw new ArgumentException("newValue must be of type NullableShort.", "newValue");
		}

		/// <summary>
		/// CollectionBase calls this before each insert, remove and set through List, so the
		/// per-operation checks above repeat it.
		/// </summary>
		protected override void OnValidate(Object value)
		{
			if (value is NullableShort == false)
				throw new ArgumentException("value must be of type NullableShort.");
		}
	}
}
