/*
 * Shows an exception in a modal WinForms dialog. Each public static ShowExceptionDialog builds the
 * form through a private constructor, which lays out the controls and then calls init to fill in
 * the message, the stack trace (plus one inner exception's message and trace) and the title. The
 * form opens collapsed at NO_DETAILS_HEIGHT, and the details button toggles between that and
 * DETAILS_HEIGHT, keeping showDetails and the button caption in step. Optional flags can hide the
 * details controls entirely or take the hidden focus box out of the tab order.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Configuration;

namespace IxlaZo.Exceptions
{
	public class ExceptionDialogBox : Form
	{
		private const int NO_DETAILS_HEIGHT = 200;
		private const int DETAILS_HEIGHT = 360;

		private const string HIDE_DETAILS_CAPTION = "<< Hide Details";
		private const string SHOW_DETAILS_CAPTION = "Show Details >>";

		/// <summary>
		/// Records whether the form is expanded. init resets it to false, and btnShowDetails_Click
		/// flips it together with the height and caption.
		/// </summary>
		private bool showDetails;

		private bool hideDetails = false;
		private bool noDefaultEnter = false;

		internal System.Windows.Forms.TextBox tbExceptionMessage;
		internal System.Windows.Forms.TextBox tbExceptionDetails;

		// Constructors
		private ExceptionDialogBox(Exception e, string title)
		{
			InitializeComponent();
			this.init(e, title);

		}

		/// <summary>
		/// Both flags are stored before init runs, because init reads them to decide visibility and
		/// tab order.
		/// </summary>
		private ExceptionDialogBox(Exception e, string title, bool hideDetails, bool noDefaultEnter)
		{
			InitializeComponent();
			this.hideDetails = hideDetails;
			this.noDefaultEnter = noDefaultEnter;
			this.init(e, title);

		}
		#region Controls
		
		internal System.Windows.Forms.Button btnOk;
		internal System.Windows.Forms.Button btnShowDetails;
		/// <summary>
		/// A 1-pixel box at tab index 0. init removes it from the tab order unless noDefaultEnter
		/// is true.
		/// </summary>
		private System.Windows.Forms.TextBox tbFirstFocus;
		#endregion

		#region Dispose
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		private System.ComponentModel.Container components = null;
		protected override void Dispose(bool disposing)
		{
			if(disposing)
			{
				if(components != null) {
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}
		#endregion

		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(ExceptionDialogBox));
			this.tbExceptionMessage = new System.Windows.Forms.TextBox();
			this.tbExceptionDetails = new System.Windows.Forms.TextBox();
			this.btnOk = new System.Windows.Forms.Button();
			this.btnShowDetails = new System.Windows.Forms.Button();
			this.tbFirstFocus = new System.Windows.Forms.TextBox();
			this.SuspendLayout();
			// 
			// tbExceptionMessage
			// 
			this.tbExceptionMessage.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Left) 
				| AnchorStyles.Right)));
			this.tbExceptionMessage.Location = new System.Drawing.Point(8, 8);
			this.tbExceptionMessage.Multiline = true;
			this.tbExceptionMessage.Name = "tbExceptionMessage";
			this.tbExceptionMessage.ReadOnly = true;
			this.tbExceptionMessage.ScrollBars = ScrollBars.Vertical;
			this.tbExceptionMessage.Size = new System.Drawing.Size(568, 120);
			this.tbExceptionMessage.TabIndex = 3;
			this.tbExceptionMessage.Text = "Exception Message";
			this.tbExceptionMessage.TextAlign = HorizontalAlignment.Center;
			// 
			// tbExceptionDetails
			// 
			this.tbExceptionDetails.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
				| AnchorStyles.Left) 
				| AnchorStyles.Right)));
			this.tbExceptionDetails.Location = new System.Drawing.Point(8, 168);
			this.tbExceptionDetails.Multiline = true;
			this.tbExceptionDetails.Name = "tbExceptionDetails";
			this.tbExceptionDetails.ReadOnly = true;
			this.tbExceptionDetails.ScrollBars = ScrollBars.Vertical;
			this.tbExceptionDetails.Size = new System.Drawing.Size(568, 152);
			this.tbExceptionDetails.TabIndex = 4;
			this.tbExceptionDetails.Text = "";
			// 
			// btnOk
			// 
			this.btnOk.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
			this.btnOk.Location = new System.Drawing.Point(496, 136);
			this.btnOk.Name = "btnOk";
			this.btnOk.TabIndex = 2;
			this.btnOk.Text = "OK";
			this.btnOk.Click += new System.EventHandler(this.btnOk_Click);
			// 
			// btnShowDetails
			// 
			this.btnShowDetails.Location = new System.Drawing.Point(8, 136);
			this.btnShowDetails.Name = "btnShowDetails";
			this.btnShowDetails.Size = new System.Drawing.Size(96, 23);
			this.btnShowDetails.TabIndex = 1;
			this.btnShowDetails.Text = SHOW_DETAILS_CAPTION;
			this.btnShowDetails.Click += new System.EventHandler(this.btnShowDetails_Click);
			// 
			// tbFirstFocus
			// 
			this.tbFirstFocus.BackColor = System.Drawing.SystemColors.Control;
			this.tbFirstFocus.Location = new System.Drawing.Point(456, 136);
			this.tbFirstFocus.Name = "tbFirstFocus";
			this.tbFirstFocus.Size = new System.Drawing.Size(1, 20);
			this.tbFirstFocus.TabIndex = 0;
			this.tbFirstFocus.Text = "textBox1";
			// 
			// ExceptionDialogBox
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(584, 334);
			this.Controls.Add(this.tbFirstFocus);
			this.Controls.Add(this.tbExceptionMessage);
			this.Controls.Add(this.tbExceptionDetails);
			this.Controls.Add(this.btnOk);
			this.Controls.Add(this.btnShowDetails);
			this.Icon = ((Icon)(resources.GetObject("$this.Icon")));
			this.MinimumSize = new System.Drawing.Size(592, NO_DETAILS_HEIGHT);
			this.Name = "ExceptionDialogBox";
			this.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "Exception";
			this.ResumeLayout(false);
		}

		public static void ShowExceptionDialog(Exception e, string title)
		{
			ExceptionDialogBox dlg = new ExceptionDialogBox(e, title);
			dlg.ShowDialog();
		}

		public static void ShowExceptionDialog(Exception e, string title, bool hideDetails, bool noDefaultEnter)
		{
			ExceptionDialogBox dlg = new ExceptionDialogBox(e, title, hideDetails, noDefaultEnter);
			dlg.ShowDialog();
		}

		private void init(Exception e, string title)
		{
			string exceptionDetails = string.Empty;

			this.tbExceptionMessage.Text = e.Message;

			exceptionDetails = e.StackTrace;

			// Only the first level of inner exception is appended. Any deeper InnerException chain
			// is not walked.
			if (e.InnerException != null)
			{
				exceptionDetails += "\r\n";
				exceptionDetails += "--- Inner Exception ---\r\n";
				exceptionDetails = exceptionDetails + e.InnerException.Message + "\r\n";
				exceptionDetails += e.InnerException.StackTrace;
			}

			this.tbExceptionDetails.Text = exceptionDetails;

			this.Text = title;

			// The designer's ClientSize height is 334, so this collapses the form to 200 on every
			// open. That matches the minimum height.
			this.Height = NO_DETAILS_HEIGHT;
			this.btnShowDetails.Text = SHOW_DETAILS_CAPTION;
			this.showDetails = false;

			btnShowDetails.Visible = !hideDetails;
			tbExceptionDetails.Visible = !hideDetails;

			if(!noDefaultEnter) {
				tbFirstFocus.TabStop = false;
			}

			string exceptionDialogIconResource = ConfigurationSettings.AppSettings["DefaultWinFormIconResource"];
			string exceptionDialogIconType = ConfigurationSettings.AppSettings["DefaultWinFormIconType"];

			// Both settings must exist. If the type can't be resolved or the icon can't load, the
			// exception is swallowed and the resource icon set in InitializeComponent stays.
			if( exceptionDialogIconResource != null && exceptionDialogIconType != null ) {
				try {
					Icon = new Icon(Type.GetType(exceptionDialogIconType), exceptionDialogIconResource );
				}
				catch {

				}
			}
		}

		private void btnShowDetails_Click(object sender, System.EventArgs e)
		{
			if (this.showDetails)
			{
				this.Height = NO_DETAILS_HEIGHT;
				this.btnShowDetails.Text = SHOW_DETAILS_CAPTION;
				this.showDetails = false;
			}
			else
			{
				this.Height = DETAILS_HEIGHT;
				this.btnShowDetails.Text = HIDE_DETAILS_CAPTION;
				this.showDetails = true;
			}
		}

		private void btnOk_Click(object sender, System.EventArgs e)
		{
			this.Close();
		}

	}
}
