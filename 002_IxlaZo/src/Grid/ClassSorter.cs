using System;
using System.Collections;
using System.ComponentModel;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Orders list items by one property or field, read as DataGridHelper.GetFieldValue reads it
	/// (through the descriptors of decorated rows). With a lookup, items are ordered by the value
	/// the lookup gives for theirs (what a lookup column shows). Nulls come first when ascending.
	/// </summary>
	public class ClassSorter : IComparer
	{
		private string propertyName;
		private ListSortDirection direction;
		private IDictionary lookup;

		public ClassSorter(string propertyName, ListSortDirection direction)
			: this(propertyName, direction, null)
		{
		}

		public ClassSorter(string propertyName, ListSortDirection direction, IDictionary lookup)
		{
			this.propertyName = propertyName;
			this.direction = direction;
			this.lookup = lookup;
		}

		public int Compare(object x, object y)
		{
			int result = CompareValues(GetValue(x), GetValue(y));
			return (direction == ListSortDirection.Descending) ? -result : result;
		}

		private object GetValue(object item)
		{
			object value = DataGridHelper.GetFieldValue(item, propertyName);
			if (lookup != null && value != null)
			{
				// Nullable wrappers are unwrapped so the key matches the raw value in the lookup
				// table, as DataGridLookupTextBoxColumn does.
				if (value is IRazorNullable)
					value = ((IRazorNullable)value).GetValue();
				value = lookup[value];
			}
			return value;
		}

		private static int CompareValues(object value1, object value2)
		{
			if (value1 == null || value2 == null)
				return (value1 == null ? 0 : 1) - (value2 == null ? 0 : 1);
			if (value1 is IRazorNullable && value2 is IRazorNullable)
				return CommonTypes.CompareRazorNullables((IRazorNullable)value1, (IRazorNullable)value2);
			if (value1 is IComparable && value1.GetType() == value2.GetType())
				return ((IComparable)value1).CompareTo(value2);
			return String.Compare(value1.ToString(), value2.ToString(), StringComparison.CurrentCulture);
		}
	}
}
