using System;
using System.Collections;
using System.Reflection;

namespace IxlaZo.Common
{
	/// <summary>
	/// Copies the value of public read/write properties and public fields from one object to another
	/// </summary>
	public class ClassValueCopier
	{
		protected ArrayList allProperties;
		protected Type objectType;
		protected ArrayList allFields;

		/// <summary>
		/// Creates a new ClassValueCopier that copies all public
		/// read/write fields and properties of the class type given.
		/// </summary>
		/// <param name="objectType">The type of objects that will be copied to or from </param>
		public ClassValueCopier(Type objectType)
		{
			// The member lists are taken once, here. GetProperties and GetFields return public
			// members only, static ones included, and Copy filters them further.
			this.objectType = objectType;
			allProperties = new ArrayList(objectType.GetProperties());
			allFields = new ArrayList(objectType.GetFields());
		}

		/// <summary>
		/// Removes the property copier for the given property name
		/// </summary>
		/// <param name="propertyName">Property to remove</param>
		public void RemovePropertyCopier(string propertyName)
		{
			// Removes only the first property with the name, or failing that the first field.
			// Returning right after Remove keeps the loop from continuing over a modified
			// ArrayList, which would throw.
			foreach (PropertyInfo prop in allProperties)
			{
				if (prop.Name == propertyName)
				{
					allProperties.Remove(prop);
					return;
				}
			}

			foreach (FieldInfo info in allFields)
			{
				if (info.Name == propertyName)
				{
					allFields.Remove(info);
					return;
				}
			}
		}

        /// <summary>
        /// Copies all fields from the source object to the destination object
        /// </summary>
        /// <param name="source"></param>
        /// <param name="destination"></param>
		public void Copy(object source, object destination)
		{
			//copy all read/write properties
			foreach (PropertyInfo prop in allProperties)
			{
				// Read-only and write-only properties are skipped. The copy is shallow:
				// reference-typed values are shared, not cloned. Both objects must be of
				// objectType or a type derived from it, or SetValue throws.
				if (prop.CanRead && prop.CanWrite)
				{
					prop.SetValue(destination, prop.GetValue(source, null), null);
				}
			}

            // copy all public fields
			foreach (FieldInfo info in allFields)
			{
				// Static fields are excluded, so copying never touches shared state.
				if (info.IsPublic && !info.IsStatic)
				{
					info.SetValue(destination, info.GetValue(source));
				}
			}
		}
	}
}
