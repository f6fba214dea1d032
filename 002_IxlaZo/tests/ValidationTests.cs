/*
 * Tests for the validation controls. A form wires a required-field validator and a type-check
 * validator to two text boxes and registers them with a FormValidator. Failures go to a
 * ValidationSummary subclass, which records the text and caption instead of showing a message box.
 * Each test builds a new form, calls Validate, and then checks the validity flags and the recorded
 * summary. Parallel test runs are turned off for the whole assembly.
 */
using System;
using System.Windows.Forms;
using IxlaZo.Validation;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace IxlaZo.Tests
{
	/// <summary>
	/// Validators, FormValidator and ValidationSummary set up as the program's designers set them.
	/// These make controls, so DISPLAY must name an X server (Xvfb).
	/// </summary>
	public class ValidationTests
	{
		/// <summary>
		/// Keeps the summary instead of showing a message box.
		/// </summary>
		class SummaryCatcher : ValidationSummary
		{
			public string Text;
			public string Caption;
			/// <summary>
			/// Overrides the step that would display the summary, so a test can assert on the text
			/// and caption. When no summary is shown, both fields keep their earlier values.
			/// </summary>
			protected override void ShowSummary(IWin32Window owner, string text, string caption)
			{
				Text = text;
				Caption = caption;
			}
		}

		class MaintenanceForm : Form
		{
			public TextBox tbCode = new TextBox();
			public TextBox tbUnits = new TextBox();
			public RequiredFieldValidator reqCode = new RequiredFieldValidator();
			public CompareValidator cmpUnits = new CompareValidator();
			public CompareValidator cmpUnused = new CompareValidator();
			public FormValidator formValidator = new FormValidator();
			public SummaryCatcher validationSummary = new SummaryCatcher();

			public MaintenanceForm(ValidationSummaryDisplayMode mode)
			{
				// Units gets the lower tab index, so it is expected to be validated and listed
				// before Code, even though Code is added to Controls first.
				tbUnits.TabIndex = 1;
				tbCode.TabIndex = 2;
				Controls.Add(tbCode);
				Controls.Add(tbUnits);
				reqCode.ControlToValidate = tbCode;
				reqCode.ErrorMessage = "CPT Code is required";
				cmpUnits.ControlToValidate = tbUnits;
				cmpUnits.ErrorMessage = "Units must be an Integer";
				cmpUnits.Type = ValidationDataType.Integer;
				cmpUnits.Operator = ValidationCompareOperator.DataTypeCheck;
				// cmpUnused has no ControlToValidate, and the tests expect its message never to
				// appear in a summary.
				cmpUnused.ErrorMessage = "never checked: no control";
				validationSummary.SetDisplayMode(formValidator, mode);
				validationSummary.SetErrorCaption(formValidator, "Error Saving");
				validationSummary.SetErrorMessage(formValidator, "Please correct the following:");
				formValidator.HostingForm = this;
				validationSummary.SetShowSummary(formValidator, true);
			}
		}

		[Fact]
		public void EmptyRequiredFieldFailsAndTheSummaryListsItsMessage()
		{
			using (MaintenanceForm form = new MaintenanceForm(ValidationSummaryDisplayMode.List))
			{
				form.formValidator.Validate();

				Assert.False(form.formValidator.IsValid);
				Assert.False(form.reqCode.IsValid);
				Assert.Equal("Error Saving", form.validationSummary.Caption);
				// List mode puts the header message and each error on lines of their own, with no
				// prefix.
				Assert.Equal("Please correct the following:" + Environment.NewLine + "CPT Code is required", form.validationSummary.Text);
			}
		}

		[Fact]
		public void FormValidatorRunsEveryValidatorInTabOrder()
		{
			using (MaintenanceForm form = new MaintenanceForm(ValidationSummaryDisplayMode.BulletList))
			{
				// "2.5" is not an Integer, so the type check fails while Code is still empty.
				// BulletList puts "- " before each error and lists Units first, by tab order.
				form.tbUnits.Text = "2.5";
				form.formValidator.Validate();
				Assert.Equal("Please correct the following:" + Environment.NewLine + "- Units must be an Integer"
					+ Environment.NewLine + "- CPT Code is required", form.validationSummary.Text);

				// The recorded text is cleared, so the test can see whether a second, passing
				// Validate shows any summary at all.
				form.validationSummary.Text = null;
				form.tbUnits.Text = "3";
				form.tbCode.Text = "97110";
				form.formValidator.Validate();
				Assert.True(form.formValidator.IsValid);
				Assert.Null(form.validationSummary.Text);
			}
		}

		[Fact]
		public void CompareValidatorChecksTheTypeThenComparesAsThatType()
		{
			TextBox value = new TextBox(), other = new TextBox();
			CompareValidator cmp = new CompareValidator();
			cmp.ControlToValidate = value;
			cmp.Type = ValidationDataType.Integer;
			cmp.Operator = ValidationCompareOperator.GreaterThan;
			cmp.ControlToCompare = other;

			value.Text = "abc";
			// Text that is not an Integer fails the data type check before any comparison is made.
			cmp.Validate();
			Assert.False(cmp.IsValid);

			value.Text = "5";
			// Compared as integers, 5 > 12 is false. Compared as strings, "5" would sort after
			// "12". The failure therefore shows the comparison is numeric.
			other.Text = "12";
			cmp.Validate();
			Assert.False(cmp.IsValid);

			// An empty value is expected to pass this validator.
			value.Text = "";
			cmp.Validate();
			Assert.True(cmp.IsValid);

			cmp.Type = ValidationDataType.Date;
			cmp.Operator = ValidationCompareOperator.Equal;
			// Compared as dates, "1/2/2020" and "01/02/2020 10:30" are expected to be equal, so
			// neither the time part nor the leading zeros change the result.
			value.Text = "1/2/2020";
			other.Text = "01/02/2020 10:30";
			cmp.Validate();
			Assert.True(cmp.IsValid);
		}
	}
}
