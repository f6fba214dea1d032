using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Shows dates as text, but while a cell is edited it lays a date picker over the grid's text
	/// box and writes the picked DateTime back to the row.
	/// </summary>
	public class DataGridDateTimePickerColumn : DataGridValidatedTextBoxColumn
	{
		// Data members
		private CurrencyManager currencyManager;
		private int rowNum;
		private bool isEditing;

		// Visual controls
		protected IxlaZo.Windows.FlatDateTimePicker dtp = new IxlaZo.Windows.FlatDateTimePicker();

		/// <summary>
		/// Constructor
		/// </summary>
		public DataGridDateTimePickerColumn():base()
		{
			isEditing = false;

			dtp.Leave += new EventHandler(dtp_Leave);
			dtp.TextChanged += new EventHandler(dtp_TextChanged);
			dtp.Format = DateTimePickerFormat.Custom;
			dtp.CustomFormat = "MM/dd/yyyy";
		}

		/// <summary>
		/// Gets reference to the DateTimePicker control.
		/// </summary>
		public DateTimePicker DateTimePicker
		{
			get {return dtp; }
		}

		/// <summary>
		/// Gets/sets the display format for the DateTimePicker
		/// </summary>
		public DateTimePickerFormat DateFormat
		{
			get { return dtp.Format; }
			set { dtp.Format = value; }
		}

		/// <summary>
		/// Tasks after the user picks a date.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		void dtp_Leave(object sender, EventArgs e)
		{
			// Writes back only after a text change, so focusing and leaving the picker leaves the
			// row untouched.
			if (isEditing)
			{
				SetColumnValueAtRow(currencyManager, rowNum, dtp.Value);
				isEditing = false;
				this.Invalidate();
			}
			dtp.Hide();
			// Pairs with the subscription in Edit, so the grid holds this handler only while the
			// picker is up.
			this.DataGridTableStyle.DataGrid.Scroll -= new EventHandler(DataGrid_Scroll);
		}

		/// <summary>
		/// Event handler for DataGrid's Scroll event. Closes the DateTimePicker if it is visible
		/// so it does not scroll off the page.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void DataGrid_Scroll(object sender, EventArgs e)
		{
			if (dtp.Visible)
				dtp.Hide();
		}

		/// <summary>
		/// Tasks to perform when the control is made active.
		/// </summary>
		/// <param name="source"></param>
		/// <param name="rowNum"></param>
		/// <param name="bounds"></param>
		/// <param name="readOnly"></param>
		/// <param name="instantText"></param>
		/// <param name="cellIsVisible"></param>
		protected override void Edit(CurrencyManager source, int rowNum, Rectangle bounds, bool readOnly, string instantText, bool cellIsVisible)
		{
			if (m_disabled)
				return;

			base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);

			// Stored before the read-only check because Commit and dtp_Leave write through these
			// fields.
			this.rowNum = rowNum;
			currencyManager = source;

			// Cancel if readonly
			if (this.ReadOnly)
				return;

			dtp.Parent = this.TextBox.Parent;
			dtp.Location = new Point(TextBox.Location.X, TextBox.Location.Y - 1);
			dtp.Size = TextBox.Size;
			// The text box holds the string from GetColumnValueAtRow, so the picker parses the
			// formatted date back.
			dtp.Text = TextBox.Text;
			isEditing = false;

			TextBox.Visible = false;
			dtp.Visible = true;
			this.DataGridTableStyle.DataGrid.Scroll += new EventHandler(DataGrid_Scroll);
			dtp.BringToFront();
			dtp.Focus();
		}

		/// <summary>
		/// Commits changes to the control's value.
		/// </summary>
		/// <param name="dataSource"></param>
		/// <param name="rowNum"></param>
		/// <returns></returns>
		protected override bool Commit(CurrencyManager dataSource, int rowNum)
		{
			// Clearing the flag first keeps a later Leave from writing the value again.
			if (isEditing)
			{
				isEditing = false;
				SetColumnValueAtRow(currencyManager, rowNum, dtp.Value);
			}

			return base.Commit(dataSource, rowNum);
		}

		/// <summary>
		/// Gets the column's value at the specified row. 
		/// </summary>
		/// <param name="source"></param>
		/// <param name="rowNum"></param>
		/// <returns></returns>
		protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
		{
			object value = base.GetColumnValueAtRow(source, rowNum);
			
			// A non-null value must be a DateTime, or the cast throws InvalidCastException.
			if (value != null)
			{
				DateTime dt = (DateTime)value;
				// Changing DateFormat or CustomFormat changes what the grid shows.
				switch (this.DateFormat)
				{
					case DateTimePickerFormat.Custom:
						return dt.ToString(dtp.CustomFormat);
					case DateTimePickerFormat.Long:
						return dt.ToLongDateString();
					case DateTimePickerFormat.Short:
						return dt.ToShortDateString();
					case DateTimePickerFormat.Time:
						return dt.ToShortTimeString();
					default:
						return dt.ToString();
				}
			}

			return null;
		}

		private void dtp_TextChanged(object sender, EventArgs e)
		{
			// Any text change, including one made from code, counts as an edit.
			isEditing = true;
			ColumnStartedEditing((Control)sender);
		}


	}
}
