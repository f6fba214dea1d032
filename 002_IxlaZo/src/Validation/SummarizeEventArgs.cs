using System;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Handler for validation summary events.
	/// </summary>
	public delegate void SummarizeEventHandler(object sender, SummarizeEventArgs e);

	/// <summary>
	/// Raised by FormValidator after each Validate. Validators holds the ones that failed, in tab
	/// order; it is empty when the form is valid.
	/// </summary>
	public class SummarizeEventArgs : EventArgs
	{
		private ValidatorCollection _validators;

		public SummarizeEventArgs(ValidatorCollection validators)
		{
			_validators = validators;
		}

		public ValidatorCollection Validators
		{
			get { return _validators; }
		}
	}
}
