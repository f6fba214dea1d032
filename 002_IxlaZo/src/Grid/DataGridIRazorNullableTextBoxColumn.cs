/*
 * Provides a grid text box column that converts entered text into an IRazorNullable of the type
 * named by IRazorNullableType before storing it, and stores null for empty input. When conversion
 * fails, nothing is written; instead the column is marked invalid and the raw text is recorded.
 */
using System;
using System.Windows.Forms;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	public class DataGridIRazorNullableTextBoxColumn : DataGridValidatedTextBoxColumn
	{
		protected string razorNullableType;
		protected string m_errorMessage;
		public DataGridIRazorNullableTextBoxColumn()
		{

		}
		public string IRazorNullableType
		{
			get { return this.razorNullableType; }
			set { this.razorNullableType = value; }
		}

		/// <summary>
		/// Lets callers store a value through the base column without the parsing done by the
		/// override below.
		/// </summary>
		protected void BaseSetColumnValueAtRow( CurrencyManager source, int rowNum, object val )
		{
			base.SetColumnValueAtRow(source, rowNum, val);
		}

		protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, object val)
		{
			// Comparing ToString() with "" means an object whose text is empty is stored as null,
			// the same as a null value.
			if ( val != null && val.ToString() != "" )
				try 
				{
					this.TextBox.Text =  val.ToString();
					// An exception from the type lookup or from ParseValue lands in the catch
					// below, so the source row keeps its previous value.
					IRazorNullable nullObject = CommonTypes.GetRazorNullableTypeByName (this.razorNullableType);
					IRazorNullable newVal = nullObject.ParseValue(val.ToString());

					base.SetColumnValueAtRow(source,rowNum,newVal);
				
				}
				catch { this.LastEditValid = false; this.SetLastInvalidValues(rowNum, val.ToString()); this.LastInvalidErrorMessage = "Invalid Data for Type"; }
			else
			{
				this.TextBox.Text =  null;
				base.SetColumnValueAtRow(source,rowNum,null);
			}
		}
	}
}
