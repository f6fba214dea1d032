/*
 * Keeps one SummarySettings per FormValidator in a hashtable. The first get or set of any provided
 * property creates the entry and subscribes to that validator's Summarize event. When Summarize is
 * raised, the handler builds the text from the settings and the failed validators and shows a
 * message box. Because FormValidator raises Summarize inside Validate, Validate returns only after
 * the box is closed.
 */
using System;
using System.Text;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Gives each FormValidator the DisplayMode, ErrorCaption, ErrorMessage and ShowSummary
	/// properties. When a FormValidator with ShowSummary set fails, a message box captioned
	/// ErrorCaption shows ErrorMessage followed by the failed validators' messages, laid out as
	/// DisplayMode asks.
	/// </summary>
	[ProvideProperty("DisplayMode", typeof(FormValidator))]
	[ProvideProperty("ErrorCaption", typeof(FormValidator))]
	[ProvideProperty("ErrorMessage", typeof(FormValidator))]
	[ProvideProperty("ShowSummary", typeof(FormValidator))]
	public class ValidationSummary : Component, IExtenderProvider
	{
		/// <summary>
		/// Settings of one extended FormValidator.
		/// </summary>
		private class SummarySettings
		{
			public ValidationSummaryDisplayMode DisplayMode = ValidationSummaryDisplayMode.List;
			public string ErrorCaption = "";
			public string ErrorMessage = "";
			public bool ShowSummary = false;
		}

		/// <summary>
		/// Keys are FormValidator instances. Entries are never removed, so each subscription lasts
		/// as long as this component.
		/// </summary>
		private Hashtable _settings = new Hashtable();

		public bool CanExtend(object extendee)
		{
			// Only FormValidator components get the four provided properties.
			return extendee is FormValidator;
		}

		#region Provided properties
		[Category("Appearance")]
		[Description("Sets or returns how the messages are laid out.")]
		[DefaultValue(ValidationSummaryDisplayMode.List)]
		public ValidationSummaryDisplayMode GetDisplayMode(FormValidator formValidator)
		{
			// Even a read creates the entry and subscribes, so a designer that only reads the
			// property still hooks the event.
			return GetSettings(formValidator).DisplayMode;
		}

		public void SetDisplayMode(FormValidator formValidator, ValidationSummaryDisplayMode value)
		{
			GetSettings(formValidator).DisplayMode = value;
		}

		[Category("Appearance")]
		[Description("Sets or returns the caption of the summary.")]
		[DefaultValue("")]
		public string GetErrorCaption(FormValidator formValidator)
		{
			return GetSettings(formValidator).ErrorCaption;
		}

		public void SetErrorCaption(FormValidator formValidator, string value)
		{
			GetSettings(formValidator).ErrorCaption = value;
		}

		[Category("Appearance")]
		[Description("Sets or returns the text shown above the messages.")]
		[DefaultValue("")]
		public string GetErrorMessage(FormValidator formValidator)
		{
			return GetSettings(formValidator).ErrorMessage;
		}

		public void SetErrorMessage(FormValidator formValidator, string value)
		{
			GetSettings(formValidator).ErrorMessage = value;
		}

		[Category("Behavior")]
		[Description("Sets or returns whether the summary is shown when validation fails.")]
		[DefaultValue(false)]
		public bool GetShowSummary(FormValidator formValidator)
		{
			return GetSettings(formValidator).ShowSummary;
		}

		public void SetShowSummary(FormValidator formValidator, bool value)
		{
			GetSettings(formValidator).ShowSummary = value;
		}
		#endregion

		/// <summary>
		/// The first setting made for a FormValidator also subscribes to its Summarize event.
		/// </summary>
		private SummarySettings GetSettings(FormValidator formValidator)
		{
			SummarySettings settings = (SummarySettings)_settings[formValidator];
			if (settings == null)
			{
				settings = new SummarySettings();
				_settings[formValidator] = settings;
				// This runs once per FormValidator, because later calls find the entry; this
				// prevents a second subscription and a second message box.
				formValidator.Summarize += new SummarizeEventHandler(formValidator_Summarize);
			}
			return settings;
		}

		private void formValidator_Summarize(object sender, SummarizeEventArgs e)
		{
			FormValidator formValidator = (FormValidator)sender;
			// Only subscribed validators reach here, so GetSettings finds the existing entry and
			// does not subscribe again.
			SummarySettings settings = GetSettings(formValidator);
			// Nothing is shown when the summary is off or no validator failed.
			if (!settings.ShowSummary || e.Validators.Count == 0)
				return;

			// Only the summary tells of the errors in this mode, so the icons beside the fields
			// are taken away.
			if (settings.DisplayMode == ValidationSummaryDisplayMode.NotAccompaniedByFieldLevelErrorMessage)
				foreach (BaseValidator validator in e.Validators)
					validator.HideError();

			ShowSummary(formValidator.HostingForm, GetSummaryText(settings, e.Validators), settings.ErrorCaption);
		}

		private static string GetSummaryText(SummarySettings settings, ValidatorCollection validators)
		{
			StringBuilder text = new StringBuilder();
			// Paragraph modes join the parts with a space and the others with a new line. With
			// ErrorMessage "Fix:" and failures "A" and "B", List gives "Fix:", "A" and "B" on
			// separate lines, BulletList gives "- A" and "- B" under "Fix:", and SingleParagraph
			// gives "Fix: A B".
			bool paragraph = settings.DisplayMode == ValidationSummaryDisplayMode.SingleParagraph
				|| settings.DisplayMode == ValidationSummaryDisplayMode.Message
				|| settings.DisplayMode == ValidationSummaryDisplayMode.WordWrap;
			string separator = paragraph ? " " : Environment.NewLine;

			// Simple mode never shows the header text, and an empty header is skipped in the other
			// modes.
			if (settings.DisplayMode != ValidationSummaryDisplayMode.Simple
				&& settings.ErrorMessage != null && settings.ErrorMessage != "")
				text.Append(settings.ErrorMessage);
			foreach (BaseValidator validator in validators)
			{
				// The separator goes only between parts, so with no header the first message has
				// no leading space or line break.
				if (text.Length > 0)
					text.Append(separator);
				if (settings.DisplayMode == ValidationSummaryDisplayMode.BulletList)
					text.Append("- ");
				text.Append(validator.ErrorMessage);
			}
			return text.ToString();
		}

		/// <summary>
		/// Shows the summary over the hosting form and returns when it is closed.
		/// </summary>
		protected virtual void ShowSummary(IWin32Window owner, string text, string caption)
		{
			// Being protected virtual, this can be overridden to show the summary some other way,
			// such as when no message box is wanted.
			MessageBox.Show(owner, text, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
		}
	}
}
