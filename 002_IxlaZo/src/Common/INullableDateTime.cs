using System;
using System.Windows.Forms;
using System.Data.OleDb;

namespace IxlaZo.Common
{
	/// <summary>
	/// Interface for NullableDateTime class operations shared with other DateTime-like classes
	/// such as DateField and DateControl
	/// </summary>
	public interface INullableDateTime
	{
		/// <summary>
		/// These mirror the DateTime formatting methods, so callers can format a date without
		/// knowing which implementing type holds it.
		/// </summary>
		string ToString(string format);
		string ToShortDateString();
		string ToShortTimeString();
		string ToLongDateString();
		string ToLongTimeString();

	
	}
}
