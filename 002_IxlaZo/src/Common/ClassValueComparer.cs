/*
 * Compares two objects property by property using reflection. The constructor captures every
 * public property of the given type, and RemovePropertyComparer drops names that should be
 * skipped. Compare returns true only when each remaining property yields equal values on both
 * objects.
 */
using System.Collections;
using System.Reflection;

namespace IxlaZo.Common
{
	/// <summary>
	/// Summary description for ClassValueComparer.
	/// </summary>
	public class ClassValueComparer
	{
		protected ArrayList allProperties;
		protected System.Type objectType;
		
		public ClassValueComparer(System.Type objectType)
		{
			this.objectType = objectType; 
			allProperties = new ArrayList(objectType.GetProperties());
		}

		public void RemovePropertyComparer(string propertyName) {
			foreach (PropertyInfo info in allProperties) {
				if (info.Name == propertyName) {
					// Returning right after Remove keeps the loop from moving on to the next item
					// of a list that has just changed.
					allProperties.Remove(info);
					return;
				}
			}
		}

		protected bool CompareValues(object value1, object value2)
		{
			if (value1 == null && value2 == null) {
				return true;
			}
			if (value1 == null || value2 == null) {
				return false;
			}
			return value1.Equals(value2);
		}

		public bool Compare(object obj1, object obj2) {
			foreach (PropertyInfo info in allProperties) {
				if (! CompareValues(info.GetValue(obj1, null), info.GetValue(obj2, null))) {
					return false;
				}
			}
			return true;
		}
	}
}
