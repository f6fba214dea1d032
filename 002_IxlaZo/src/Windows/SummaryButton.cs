/*
 * Composite control that pairs a read-only, borderless text box showing SummaryText with a small
 * button anchored at the right edge. Clicks on the inner button are re-raised through this
 * control's own Click event. Resizing switches the button between two heights, and focus is handed
 * to the text box.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data.Odbc;

namespace IxlaZo.Windows {
	/// <summary>
	/// Descrição resumida de SummaryButton.
	/// </summary>
	public class SummaryButton : System.Windows.Forms.UserControl {
		private const int BUTTON_HEIGHT_SMALLER = 15;
		private const int BUTTON_HEIGHT_LARGER = 23;

		/// <summary>
		/// Subscribers of SummaryButton attach to this event instead of the inherited Click, and it
		/// is raised only from clicks on the inner button.
		/// </summary>
		public event EventHandler Click;
		private IxlaZo.Grid.NoKeyUpTextBox lbl;
		private System.Windows.Forms.Button btn;
		private System.ComponentModel.Container components = null;

		public SummaryButton()
		{
			InitializeComponent();

			this.SizeChanged += new System.EventHandler(this.SummaryButton_SizeChanged);
			btn.Click += new System.EventHandler(this.btn_Click);
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if(disposing)
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(IxlaZo.Windows.SummaryButton));
			this.lbl = new IxlaZo.Grid.NoKeyUpTextBox();
			this.btn = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// lbl
			// 
			this.lbl.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Bottom)
				| AnchorStyles.Left)
				| AnchorStyles.Right));
			this.lbl.BackColor = System.Drawing.SystemColors.ControlLightLight;
			this.lbl.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.lbl.Location = new System.Drawing.Point(0, 0);
			this.lbl.Name = "lbl";
			this.lbl.ReadOnly = true;
			this.lbl.Size = new System.Drawing.Size(124, 13);
			this.lbl.TabIndex = 0;
			this.lbl.Text = "";
			// 
			// btn
			// 
			this.btn.Anchor = ((AnchorStyles)(AnchorStyles.Top | AnchorStyles.Right));
			this.btn.BackColor = System.Drawing.SystemColors.Control;
			this.btn.BackgroundImage = ((Image)(resources.GetObject("btn.BackgroundImage")));
			this.btn.Location = new System.Drawing.Point(128, 0);
			this.btn.Name = "btn";
			this.btn.Size = new System.Drawing.Size(24, BUTTON_HEIGHT_SMALLER);
			this.btn.TabIndex = 1;
			this.btn.TabStop = false;
			// 
			// SummaryButton
			// 
			this.Controls.Add(this.btn);
			this.Controls.Add(this.lbl);
			this.Name = "SummaryButton";
			this.Size = new System.Drawing.Size(152, 16);
			this.ResumeLayout(false);

		}
		#endregion

		public string SummaryText {
			get {
				return lbl.Text;
			}
			set {
				lbl.Text = value;
			}
		}

		private void SummaryButton_SizeChanged(object sender, System.EventArgs e) {
			// A control taller than 23 gives the button 23 pixels, and anything else gives it 15.
			// For example, a 30-pixel control gets 23, while the default 16-pixel one gets 15.
			if (this.Size.Height > BUTTON_HEIGHT_LARGER) {
				btn.Size = new System.Drawing.Size(btn.Width, BUTTON_HEIGHT_LARGER);
			} else {
				btn.Size = new System.Drawing.Size(btn.Width, BUTTON_HEIGHT_SMALLER);
			}
		}

		private void btn_Click(object sender, System.EventArgs e) {
			// Click is null when no handler is attached. The sender passed on is the inner button,
			// not this control.
			if (Click != null) {
				Click(sender, e);
			}
		}

		protected override void OnGotFocus(System.EventArgs e) {
			base.OnGotFocus (e);
			lbl.Focus();
		}

		protected override void OnVisibleChanged(System.EventArgs e) {
			base.OnVisibleChanged (e);
			lbl.Focus();
		}
	}
}
