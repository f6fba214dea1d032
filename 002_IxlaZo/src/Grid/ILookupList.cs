using System.Collections;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Interface for common IList descendants that use a single collection for lookup
	/// </summary>
	public interface ILookupList
	{
		/// <summary>
		/// Replaces the values shown for the named property with the entries of this dictionary.
		/// </summary>
		void SetPropertyLookup(string propertyName, IDictionary lookupValues);
		void RemovePropertyLookup(string propertyName);
	}

}
