/*
 * Adds validator-driven checking to a grid text box column. Every validator attached through
 * AddValidator inspects the column's editing TextBox, and Commit runs them before letting the base
 * class store the text. A failed check is remembered in m_lastEditValid along with the row,
 * bounds, text and message. The next Edit call then reopens the editor at that row with the
 * rejected text instead of the cell the grid asked for. Values are read and written by MappingName
 * through DataGridHelper rather than through the base column's property binding.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using IxlaZo.Common;
using IxlaZo.Validation;

namespace IxlaZo.Grid
{
	public class DataGridValidatedTextBoxColumn : DataGridTextBoxColumn, IValidatedColumnStyle
	{	
		/// <summary>
		/// Commit clears this flag when a check fails. While it is false, SetColumnValueAtRow skips
		/// writes, Commit skips validation, and Edit redirects to the saved row.
		/// </summary>
		protected bool m_lastEditValid = true;
		
		protected int lastInvalidRowNum = 0;
		
		protected string lastInvalidEditText = "";
		
		protected Rectangle lastBounds;
		
		protected string m_lastInvalidErrorMessage = "";
		
		protected ValidatorCollection validators = new ValidatorCollection();
		
		private Color disabledColor = Color.LightGray;
		
		protected bool m_disabled = false;
		
		public DataGridValidatedTextBoxColumn()
		{
		}
				
		public bool LastEditValid
		{
			get{ return m_lastEditValid; }
			set{ m_lastEditValid = value; }
		}
		
		public virtual void ResetLastInvalidText()
		{
			TextBox.Text = lastInvalidEditText;
		}
		
		public void AddValidator(BaseValidator validator)
		{
			validator.ControlToValidate = TextBox;
			validators.Add(validator);
		}
		
		public void RemoveValidator(BaseValidator validator)
		{
			validators.Remove(validator);
		}
		
		public string LastInvalidErrorMessage
		{
			get{ return m_lastInvalidErrorMessage; }
			set{ m_lastInvalidErrorMessage = value; }
		}
		
		/// <summary>
		/// Reruns every validator, so the result reflects the TextBox's current text. The first
		/// failing validator's message wins; if none fails, the generic text is returned when the
		/// last commit failed, and null otherwise.
		/// </summary>
		public string ErrorMessage
		{
			get
			{
				foreach(BaseValidator validator in validators)
				{
					validator.Validate();
					if(!validator.IsValid)
					{
						return validator.ErrorMessage;
					}
				}	
				
				if(!m_lastEditValid)
				{
					return "Invalid Data Entry";
				}
				
				return null;
			}
		}
		
		protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
		{
			object item = source.List[rowNum];
			return DataGridHelper.GetFieldValue(item, this.MappingName);
		}
		
		/// <summary>
		/// Loads the row's stored value into the shared TextBox before validating, which replaces
		/// whatever the editor currently shows.
		/// </summary>
		public bool IsRowValid(int rowNum)
		{
			object dataSource = this.DataGridTableStyle.DataGrid.DataSource;
			object val = GetColumnValueAtRow((CurrencyManager)this.DataGridTableStyle.DataGrid.BindingContext[dataSource], rowNum);
			if(val != null)
			{
				TextBox.Text = val.ToString();
			}
			else
			{
				TextBox.Text = null;
			}
			
			return IsValid;
		}
		
		public bool IsValid
		{
			get
			{
				foreach(BaseValidator validator in validators)
				{
					validator.Validate();
					if(!validator.IsValid) return false;
				}
				
				return true;
			}	
		}
			
		protected void SetLastInvalidValues(int rowNum, string textPrecommit)
		{
			lastInvalidRowNum = rowNum;
			lastInvalidEditText = textPrecommit;
			// Bounds come from the grid's current cell, not from the rowNum argument, so the
			// reopened editor lands on whichever cell was current at commit time.
			lastBounds = this.DataGridTableStyle.DataGrid.GetCellBounds(this.DataGridTableStyle.DataGrid.CurrentCell);
			TextBox.Text = textPrecommit;
		}
		
		protected override void ColumnStartedEditing(Control editingControl)
		{
			base.ColumnStartedEditing (editingControl);
		}

		protected override void SetColumnValueAtRow( CurrencyManager source, int rowNum, Object value) 
		{
			if(m_lastEditValid)
			{
				DataGridHelper.SetFieldValue( source.List[rowNum], this.MappingName, value ); 
			}
		}
		
		/// <summary>
		/// Returns true on every path, so the outcome lives in m_lastEditValid and
		/// LastInvalidErrorMessage rather than in the return value. The text is captured before
		/// validation so it can be restored after a failure.
		/// </summary>
		protected override bool Commit( CurrencyManager dataSource, int rowNum ) 
		{
			if(m_lastEditValid)
			{
				string textPrecommit=TextBox.Text;
				m_lastEditValid = IsValid;
				if(!m_lastEditValid)
				{
					SetLastInvalidValues(rowNum, textPrecommit);
					m_lastInvalidErrorMessage = ErrorMessage;
				}
			
				if(m_lastEditValid)
				{
					if(!base.Commit( dataSource, rowNum ))
					{
						m_lastEditValid = false;
						SetLastInvalidValues(rowNum, textPrecommit);
						m_lastInvalidErrorMessage = "Error Committing Data to Data Source.";
					}
				}
			
				return true;
			}
			else
			{
				return true;
			}
		}
		
		protected override void Edit(
			CurrencyManager source, 
			int rowNum, 
			Rectangle bounds, 
			bool readOnly,
			string instantText, 
			bool cellIsVisible
			)
		{
			if(m_disabled)
			{
				return;
			}
			// Resetting the flag before reopening lets the next Commit validate again, instead of
			// skipping straight to returning true.
			if(!m_lastEditValid)
			{
				m_lastEditValid = true;
				base.Edit(source, lastInvalidRowNum, lastBounds, readOnly, lastInvalidEditText, cellIsVisible);
			}
			else
			{
				base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);
			}
		}
		
		public bool Disabled
		{
			get{ return m_disabled; }
			set{ m_disabled = value; }
		}
		
		protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, Brush backBrush, Brush foreBrush, bool alignToRight)
		{
			Color c = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, this.MappingName);
			if(c != Color.Empty)
			{
				backBrush = new SolidBrush(c);
			}
			base.Paint(g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);
		}

		public Color DisabledColor
		{
			get{ return disabledColor; }
			set{ disabledColor = value; }
		}
		
		public DataGrid GetDataGrid()
		{
			return this.DataGridTableStyle.DataGrid;
		}
	}
}
