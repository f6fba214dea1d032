using System.Drawing;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	/// <summary>
	/// A helper used to paint the background of cells on a grid, used by
	/// the other grid classes.
	/// </summary>
	public class ValidatedColumnStyleHelper
	{
		public ValidatedColumnStyleHelper()
		{
		}

        /// <summary>
        /// Gets the background color for this column
        /// </summary>
        /// <param name="validatedColumnStyle"></param>
        /// <param name="rowNum"></param>
        /// <param name="mappingName"></param>
        /// <returns></returns>
        public static System.Drawing.Color GetBackgroundColor(IValidatedColumnStyle validatedColumnStyle, int rowNum, string mappingName)
		{
			// Color.Empty means the caller keeps the grid's own brush.
			DataGrid dataGrid = validatedColumnStyle.GetDataGrid();

			Color c = Color.Empty;
			if (dataGrid is ValidatedDataGrid)
			{
				//the row may be disabled
				c = ((ValidatedDataGrid)dataGrid).FireGetCellBackgroundColor(rowNum, mappingName, validatedColumnStyle.Disabled);
				// A color from the grid's event always wins. The grid's disabled colors apply only
				// when the event returns Empty and the column is disabled, and the column's own
				// DisabledColor is not used on a ValidatedDataGrid.
				if (c == Color.Empty && validatedColumnStyle.Disabled)
				{
					if (dataGrid.IsSelected(rowNum))
						c = ((ValidatedDataGrid)dataGrid).DisabledSelectedColor;
					else
						c = ((ValidatedDataGrid)dataGrid).DisabledColor;
				}
			}
			else
			{
				// On a plain DataGrid only the column's DisabledColor is used, with no distinction
				// for selected rows.
				if (validatedColumnStyle.Disabled)
				{
					c = validatedColumnStyle.DisabledColor;
				}
			}
			return c;
		}
	}
}
