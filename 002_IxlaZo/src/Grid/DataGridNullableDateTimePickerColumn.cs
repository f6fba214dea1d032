using System;
using System.Drawing;
using System.Windows.Forms;
using IxlaZo.Common;
using IxlaZo.Windows;

namespace IxlaZo.Grid
{
    /// <summary>
    /// A column style that uses an NullableDateTimePicker control to
    /// edit the column value.
    /// Works on fields/properties of type DateTime or INullableDateTime
    /// </summary>
    public class DataGridNullableDateTimePickerColumn : DataGridIRazorNullableTextBoxColumn
    {
        /// <summary>
        /// The row and source are saved by Edit so that Leave and Commit write back to the row
        /// being edited.
        /// </summary>
        private CurrencyManager currencyManager;
        private int rowNum;
        private bool isEditing;
        /// <summary>
        /// One picker serves every row of the column. Each Edit moves it over the current cell.
        /// </summary>
        protected NullableDateTimePicker ndtp = new NullableDateTimePicker(true);

        public DataGridNullableDateTimePickerColumn()
            : base()
        {
            isEditing = false;
            // Leave writes the typed text back to the row. DateTextChanged only marks the cell as
            // changed.
            ndtp.Leave += new EventHandler(ndtp_Leave);
            ndtp.DateTextChanged += new DateTextChangedEventHandler(ndtp_DateTextChanged);
        }

        /// <summary>
        /// Gets the NullableDateTimePicker control used to edit the given column
        /// </summary>
        public NullableDateTimePicker NullableDateTimePicker
        {
            get { return ndtp; }
        }

        /// <summary>
        /// Gets or sets the format string to use when displaying dates.
        /// </summary>
        public string DateFormat
        {
            get { return ndtp.DateFormat; }
            set { ndtp.DateFormat = value; }
        }

        /// <summary>
        /// Writes only if the text changed since Edit, and always hides the picker.
        /// </summary>
        private void ndtp_Leave(object sender, System.EventArgs e)
        {
            //see if they have made any changes in this cell first
            if (isEditing)
            {
                // commit the value
                SetColumnValueAtRow(currencyManager, rowNum, FormHelper.GetString(ndtp.Text));
                isEditing = false;

                // Make sure it get repainted
                Invalidate();
            }
            
            //reset it's visible state to hidden
            ndtp.Hide();
            // Removes the scroll handler added in Edit so that handlers do not pile up over
            // repeated edits. Removing a handler that is not attached does nothing.
            this.DataGridTableStyle.DataGrid.Scroll -= new System.EventHandler(DataGrid_Scroll);
        }

        private void ndtp_DateTextChanged(object sender)
        {
            isEditing = true;
            // Tells the grid this cell is being edited so that it will later call Commit.
            ColumnStartedEditing((Control)sender);
        }

        private void DataGrid_Scroll(object sender, System.EventArgs e)
        {
            //hide the control
            if (ndtp.Visible)
            {
                // The picker is placed at the cell's location at edit time, so it is hidden once
                // the grid scrolls away from it.
                ndtp.Hide();
            }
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
            // A disabled column shows neither the text box nor the picker.
            if (m_disabled)
            {
                return;
            }

            // call the DataGridTextBoxColumn to setup the underlying TextBox first
            base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);

            // Save the rowNum and currncyManager for later
            this.rowNum = rowNum;
            currencyManager = source;
            
            // don't do this if it's read only
            if (!this.ReadOnly)
            {
                // hide the textbox and display the dtp
                ndtp.Visible = false;
                // The picker covers the text box at the same size, one pixel higher. It stays
                // hidden until it is placed, and the text box is hidden under it.
                ndtp.Parent = TextBox.Parent;
                ndtp.Location = new Point(TextBox.Location.X, TextBox.Location.Y-1);
                ndtp.Size = TextBox.Size;
                ndtp.Text = TextBox.Text;
                isEditing = false;
                TextBox.Visible = false;
                ndtp.Visible = true;
                
                // Need to track this so that the control can be hidden when the
                // user scrolls the data grid
                this.DataGridTableStyle.DataGrid.Scroll += new System.EventHandler(DataGrid_Scroll);

                // Order matters here, must bring the control to the front and THEN ask it to focus.
                ndtp.BringToFront();
                ndtp.Focus();
            }
        }

        /// <summary>
        /// Commits a column editing, this synchronizes the ndtp value with the text box value and the data grid
        /// value
        /// </summary>
        protected override bool Commit(CurrencyManager dataSource, int rowNum)
        {
            // The flag is cleared before writing, and the write uses the source saved by Edit. The
            // text box then takes the picker's text, so base.Commit sees the same value.
            if (isEditing)
            {
                isEditing = false;
                SetColumnValueAtRow(currencyManager, rowNum, FormHelper.GetString(ndtp.Text));
            }
            TextBox.Text = ndtp.Text;
            return base.Commit(dataSource, rowNum);
        }

        protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, object value)
        {
            // Nullable-type columns use the base parsing. DateTime columns are parsed with
            // DateTime.Parse in the current culture.
            if (razorNullableType != null)
            {
                base.SetColumnValueAtRow(source, rowNum, value);
            }
            else
            {
                if (value != null)
                {
                    try
                    {
                        BaseSetColumnValueAtRow(source, rowNum, DateTime.Parse(value.ToString()));
                    }
                    catch
                    {
                        // A parse failure does not throw. The typed text and a message are stored
                        // for the row instead.
                        LastEditValid = false;
                        SetLastInvalidValues(rowNum, value.ToString());
                        LastInvalidErrorMessage = "Invalid Data for Type";
                    }
                }
                else
                {
                    // A null value clears the member.
                    BaseSetColumnValueAtRow(source, rowNum, null);
                }
            }
        }

        /// <summary>
        /// Returns the formatted text, not a DateTime, so the grid shows DateFormat. While the last
        /// edit of this row is invalid, the invalid text is returned so the user still sees what
        /// they typed.
        /// </summary>
        protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
        {
            // if the last edit was invalid simply return the invalid edit,
            // this will preserve the value through normal flow
            if (!m_lastEditValid && (rowNum == lastInvalidRowNum))
                return lastInvalidEditText;

            if (razorNullableType != null)
            {
                INullableDateTime indt = (INullableDateTime)base.GetColumnValueAtRow(source, rowNum);
                if (indt != null)
                    return indt.ToString(DateFormat);
                else
                    return null;
            }
            else
            {
                object val = base.GetColumnValueAtRow(source, rowNum);
                if (val != null)
                {
                    DateTime dateTimeVal = (DateTime)val;
                    return dateTimeVal.ToString(DateFormat);
                }

                return null;
            }
        }

        /// <summary>
        /// Resets the last invalid text, note that for data grid nullable date time
        /// pickers this weird because it's a mixture of two controls.  This resets both
        /// controls (ndtp and text box) to lastInvalidEditText so if the user performs another edit in this
        /// cell the will see the last invalid edit they have made to cell.
        /// </summary>
        public override void ResetLastInvalidText()
        {
            // Both controls are reset because either one may be the one shown at the next edit.
            TextBox.Text = lastInvalidEditText;
            ndtp.Text = lastInvalidEditText;
        }
    }
}
