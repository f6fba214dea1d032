using System;

namespace IxlaZo.Grid
{
	/// <summary>
	/// IValidatedList is a public interface used to fully validate new (blank) rows in ValidatedControlList
	/// If you are binding a ValidatedControlList to a collection that implements this interface, then you
	/// may turn on validation of new blank rows.
	/// </summary>
	public interface IValidatedList
	{
		/// <summary>
		/// Lets the grid turn adding rows on or off, so new blank rows can be validated.
		/// </summary>
		void SetAllowNew(Boolean val);


	}
}
