/*
 * Orders BaseValidator objects by ascending FlattenedTabIndex, returning -1, 1 or 0 for
 * IComparer-based sorting.
 */
using System;
using System.Collections;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Compares BaseValidators on Flattened TabIndex
	/// </summary>
	public class BaseValidatorComparer : IComparer
	{

        public int Compare(Object x, Object y)
		{
			// Throws InvalidCastException when either argument is not a BaseValidator.
			BaseValidator v1 = (BaseValidator) x;
			BaseValidator v2 = (BaseValidator) y;
			if (v1.FlattenedTabIndex < v2.FlattenedTabIndex)
				return -1;
			else if (v1.FlattenedTabIndex > v2.FlattenedTabIndex)
				return 1;
			else
				return 0;
		}
	}
}
