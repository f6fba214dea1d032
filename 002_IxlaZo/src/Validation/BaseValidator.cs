using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Base of the validators. Validate runs EvaluateIsValid against ControlToValidate and shows
	/// the error icon, with ErrorMessage as its tip, beside the control while it is invalid. A
	/// validator with no ControlToValidate has nothing to check and stays valid.
	/// </summary>
	public abstract class BaseValidator : Component, ISupportInitialize
	{
		#region Fields
		private Control _controlToValidate = null;
		private string _errorMessage = "";
		private Icon _icon = null;
		private int _iconPadding = 0;
		private bool _isValid = true;
		private ErrorProvider _errorProvider = null;
		#endregion

		#region Properties
		[
		Category("Behavior"),
		Description("Sets or returns the control to validate."),
		DefaultValue(null),
		TypeConverter(typeof(ValidatableControlConverter))
		]
		public virtual Control ControlToValidate
		{
			get { return _controlToValidate; }
			set
			{
				// The icon stays with the control it was shown for, so it is cleared first.
				if (_errorProvider != null && _controlToValidate != null)
					_errorProvider.SetError(_controlToValidate, "");
				_controlToValidate = value;
			}
		}

		[Category("Appearance")]
		[Description("Sets or returns the message shown by the error icon and the validation summary.")]
		[DefaultValue("")]
		public string ErrorMessage
		{
			get { return _errorMessage; }
			set { _errorMessage = value; }
		}

		[Category("Appearance")]
		[Description("Sets or returns the icon shown beside an invalid control. Null uses the default error icon.")]
		[DefaultValue(null)]
		public Icon Icon
		{
			get { return _icon; }
			set { _icon = value; }
		}

		[Category("Appearance")]
		[Description("Sets or returns the space in pixels between the control and the error icon.")]
		[DefaultValue(0)]
		public int IconPadding
		{
			get { return _iconPadding; }
			set { _iconPadding = value; }
		}

		/// <summary>
		/// The result of the last Validate; true until the first one.
		/// </summary>
		[Browsable(false)]
		public bool IsValid
		{
			get { return _isValid; }
		}

		/// <summary>
		/// The tab order of ControlToValidate through its parent containers up to the form, as one
		/// number: each level's TabIndex (at most 999) takes three decimal places, outermost first,
		/// so 0.002001 is control 1 inside container 2. No control gives 0.
		/// </summary>
		[Browsable(false)]
		public decimal FlattenedTabIndex
		{
			get
			{
				decimal index = 0m;
				for (Control ctrl = _controlToValidate; ctrl != null && !(ctrl is Form); ctrl = ctrl.Parent)
					index = (index + Math.Min(Math.Max(ctrl.TabIndex, 0), 999)) / 1000m;
				return index;
			}
		}
		#endregion

		#region Methods
		public void Validate()
		{
			_isValid = (_controlToValidate == null) || EvaluateIsValid();
			ShowError(_isValid ? "" : _errorMessage);
		}

		/// <summary>
		/// Clears the error icon without changing IsValid.
		/// </summary>
		internal void HideError()
		{
			ShowError("");
		}

		private void ShowError(string message)
		{
			if (_controlToValidate == null)
				return;
			if (_errorProvider == null)
			{
				if (message == "")
					return;
				_errorProvider = new ErrorProvider();
				_errorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink;
			}
			if (_icon != null)
				_errorProvider.Icon = _icon;
			_errorProvider.SetIconPadding(_controlToValidate, _iconPadding);
			_errorProvider.SetError(_controlToValidate, message);
		}

		protected abstract bool EvaluateIsValid();

		protected override void Dispose(bool disposing)
		{
			if (disposing && _errorProvider != null)
			{
				_errorProvider.Dispose();
				_errorProvider = null;
			}
			base.Dispose(disposing);
		}
		#endregion

		#region ISupportInitialize
		/// <summary>
		/// Designers bracket the property sets with these; nothing is deferred until EndInit.
		/// </summary>
		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}
		#endregion
	}
}
