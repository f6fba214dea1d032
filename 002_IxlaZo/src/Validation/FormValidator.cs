using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Reflection;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Validates every validator that the hosting form holds in its fields (as the designer
	/// declares them), in tab order, and raises Summarize with the ones that failed.
	/// </summary>
	public class FormValidator : Component, ISupportInitialize
	{
		#region Events
		[Category("Action")]
		[Description("Occurs after Validate, with the validators that failed.")]
		public event SummarizeEventHandler Summarize;
		#endregion

		#region Properties and Fields
		private Form _hostingForm = null;
		[Category("Behavior")]
		[Description("Sets or returns the form whose validators are run.")]
		[DefaultValue(null)]
		public Form HostingForm
		{
			get { return _hostingForm; }
			set { _hostingForm = value; }
		}

		private bool _isValid = true;
		/// <summary>
		/// The result of the last Validate; true until the first one.
		/// </summary>
		[Browsable(false)]
		public bool IsValid
		{
			get { return _isValid; }
		}
		#endregion

		#region Methods
		public void Validate()
		{
			ArrayList validators = GetValidators();
			validators.Sort(new BaseValidatorComparer());

			ValidatorCollection failed = new ValidatorCollection();
			foreach (BaseValidator validator in validators)
			{
				validator.Validate();
				if (!validator.IsValid)
					failed.Add(validator);
			}
			_isValid = failed.Count == 0;

			if (Summarize != null)
				Summarize(this, new SummarizeEventArgs(failed));
		}

		/// <summary>
		/// Designers create validators without a container, so they are found in the fields of the
		/// hosting form's own classes (above Form). Each is taken once.
		/// </summary>
		private ArrayList GetValidators()
		{
			ArrayList validators = new ArrayList();
			if (_hostingForm == null)
				return validators;
			for (Type type = _hostingForm.GetType(); type != null && type != typeof(Form); type = type.BaseType)
			{
				foreach (FieldInfo field in type.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly))
				{
					if (!typeof(BaseValidator).IsAssignableFrom(field.FieldType))
						continue;
					object validator = field.GetValue(_hostingForm);
					if (validator != null && !validators.Contains(validator))
						validators.Add(validator);
				}
			}
			return validators;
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
