/*
 * Base form that tracks whether the user has edited any watched field and ties the OK, Apply and
 * Cancel buttons to saving. A derived form overrides GetOk, GetApply, GetCancel and SaveChanges,
 * then calls AddControlTextChangedHandlers on a container. That call wires the three buttons once,
 * and subscribes every nested TextBox, CheckBox and DataGrid text column so that an edit sets the
 * dirty flag and enables Apply. OK and Apply call SaveChanges and clear the flag only when it
 * returns true. Closing a dirty form prompts to save, and a failed save cancels the close.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Windows {
	/// <summary>
	/// Summary description for DataWatchingForm.
	/// </summary>
	public class DataWatchingForm : System.Windows.Forms.Form {

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		#region formmgmt: variables
		/// <summary>
		/// True after a watched control changed and before a successful save or a discard cleared
		/// it; read through IsDataDirty and set directly through SetDataChanged.
		/// </summary>
		private bool dataChanged;
		/// <summary>
		/// Makes AddButtonHandlers run once, even when AddControlTextChangedHandlers is called for
		/// several containers or recurses into child controls.
		/// </summary>
		private bool buttonHandlersAdded;
		#endregion

		public DataWatchingForm()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			init();
		}

		#region formmgmt: overriden methods
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing ) {
			if( disposing ) {
				if(components != null) {
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion

		#region designer code

		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent() {
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(292, 266);
			this.Name = "DataWatchingForm";
			this.Text = "Data Watching Form";
		}
		#endregion

		#region Initialize Methods
		private void init()	{
			// Add Callbacks
			this.Closing += new CancelEventHandler(DataWatchingFormClosing);
		}
		#endregion

		#region Getters & Setters Which Derived Class Should Override
		/// <summary>
		/// The base versions show a message and return null. A derived form must override all four:
		/// the handlers below use the returned buttons directly, and they treat a false SaveChanges
		/// as a failed save.
		/// </summary>
		public virtual Button GetApply()	{
			System.Windows.Forms.MessageBox.Show("GetApply Method should be overridden");
			return null;
		}

		public virtual Button GetOk()	{
			System.Windows.Forms.MessageBox.Show("GetOk Method should be overridden");
			return null;
		}

		public virtual Button GetCancel()	{
			System.Windows.Forms.MessageBox.Show("GetCancel Method should be overridden");
			return null;
		}

		public virtual Boolean SaveChanges() {
			System.Windows.Forms.MessageBox.Show("SaveChanges Method should be overridden");
			return false;
		}
		#endregion

		#region Events (private)
		/// <summary>
		/// Any edit marks the form dirty and enables Apply. Only a successful save, a No answer in
		/// the prompt, or SetDataChanged(false) clears the flag again.
		/// </summary>
		private void GenericTextChanged(object sender, System.EventArgs e)	{
			GetApply().Enabled = true;
			dataChanged = true;
		}

		private void GenericCheckedChanged(object sender, System.EventArgs e)	{
			GetApply().Enabled = true;
			dataChanged = true;
		}

		/// <summary>
		/// The form closes only when SaveChanges reports success; on false it stays open and dirty.
		/// Clearing the flag before Close keeps the Closing handler from prompting a second time.
		/// </summary>
		private void OkClicked(object sender, System.EventArgs e)	{
			if(SaveChanges())	{
				dataChanged = false;
				Close();
			}
		}

		/// <returns>true if the transaction was successfully handled</returns>
		public bool PromptToSaveIfNeeded() {
			bool success = true;
			// Example: the form is dirty, the user answers Yes and SaveChanges returns false. Then
			// success is false, the flag and Apply stay set, and the closing handler cancels the
			// close. A clean form returns true without asking.
			if(dataChanged)	{
				DialogResult result = MessageBox.Show(
					this, 
					"Would you like to save your changes?", 
					"Save Changes?", 
					MessageBoxButtons.YesNo);
				if(result == DialogResult.Yes)	{
					success = SaveChanges();
					if(success)	{
						dataChanged = false;
						GetApply().Enabled = false;
					}
				} else if(result == DialogResult.No)	{
					// No discards the edits as far as this form is concerned: the flag is cleared,
					// Apply is disabled and success stays true.
					dataChanged = false;
					GetApply().Enabled = false;
				}
			}
			return success;
		}

		/// <summary>
		/// Close still raises Closing, so a dirty form prompts before it closes.
		/// </summary>
		private void CancelClicked(object sender, System.EventArgs e)	{
			Close();
		}

		private void ApplyClicked(object sender, System.EventArgs e)	{
			// The old cursor is restored in finally, so a SaveChanges that throws does not leave
			// the wait cursor showing.
			Cursor currentCursor = this.Cursor;
			this.Cursor = Cursors.WaitCursor;
			try	{
				if(SaveChanges())	{
					GetApply().Enabled = false;
					dataChanged = false;
				}
			} finally {
				this.Cursor = currentCursor;
			}
		}
		#endregion

		private void AddButtonHandlers()	{
			GetOk().Click += new EventHandler(OkClicked);
			GetCancel().Click += new EventHandler(CancelClicked);
			GetApply().Click += new EventHandler(ApplyClicked);
		}

		/// <summary>
		/// Only DataGridTextBoxColumn styles in the grid's TableStyles are watched, through their
		/// editing TextBox. Other column types, and a grid with no table styles, never mark the
		/// form dirty.
		/// </summary>
		private void AddDataGridWatcher(DataGrid grid) {
			foreach(DataGridTableStyle style in grid.TableStyles) {
				foreach(DataGridColumnStyle columnStyle in style.GridColumnStyles) {
					if(columnStyle is DataGridTextBoxColumn) {
						DataGridTextBoxColumn column = (DataGridTextBoxColumn)columnStyle;
						TextBox textBoxInDataGrid = column.TextBox;
						textBoxInDataGrid.TextChanged += new EventHandler(GenericTextChanged);
					}
				}
			}
		}

		protected void AddControlTextChangedHandlers(Control parent) {
			//make sure we only add button handlers if we haven't yet
			if(!buttonHandlersAdded)	{
				AddButtonHandlers();
				buttonHandlersAdded = true;
			}

			// The recursion runs before the type checks, so controls at any depth are covered, and
			// a control that has children is still checked itself.
			foreach(Control control in parent.Controls) {
				if(control.HasChildren)	{
					AddControlTextChangedHandlers(control);
				}
				if(control is TextBox) {
					control.TextChanged += new EventHandler(GenericTextChanged);
				} else if(control is CheckBox) {
					((CheckBox)control).CheckedChanged += new EventHandler(GenericCheckedChanged);
				} else if(control is DataGrid)	{
					AddDataGridWatcher((DataGrid)control);
				}
			}
		}

		/// <summary>
		/// Lets a derived form mark its data dirty or clean from code, for example after loading,
		/// while keeping Apply's Enabled state in step with the flag.
		/// </summary>
		public void SetDataChanged(bool changed)	{
			dataChanged = changed;
			GetApply().Enabled = changed;
		}

		#region Getters & Setters (public)
		public bool IsDataDirty	{
			get { return dataChanged; }
		}
		#endregion

		#region Events (private)
		/// <summary>
		/// The prompt returns false only when the user chose to save and the save failed;
		/// cancelling the close keeps the form open with its edits.
		/// </summary>
		private void DataWatchingFormClosing(object sender, CancelEventArgs e)	{
			if(!PromptToSaveIfNeeded())	{
				e.Cancel = true;
			}
		}
		#endregion

	}
}
