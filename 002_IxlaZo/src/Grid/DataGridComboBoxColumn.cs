/*
 * Edits a lookup column by placing a drop-down list over the grid's own edit text box for the
 * current cell. Edit sizes and shows the combo and records the row and currency manager. Choosing
 * an item raises SelectionChangeCommitted, which marks the column as editing. Only then do
 * LeaveComboBox or Commit write the combo's display text back through the inherited
 * SetColumnValueAtRow, which maps it to the stored value. While the combo is shown, the grid's
 * Scroll event hides it.
 */
using System;
using System.Collections;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Grid
{
	public class DataGridComboBoxColumn: DataGridLookupTextBoxColumn
	{
		public NoKeyUpCombo ColumnComboBox;
		private System.Windows.Forms.CurrencyManager _source;
		private int _rowNum;
		private bool _isEditing;

		public DataGridComboBoxColumn()
			: this(false)
		{   
		}

		public DataGridComboBoxColumn(bool addBlank) : base()
		{
			_source = null;
			_isEditing = false;
			ColumnComboBox = new NoKeyUpCombo();
			ColumnComboBox.AddBlank = addBlank;
			ColumnComboBox.DropDownStyle
				= ComboBoxStyle.DropDownList;
			ColumnComboBox.Leave += new EventHandler(LeaveComboBox);
			ColumnComboBox.SelectionChangeCommitted 
				+= new EventHandler(ComboStartEditing);
		}
		
		public bool AddBlank
		{
			get
			{
				return ColumnComboBox.AddBlank;
			}
			set
			{
				ColumnComboBox.AddBlank = value;
			}
		}

		public string BlankItemText
		{
			get
			{
				return ColumnComboBox.BlankItemText;
			}
			set
			{
				ColumnComboBox.BlankItemText = value;
			}
		}

		/// <summary>
		/// Appends the item to the bound list and to both lookup tables, so it can be shown and
		/// chosen without rebinding. A data source that is not an IList throws.
		/// </summary>
		public void AddItem(Object item)
		{
			AddItemToDataSource(m_dataSource, item);
			AddItemToHash(item);
		}

		private void AddItemToDataSource(Object dataSource, Object item)
		{
			if (dataSource is IList)
			{
				((IList)dataSource).Add(item);
			}
			else
			{
				throw(new Exception("Unsupported DataSource type for dynamic adding.  Type is: " + dataSource.GetType().Name));
			}
		}
	
		public override object DataSource
		{
			get
			{
				return base.DataSource;
			}
			set
			{
				base.DataSource = value;
				// A non-null source that is not an IList throws InvalidCastException here, after
				// the base has already stored it.
				ColumnComboBox.Data = (IList)value;
			}
		}

		public override string ValueMemberName
		{
			get 
			{
				return base.ValueMemberName;
			}	
			set
			{
				base.ValueMemberName = value;
				ColumnComboBox.ValueMember = value; 			
			}
		}

		public override string DisplayMemberName
		{
			get
			{
				return base.DisplayMemberName;
			}
			set
			{
				base.DisplayMemberName = value;
				ColumnComboBox.DisplayMember = value;
			}
		}		

		private void ComboStartEditing(object sender, EventArgs e)
		{
			_isEditing = true;
			base.ColumnStartedEditing((Control)sender);
		}
	
		private void HandleScroll(object sender, EventArgs e)
		{
			if (ColumnComboBox.Visible)
			{
				ColumnComboBox.Hide();
			}
		}

		private void LeaveComboBox(Object sender, EventArgs e)
		{
			if (_isEditing)
			{
				// Uses the row and source captured by Edit, since the Leave event carries no cell
				// position.
				SetColumnValueAtRow(_source, _rowNum, ColumnComboBox.Text);
				_isEditing = false;
				this.Invalidate();
			}
			ColumnComboBox.Hide();
			// A new delegate for the same method and instance compares equal, so this detaches the
			// handler that Edit attached.
			this.DataGridTableStyle.DataGrid.Scroll -= 
				new EventHandler(HandleScroll);
		}

		protected override void Edit(System.Windows.Forms.CurrencyManager source,
			int rowNum, System.Drawing.Rectangle bounds, bool readOnly,
			string instantText, bool cellIsVisible)
		{
			if (m_disabled)
				return;

			base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);

			_rowNum = rowNum;
			_source = source;
			if (!this.ReadOnly)
			{
				ColumnComboBox.Parent = TextBox.Parent;
				ColumnComboBox.Location = TextBox.Location;
				ColumnComboBox.Size = new Size(TextBox.Size.Width, ColumnComboBox.Size.Height);
				// FindStringExact returns -1 when the cell text is not in the list, and that
				// leaves the combo with no selection.
				ColumnComboBox.SelectedIndex = ColumnComboBox.FindStringExact(TextBox.Text);
				ColumnComboBox.Text = TextBox.Text;
				TextBox.Visible = false;
				ColumnComboBox.Visible = true;
				this.DataGridTableStyle.DataGrid.Scroll += 
					new EventHandler(HandleScroll);
				ColumnComboBox.BringToFront();
				ColumnComboBox.Focus(); 
			}
		}

		protected override bool Commit(System.Windows.Forms.CurrencyManager dataSource, int rowNum)
		{
			// Writes back only after a committed selection; otherwise the cell keeps its value,
			// and true is still returned.
			if (_isEditing)
			{
				_isEditing = false;
				SetColumnValueAtRow(dataSource, rowNum, ColumnComboBox.Text);
			}
			return true;
		}
	}
}
