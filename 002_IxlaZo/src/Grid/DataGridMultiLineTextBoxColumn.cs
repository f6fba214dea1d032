using System;
using System.Drawing;
using System.Windows.Forms;
using IxlaZo.Validation;

namespace IxlaZo.Grid
{
	/// <summary>
	/// A Multi-Line Text Box Column that supports all of the Validated Column Style stuff.  Also adjusts the row height to fit the text.
	/// </summary>
	public class DataGridMultiLineTextBoxColumn : DataGridValidatedTextBoxColumn
	{
		// declare TextAlignment variable
		private System.Windows.Forms.HorizontalAlignment mTxtAlign;

		private Color disabledColor = Color.LightGray;

		/// <summary>
		/// Maps the alignment onto the StringFormat used for painting: Center to Center, Right to
		/// Far, anything else to Near.
		/// </summary>
		public System.Windows.Forms.HorizontalAlignment DataAlignment
		{
			get
			{
				return mTxtAlign;
			}
			set
			{
				mTxtAlign = value;
				if (mTxtAlign == System.Windows.Forms.HorizontalAlignment.Center)
				{
					mDrawTxt.Alignment = StringAlignment.Center;
				}
				else if (mTxtAlign == HorizontalAlignment.Right)
				{
					mDrawTxt.Alignment = StringAlignment.Far;
				}
				else
				{
					mDrawTxt.Alignment = StringAlignment.Near;
				}
			}
		}
		
		
		private StringFormat mDrawTxt = new StringFormat();
		private bool mbAdjustHeight = true;
		
		public DataGridMultiLineTextBoxColumn()
		{
			//default alignment
			mTxtAlign = HorizontalAlignment.Left;
			mDrawTxt.Alignment = StringAlignment.Near;
			
			// Set the textbox control to multiline.  
			TextBox.Multiline = true;
			TextBox.WordWrap = true;
			TextBox.ScrollBars = ScrollBars.Vertical;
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
			base.Edit(source, rowNum, bounds, readOnly, instantText, cellIsVisible);
			
			// Applied after base.Edit so the alignment holds for the editing control and not just
			// for painting.
			TextBox.TextAlign = mTxtAlign;
			if(m_disabled)
			{
				TextBox.ReadOnly = true;
			}
		}
		
		protected override void Paint(Graphics g, Rectangle bounds, CurrencyManager source, int rowNum, Brush backBrush, Brush foreBrush, bool alignToRight)
		{
			DataGrid grid = this.DataGridTableStyle.DataGrid;
			Color c = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, this.MappingName);
			if(c != Color.Empty)
			{
				backBrush = new SolidBrush(c);
			}
			
			//set the background
			g.FillRectangle(backBrush, bounds);

			//fetch the text
			System.Object cellValue = GetColumnValueAtRow(source, rowNum);
			string cellText = null;
			if(cellValue != null)
			{
				cellText = cellValue.ToString();
			}
			
			//get the size of the text
			RectangleF textBound  = new RectangleF(bounds.X, bounds.Y, bounds.Width, bounds.Height);
			// Keeps the text one pixel away from the top and bottom edges of the cell.
			textBound.Inflate(0, -1 );
			
			// get the string size to allow for word wrap
			SizeF strSize = g.MeasureString(cellText,TextBox.Font, this.Width, mDrawTxt);

			int newSize;
			// A locked row keeps its stored height whatever the text measures.
			if(lockedRowHeights.ContainsKey(rowNum))
			{
				newSize = (int)lockedRowHeights[rowNum];
			}
			else
			{
				// For example, text measuring 31.2 px tall gives 37: 32 after rounding up plus 5
				// padding.
				newSize = (int)System.Math.Ceiling((double)strSize.Height) + 5;
				//grid doesn't seem able to do a row larger than its size
				if(newSize > grid.Size.Height)newSize = grid.ClientSize.Height - 15;
			}
			
			//adjust the height
			if(mbAdjustHeight)
			{
				try
				{
					int currentHeight = ((ValidatedDataGrid)grid).GetRowHeight(rowNum);
					// A 15 px tolerance before shrinking keeps rows from resizing on every
					// repaint; -1 from GetRowHeight means the height is unknown and nothing is
					// changed.
					if((currentHeight != -1) && ((newSize > currentHeight)||(newSize < (currentHeight - 15))))
					{
						((ValidatedDataGrid)grid).SetRowHeight(rowNum, newSize);
						grid.Invalidate();
						
						//this is a hack to get the row back onto the datagrid
						//our best information as to when this works seems to be after the next call to CurrentRowIndex
						//in the grid source code or when the size/style/table properties are set.
						Size gridSize = grid.Size;
						// Shrinking the grid and restoring its size forces a layout pass so the
						// resized row shows correctly.
						grid.Size = new Size(gridSize.Width - 1, gridSize.Height - 1);
						grid.Size = gridSize;
					}
				}
				catch
				{
					//dont worry about this error
				}
			}

			//draw the string	
			g.DrawString(cellText, base.TextBox.Font, foreBrush, textBound, mDrawTxt);
		}

		private System.Collections.Hashtable lockedRowHeights = new System.Collections.Hashtable();

		/// <summary>
		/// Relocking replaces any earlier stored height for the row.
		/// </summary>
		public void LockRowHeight(int rowIndex)
		{
			if(lockedRowHeights.ContainsKey(rowIndex))
			{
				lockedRowHeights.Remove(rowIndex);
			}

			int rowHeight = ((ValidatedDataGrid)this.DataGridTableStyle.DataGrid).GetRowHeight(rowIndex);
			if(rowHeight == -1)
			{
				// An unknown height falls back to 18 px.
				rowHeight = 18;
			}
			lockedRowHeights.Add(rowIndex, rowHeight);
		}

		public void UnlockRowHeight(int rowIndex)
		{
			lockedRowHeights.Remove(rowIndex);
		}


		public bool AutoAdjustHeight
		{
			get{ return mbAdjustHeight; }
			set
			{
				mbAdjustHeight = value; 
				try
				{
					this.DataGridTableStyle.DataGrid.Invalidate();
				}
				catch{}
			}
		}
	}
}
