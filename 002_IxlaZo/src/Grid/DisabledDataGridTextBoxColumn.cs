using System.Drawing;
using System.Windows.Forms;

namespace IxlaZo.Grid
{
	/// <summary>
	/// A DataGridTextBoxColumn that uses a disabled color
	/// </summary>
	public class DisabledDataGridTextBoxColumn : DataGridTextBoxColumn, IValidatedColumnStyle
	{
		private Color disabledColor = Color.LightGray;

		/// <summary>
		/// Set to true if this grid is disabled
		/// </summary>
		protected bool m_disabled = true;

        /// <summary>
        /// Columns start disabled (m_disabled is true), so cells are neither editable nor
        /// editable-looking until Disabled is set to false.
        /// </summary>
        public DisabledDataGridTextBoxColumn()
        {
        }

        /// <summary>
		/// Overriden base method, this will paint the column using the disabled color if Disabled is set to true
		/// </summary>
		protected override void Paint(System.Drawing.Graphics g, Rectangle bounds, CurrencyManager source, 
			int rowNum, Brush backBrush, Brush foreBrush, bool alignToRight)
		{
			// When the helper returns Color.Empty, the grid's brush is passed through unchanged.
			Color backgroundColor = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, MappingName);
			if (backgroundColor != Color.Empty)
			{
				backBrush = new SolidBrush(backgroundColor);
			}
			base.Paint (g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);
		}

        /// <summary>
        /// Returns the value for the given field in the DataGrid for a row
        /// </summary>
        /// <param name="source">the CurrencyManager data source for the grid</param>
        /// <param name="rowNum">the row number to return the value for</param>
        protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
		{
			// Reads through GetFieldValue instead of the bound property descriptor, so the mapping
			// name may also name a public field. rowNum must be a valid index into source.List.
			object item = source.List[rowNum];
			return DataGridHelper.GetFieldValue(item, MappingName);
		}

        /// <summary>
        /// Performs an edit to the cell if the column style and row are not disabled
        /// </summary>
        /// <param name="source">The table that the cell is in</param>
        /// <param name="rowNum">the row to edit</param>
        /// <param name="bounds">the bounds of the edit</param>
        /// <param name="readOnly">true if the edit will be read only</param>
        /// <param name="instantText">text to seed the editing cell with</param>
        /// <param name="cellIsVisible">is this cell visible?</param>
		protected override void Edit(CurrencyManager source, int rowNum, Rectangle bounds, bool readOnly, string instantText, bool cellIsVisible)
		{
			// Returning before base.Edit means no text box is shown at all. ReadOnly columns that
			// are not disabled still reach the base edit.
			if (m_disabled)
			{
				return;
			}
			base.Edit (source, rowNum, bounds, readOnly, instantText, cellIsVisible);
		}

        /// <summary>
        /// If set to true the grid will appear disabled and cells will not
        /// be editable
        /// </summary>
        public bool Disabled
		{
			get { return m_disabled; }
			set { m_disabled = value; }
		}

        /// <summary>
        /// Gets or sets the DisabledColor which will be used as the background color
        /// if Disabled is set to true
        /// </summary>
		public System.Drawing.Color DisabledColor
		{
			get { return disabledColor; }
			set { disabledColor = value; }
		}

        /// <summary>
        /// Retrieves the datagrid that this column style is associated with, a column style needs
        /// to be added to the DataGrid for it to be returned by this method.  If it is not a member
        /// of a column style collection then this will return null.
        /// </summary>
        /// <returns>The datagrid this style is associated with</returns>
		public DataGrid GetDataGrid()
		{
			return this.DataGridTableStyle.DataGrid;
		}
	}
}
