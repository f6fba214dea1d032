/*
 * Reports a control as valid only when its current value differs from InitialValue, and a null
 * InitialValue counts as the empty string. The value is read one way for blank-item combo boxes,
 * another for other combo boxes, and a third for all other controls.
 */
using System;
using System.Drawing;
using System.Web;
using System.Web.UI;
using System.ComponentModel;
using System.ComponentModel.Design;

using IxlaZo.Windows;

namespace IxlaZo.Validation
{
	[ToolboxBitmapAttribute(typeof(RequiredFieldValidator), "RequiredFieldValidator.ico")]
	public class RequiredFieldValidator : BaseValidator
	{
		private string _initialValue = null;

		// InitialValue property
		[
		Category("Behavior"), 
		Description("Sets or returns the base value for the validator. The default value is null."),
		DefaultValue((string)null)
		]
		public string InitialValue
		{
			get
			{
				return this._initialValue;
			}
			set
			{
				this._initialValue = value;
			}
		}		

		protected override bool EvaluateIsValid()
		{
			string val = "";
			// ComboBoxWithBlank is tested first because it is also a ComboBox. Its typed text
			// counts only in an editable combo, and only when it differs from the blank item's
			// text.
			if (this.ControlToValidate is IxlaZo.Windows.ComboBoxWithBlank)
			{
				Object objVal = ((IxlaZo.Windows.ComboBoxWithBlank)this.ControlToValidate).SelectedValue;
				if (objVal == null && ((System.Windows.Forms.ComboBox)this.ControlToValidate).DropDownStyle != System.Windows.Forms.ComboBoxStyle.DropDownList 
					&& ((IxlaZo.Windows.ComboBoxWithBlank)this.ControlToValidate).BlankItemText != ((IxlaZo.Windows.ComboBoxWithBlank)this.ControlToValidate).Text)
				{
					objVal = IxlaZo.Windows.FormHelper.GetString(((IxlaZo.Windows.ComboBoxWithBlank)this.ControlToValidate).Text);
				}
				if (objVal != null)
				{
					val = objVal.ToString();
				}
			} 
			else if (this.ControlToValidate is System.Windows.Forms.ComboBox)
			{
				Object objVal = ((System.Windows.Forms.ComboBox)this.ControlToValidate).SelectedValue;
				if (objVal == null)
				{
					// When SelectedValue is null, the selected item itself is used.
					objVal = ((System.Windows.Forms.ComboBox)this.ControlToValidate).SelectedItem;
				}
				if (objVal == null && ((System.Windows.Forms.ComboBox)this.ControlToValidate).DropDownStyle != System.Windows.Forms.ComboBoxStyle.DropDownList)
				{
					objVal = IxlaZo.Windows.FormHelper.GetString(((System.Windows.Forms.ComboBox)this.ControlToValidate).Text);
				}
				if (objVal != null)
				{
					val = objVal.ToString();
				}
			}
			else
			{
				// Only the text of plain controls is trimmed; combo values are compared as they
				// are.
				val = this.ControlToValidate.Text.Trim();
			}
			string initialValue = (this._initialValue == null) ? "" : this._initialValue.Trim();
			// Example: InitialValue " 0 " becomes "0", so a text box holding "0 " fails, and one
			// holding "" passes.
			return val != initialValue;
		}
	}
}
