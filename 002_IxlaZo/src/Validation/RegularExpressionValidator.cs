/*
 * Checks a control's trimmed text against the ValidationExpression pattern; text that is blank
 * after trimming always passes.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Text.RegularExpressions;

namespace IxlaZo.Validation
{
	[ToolboxBitmapAttribute(typeof(RegularExpressionValidator), "RegularExpressionValidator.ico")]
	public class RegularExpressionValidator : BaseValidator
	{
		#region Properties and Fields
		private String _validationExpression = "";
        [Category("Behavior")]
        [Description("Sets or returns the regular expression that determines the pattern used to validate a field.")]
        [DefaultValue("")]
		public String ValidationExpression
		{
			get { return _validationExpression; }
			set { _validationExpression = value; }
		}
		#endregion
		
		#region Overrides
		protected override bool EvaluateIsValid()
		{
			if (ControlToValidate.Text.Trim() == "")
				return true;
			String controlValidationValue = ControlToValidate.Text.Trim();
			// Regex.IsMatch succeeds on a match anywhere in the text unless the pattern is
			// anchored, so the pattern \d+ accepts "ab12" while ^\d+$ rejects it.
			return Regex.IsMatch(controlValidationValue, _validationExpression.Trim());
		}
		#endregion
	}
}
