using System.Drawing;
using System.Windows.Forms;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Column style that can be disabled and drawn in a disabled color.
	/// </summary>
	public interface IValidatedColumnStyle
	{
		/// <summary>
		/// When true, the column is drawn in DisabledColor.
		/// </summary>
		bool Disabled{get; set;}
		Color DisabledColor{get; set;}
		DataGrid GetDataGrid();
		
	}
}
