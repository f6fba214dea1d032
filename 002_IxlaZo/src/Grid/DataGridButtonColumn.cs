/*
 * Replaces a grid cell's text box with a SummaryButton while the cell is edited. Edit places the
 * button over the hidden text box and records the row and CurrencyManager. A click raises Click
 * with the current row object, then reads the field back. Commit or leaving the button writes
 * SummaryText to the row, and the isEditing flag lets only one of those two paths write per edit.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace IxlaZo.Grid
{
    /// <summary>
    /// Modified version of a DataGridButtonColumn. This Auto Summary 
    /// specialized, validated textbox column includes a ... button.
    /// Clicking this button will fire the clicked event for non-summarized
    /// items.
    /// </summary>
    public class DataGridButtonColumn : DataGridValidatedTextBoxColumn 
    {
        public event RowClickEventHandler Click;
        protected IxlaZo.Windows.SummaryButton button = new IxlaZo.Windows.SummaryButton();
        private CurrencyManager currencyManager;
        private int rowNum;
        private bool isEditing;

        public DataGridButtonColumn()
        {
            isEditing = false;
            button.Click  += new EventHandler(button_Click);
            button.Leave += new EventHandler(button_Leave);
        }

        public IxlaZo.Windows.SummaryButton SummaryButton
        {
            get {return button;}
        }

        /// <summary>
        /// This will prevent the button from appearing 
        /// on top of the cell when scrolling.
        /// </summary>
        private void DataGrid_Scroll(object sender, EventArgs e)
        {
            if (button.Visible)
            {
                button.Hide();
            }
        }

        protected override void Edit(CurrencyManager source, int rowNum, 
                                    Rectangle bounds, bool readOnly, 
                                    string instantText, bool cellIsVisible)
        {
            // When the column is marked disabled, base.Edit is skipped and no editor is set up.
            if (m_disabled)
            {
                return;
            }
            // base.Edit runs first because the button then copies the text box's parent, position,
            // size and text.
            base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);
            this.rowNum = rowNum;
            currencyManager = source;

            if (! this.ReadOnly)
            {
                button.Parent = TextBox.Parent;
                button.Location = new System.Drawing.Point(TextBox.Location.X, TextBox.Location.Y - 1);
                button.Size = TextBox.Size;
                button.SummaryText = TextBox.Text;
                TextBox.Visible = false;
                button.Visible = true;
                button.BringToFront();
                // Focusing the button lets its Leave event fire later, which saves the value and
                // hides the button.
                button.Focus();
                isEditing = true;
            }
        }

        protected override bool Commit(CurrencyManager dataSource, int rowNum)
        {
            if (isEditing)
            {
                // The flag is cleared before writing, so a later Leave does not write the same
                // value again.
                isEditing = false;
                SetColumnValueAtRow(currencyManager, rowNum, button.SummaryText);
            }
            return base.Commit(dataSource, rowNum);
        }

        private void button_Click(object sender, EventArgs e)
        {
            if (Click != null)
            {
                Click(currencyManager.Current, sender, e);
                // The field is read back after the handlers run, so any change they make to the
                // row shows on the button and in the hidden text box.
                button.SummaryText = DataGridHelper.GetFieldStringValue(currencyManager.Current, this.MappingName);
                TextBox.Text = button.SummaryText;
            }
        }

        private void button_Leave(object sender, EventArgs e)
        {
            if (isEditing)
            {
                SetColumnValueAtRow(currencyManager, rowNum, button.SummaryText);
                isEditing = false;
                this.Invalidate();
            }
            button.Hide();
            this.DataGridTableStyle.DataGrid.Scroll -= new EventHandler(DataGrid_Scroll);
        }
    }
}
