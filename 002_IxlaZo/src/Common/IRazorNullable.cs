using System;
using System.Windows.Forms;
using System.Data.OleDb;

namespace IxlaZo.Common
{
	/// <summary>
	/// Interface for NullableInt* classes and DateTime extension, as well as additional classes that use
	/// the data type names (in particular DateField and IntegerField), since
	/// we want to be able to cast mixed Nullable*/*Field lists and such,
	/// and utilize the common method GetValue (and implicit to the standard primitive
	/// data types like int, double and DateTime).
	/// </summary>
	public interface IRazorNullable : IComparable
	{
		/// <summary>
		/// Returns the boxed primitive value, letting mixed nullable and field lists be handled
		/// through one call.
		/// </summary>
		ValueType GetValue();

		/// <summary>
		/// Returns a new instance parsed from text rather than changing this one.
		/// </summary>
		IRazorNullable ParseValue(string text);
	
	}
}
