/*
 * Lets handler code decide whether a Windows Forms control's value is valid. EvaluateIsValid
 * creates a ValidatingCancelEventArgs holding the control to check, raises Validating with it, and
 * returns whatever Valid value the handlers leave behind.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	[DefaultEvent("Validating")]
	[ToolboxBitmapAttribute(typeof(CustomValidator), "CustomValidator.ico")]
	public class CustomValidator : BaseValidator
	{
		#region Handlers
		public delegate void ValidatingEventHandler(object sender, ValidatingCancelEventArgs e);
		#endregion
		
		#region Events
        [Category("Action")]
		[Description("Occurs when the CustomValidator validates the value of the ControlToValidate property.")]
		public event ValidatingEventHandler Validating;
		#endregion
		
		#region Event Generators
		public void OnValidating(ValidatingCancelEventArgs e)
		{
			// The null check means raising the event with no subscribers does nothing instead of
			// throwing.
			if (Validating != null)
				Validating(this, e);
		}
		#endregion

		#region Overrides
		protected override bool EvaluateIsValid()
		{
			// Valid starts false, so validation fails unless some handler sets it to true.
			ValidatingCancelEventArgs e = new ValidatingCancelEventArgs(false, ControlToValidate);
			OnValidating(e);

			// All handlers share this one args object, so with several subscribers the last one to
			// assign Valid decides the result.
			return e.Valid;
		}
		#endregion

		#region EventArgs
		public class ValidatingCancelEventArgs
		{
			#region Fields and Properties
			private bool _valid;
			public bool Valid
			{
				get { return _valid; }
				set { _valid = value; }
			}

			private Control _controlToValidate;
			public Control ControlToValidate
			{
				get { return _controlToValidate; }
				set { _controlToValidate = value; }
			}
			#endregion
		
			public ValidatingCancelEventArgs(bool valid, Control controlToValidate)
			{
				_valid = valid;
				_controlToValidate = controlToValidate;
			}
		}
		#endregion
	}
}
