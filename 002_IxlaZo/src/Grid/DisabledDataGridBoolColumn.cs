using System.Drawing;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	/// <summary>
	/// A DataGridBoolColumn using a disabled color
	/// </summary>
	public class DisabledDataGridBoolColumn : DataGridBoolColumn, IValidatedColumnStyle
	{
		/// <summary>
		/// true if the grid is disabled
		/// </summary>
		protected bool m_disabled = true;
		/// <summary>
		/// true if the selected item is highlighted
		/// </summary>
		protected bool m_selectedItemHighlighted = true;
		private Color disabledColor = Color.LightGray;

		/// <summary>
		/// Columns start disabled and with highlighting on.
		/// </summary>
		public DisabledDataGridBoolColumn()
		{
            // Without a null state, the check box toggles only between true and false.
            AllowNull = false;
		}

        protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
        {
            object item = source.List[rowNum];
            object valObj = DataGridHelper.GetFieldValue(item, MappingName);
            // Nullable wrappers are unwrapped to their native value. A null member is shown as
            // false, to match AllowNull being off.
            if ((valObj != null) && (valObj is IRazorNullable))
            {
                return ((IxlaZo.Common.IRazorNullable)valObj).GetValue();
            }           
            if (valObj != null) 
            {
                return valObj;
            }

            return false;
        }

        /// <summary>
        /// Overriden base method, will paint the cell a disabled color if it is disabled or read only.
        /// </summary>
        protected override void Paint(System.Drawing.Graphics g, System.Drawing.Rectangle bounds, CurrencyManager source,
			int rowNum, System.Drawing.Brush backBrush, System.Drawing.Brush foreBrush, bool alignToRight)
		{
			Color backgroundColor = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, MappingName);
			if (backgroundColor != Color.Empty)
			{
				backBrush = new SolidBrush(backgroundColor);
                // The cell is cleared to white before the base class paints it with the
                // replacement brush.
                g.FillRectangle(new SolidBrush(Color.White), bounds);
			}
			base.Paint (g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);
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
			// Either condition blocks editing: the column is disabled, or
			// IsSelectedItemHighlighted is true.
			if (m_disabled || m_selectedItemHighlighted)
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
        /// If set to true the selected item will be highlighted, this
        /// is true by default.  This only has an effect if Disabled is
        /// set to false since the highlighting is achieved by turning
        /// off cell editing.
        /// </summary>
        public bool IsSelectedItemHighlighted
		{
			get { return m_selectedItemHighlighted; }
			set { m_selectedItemHighlighted = value; }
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

        protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, object value)
        {
            // Writes through SetFieldValue so that field-backed members work. The value the base
            // column supplies is written as it is.
            DataGridHelper.SetFieldValue(source.List[rowNum], MappingName, value);
        }
	}
}
