using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Indicates whether one of the radiobuttons in the container is selected.
	/// </summary>
	[
	ToolboxBitmapAttribute( typeof(RequiredFieldValidator), "RequiredFieldValidator.ico" )
	]
	public class RadioButtonSelectedValidator : BaseValidator
	{
		/// <summary>
		/// Control overrides
		/// </summary>
		protected override bool EvaluateIsValid()
		{
			// Only direct children of the container are checked, so radio buttons inside a nested
			// panel are not seen. A container with no radio buttons never validates.
			foreach (Control ctrl in ControlToValidate.Controls)
				if (ctrl is RadioButton)
					if (((RadioButton)ctrl).Checked)
						return true;
			
			return false;
		}

		/// <summary>
		/// Sets or returns the container to validate.
		/// </summary>
		[
		Category("Behavior"),
		Description("Sets or returns the container to validate."),
		DefaultValue(null),
		TypeConverter( typeof(ValidatableContainerConvertor) )
		]
		public override Control ControlToValidate
		{
			get{ return base.ControlToValidate; }
			set{ base.ControlToValidate = value; }
		}
	}
}
