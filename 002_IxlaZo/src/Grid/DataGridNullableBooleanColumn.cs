/*
 * A DataGrid check-box column for fields holding IRazorNullable objects. Reads unwrap the field
 * with GetValue, falling back to NullValue. Writes wrap the bool in a NullableBoolean, so the grid
 * works with plain bools while the row keeps nullable objects. Setting Disabled turns editing off,
 * and Paint can replace the background with a color chosen per row.
 */
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using System.Drawing;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	public class DataGridNullableBooleanColumn : System.Windows.Forms.DataGridBoolColumn, IValidatedColumnStyle
	{
		#region Fields

		protected bool m_disabled = false;
		private Color disabledColor = Color.LightGray;

		#endregion
				
		#region Constructor

		public DataGridNullableBooleanColumn()
		{
			// With NullValue false, a null field shows unchecked and a null write stores a
			// NullableBoolean(false) instead of a null reference.
			this.NullValue = false;
		}

		#endregion
	
		#region Method Overrides

		/// <summary>
		/// A non-null val is cast straight to bool, so any other type throws InvalidCastException.
		/// </summary>
		protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, object val)
		{		
			NullableBoolean nullableBoolean = null;
			if(val != null) {
				nullableBoolean = new NullableBoolean( (bool)val );
			}
			else {
				nullableBoolean = new NullableBoolean( (bool)this.NullValue );
			}
			
			base.SetColumnValueAtRow(source, rowNum, nullableBoolean);
		}
		
		protected override void Edit(CurrencyManager source, int rowNum, Rectangle bounds, 
			bool readOnly, string instantText, bool cellIsVisible)
		{
			// When disabled, base.Edit is never called, so no edit happens and the check state
			// can't be toggled from the grid.
			if(this.m_disabled) {
				return;
			}
			
			base.Edit (source, rowNum, bounds, readOnly,
				instantText, cellIsVisible);
		}
		
		protected override void Paint(Graphics g, Rectangle bounds, 
			CurrencyManager source, int rowNum, 
			Brush backBrush, Brush foreBrush,
			bool alignToRight)
		{
			// Color.Empty means no override, and the grid's own back brush is kept.
			Color color = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, this.MappingName);
			if(color != Color.Empty) {
				backBrush = new SolidBrush(color);
			}
			
			base.Paint (g, bounds, source, rowNum, backBrush, foreBrush, alignToRight);			
		}
		
		protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum) 
		{
			// The field is read by MappingName from the row object itself. A non-null value must
			// implement IRazorNullable, or the cast throws.
			object obj = DataGridHelper.GetFieldValue(source.List[rowNum], this.MappingName);
			if(obj != null) {
				return ((IRazorNullable)obj).GetValue();
			}
			else {
				return this.NullValue;
			}
		}
		
		#endregion
		
		#region Properties
		
		public bool Disabled 
		{
			get {
				return this.m_disabled;
			}
			set {
				this.m_disabled = value;
			}
		}

		public Color DisabledColor
		{
			get {
				return disabledColor;
			}
			set {
				disabledColor = value;
			}
		}

		#endregion
		
		#region IValidatedColumnStyle Methods

		public DataGrid GetDataGrid()
		{
			return this.DataGridTableStyle.DataGrid;
		}
		
		#endregion

	}
}
