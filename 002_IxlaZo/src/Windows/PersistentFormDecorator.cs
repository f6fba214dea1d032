using System;
using System.ComponentModel;
using System.Collections;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Decorator for Razor forms which come with a default set of controls:
	///   Ok button, Apply button, Cancel button.
	/// 
	/// Usage is:
	///    PersistentFormDecorator dec = new PersistentFormDecorator(this)
	/// 
	/// You pass in an implementation object of "IPersistentForm".  Your PersistentForm
	/// just needs to call new PersistentFormDecorator(this) in its constructor - and that's it -
	/// the decorator adds handlers to the Ok, Apply, and Cancel buttons, so you don't have to.
	/// 
	/// </summary>
	public class PersistentFormDecorator
	{
		public PersistentFormDecorator(IPersistentForm persistentForm) : this(persistentForm, null)
		{
		}
		
		private ArrayList controlsToIgnore = new ArrayList();
		
		/// <summary>
		/// Casts persistentForm to Form and to its buttons right away, so the form's controls and
		/// buttons must already exist when this runs.
		/// </summary>
		public PersistentFormDecorator(IPersistentForm persistentForm, ICollection controlsToIgnore)
		{
			this.persistentForm = persistentForm;
			
			if(controlsToIgnore != null)
			{
				// Copied, so later changes to the caller's collection do not change which controls
				// are skipped. Controls compare by reference here.
				this.controlsToIgnore = new ArrayList(controlsToIgnore);
			}
		
			init();
		}
		
		/// <summary>
		/// We have it as a member, rather than subclassing the form, so that we can
		/// share our services with lots of different forms.
		/// </summary>
		private IPersistentForm persistentForm;
		
		/// <summary>
		/// This flag indicates that some of the data changed, and
		/// that when the form is closed, that we should ask the user to
		/// save the changes if the user tries to close the form.
		/// </summary>
		private bool dataChanged = false;

		/// <summary>
		/// Adds the necessary listeners, etc.
		/// </summary>
		private void init()
		{
			// we want to know if the form is being closed:
			((Form)persistentForm).Closing += new System.ComponentModel.CancelEventHandler(DataWatchingFormClosing);
			
			// make sure the "Apply" button is attached to a listener
			
			AddControlTextChangedHandlers((Form)persistentForm);
		}
		
		
		/// <summary>
		/// The scan recurses through nested containers. This flag makes sure OK, Apply and Cancel
		/// get exactly one Click handler each.
		/// </summary>
		private bool buttonHandlersAdded = false;
		
		private void GenericTextChanged(object sender, System.EventArgs e)
		{
			persistentForm.GetApply().Enabled = true;
			dataChanged = true; // so we know we have to ask the user if he wants to save
		}

		private void GenericCheckedChanged(object sender, System.EventArgs e)
		{
			persistentForm.GetApply().Enabled = true;
			dataChanged = true; // so we know we have to ask the user if he wants to save
		}
		
		
		
		private void OkClicked(object sender, System.EventArgs e)
		{
			if(persistentForm.SaveChanges())
			{
				// Cleared before Close so the Closing handler does not ask again about data that
				// was just saved.
				dataChanged = false;
				((Form)persistentForm).Close();
			}
		}
		
		/// <summary>
		/// If Data Changed, asks user if they want to save the changes.
		/// Assumes the user wants to cancel the operation, the user
		/// can override that however with the "No" button on the dialog box.
		/// </summary>
		/// <returns>false if the user doesn't want to cancel the operation for some reason</returns>
		public bool PromptToSaveIfNeeded()
		{
			// With no changes there is nothing to ask about, so the result is true and closing
			// goes ahead.
			bool committed = true;
			
			if(dataChanged)
			{
				DialogResult answer = MessageBox.Show((Form)persistentForm, "Would you like to save your changes?", "Save Changes?", MessageBoxButtons.YesNo);
				
				if(answer == DialogResult.Yes)
				{
					// A failed save returns false, which keeps the form open when this runs from
					// Closing.
					committed = persistentForm.SaveChanges();
					
					if(committed)
					{
						dataChanged = false;
						persistentForm.GetApply().Enabled = false;
					}
				}
				else if(answer == DialogResult.No)
				{
					// Answering No discards the edits and still returns true, so the form closes.
					persistentForm.CancelChanges();

					dataChanged = false;
					persistentForm.GetApply().Enabled = false;
				}
					
			}
			
			
			return committed;
		}
		
		/// <summary>
		/// Close raises Closing, so unsaved changes still get the save prompt.
		/// </summary>
		private void CancelClicked(object sender, System.EventArgs e)
		{
			((Form)persistentForm).Close();
		}
		
		private void ApplyClicked(object sender, System.EventArgs e)
		{
			// The finally block restores this cursor even if SaveChanges throws.
			Cursor originalCursor = ((Form)persistentForm).Cursor;
			((Form)persistentForm).Cursor = Cursors.WaitCursor;
			
			try
			{
			
				if(persistentForm.SaveChanges())
				{
					persistentForm.GetApply().Enabled = false;
					dataChanged = false;
				}
			}
			finally
			{
				((Form)persistentForm).Cursor = originalCursor;
			}
		}
		
		private void AddButtonHandlers()
		{
			persistentForm.GetOk().  Click += new EventHandler(OkClicked);
			persistentForm.GetCancel().Click += new EventHandler(CancelClicked);
			persistentForm.GetApply().Click += new EventHandler(ApplyClicked);
		}
		/// <summary>
		/// Only editable text columns in table styles present at this moment are watched. Styles or
		/// columns added later raise nothing here.
		/// </summary>
		private void AddDataGridWatcher(DataGrid grid)
		{
			foreach(DataGridTableStyle s in grid.TableStyles)
			{
				foreach(DataGridColumnStyle c in s.GridColumnStyles)
				{
					if( (c is DataGridTextBoxColumn) && (!c.ReadOnly))
					{
						DataGridTextBoxColumn tc = (DataGridTextBoxColumn)c;
						TextBox t = tc.TextBox;
						t.TextChanged += new EventHandler(GenericTextChanged);
					}
				}
			}
		} 
		
		/// <summary>
		/// Look for things like JText fields,  combo boxes, checkboxes, etc.
		/// so that we can add listeners which will cause the "Apply" button to enable.
		/// (user has changed some data)
		/// Note: this is recursive.
		/// </summary>
		/// <param name="parent">The control whose child controls are watched.</param>
		protected void AddControlTextChangedHandlers(Control parent)
		{
			if(!buttonHandlersAdded)
			{
				AddButtonHandlers();
				buttonHandlersAdded = true;
			}
			
			        

			foreach(Control c in parent.Controls)
			{
				// Don't try to listen to these controls, because they're either irrelevant,
				// or better observed at the parent level (checkboxes in a groupbox, for example)
				if(!controlsToIgnore.Contains(c))
				{
				
					// Containers are searched first. A control that has children and is also one
					// of the watched types still gets its own handler below.
					if(c.HasChildren)
					{
						AddControlTextChangedHandlers(c);
					}
					
					if(c is TextBox)
					{
						c.TextChanged += new EventHandler(GenericTextChanged);
					}
					else if(c is CheckBox)
					{
						((CheckBox)c).CheckedChanged += new EventHandler(GenericCheckedChanged);
					}
					else if(c is RadioButton)
					{
						((RadioButton)c).CheckedChanged += new EventHandler(GenericCheckedChanged);
					}
					else if(c is CheckedListBox)
					{
						((CheckedListBox)c).ItemCheck += new ItemCheckEventHandler(GenericItemChecked);
					}
					else if(c is DataGrid)
					{
						AddDataGridWatcher((DataGrid)c);
					}
					else if(c is ComboBox)
					{
						// Both events are hooked so that typed text and picked list entries each
						// mark the data as changed.
						c.TextChanged += new EventHandler(GenericTextChanged);
						((ComboBox)c).SelectedValueChanged += new EventHandler(GenericSelectedValueChanged);
					}

				}
			}
		}
		
		/// <summary>
		/// Keeps the Apply button's enabled state in step with the dirty flag. Passing false stops
		/// the close prompt.
		/// </summary>
		public void SetDataChanged(bool changed)
		{
			dataChanged = changed;
			persistentForm.GetApply().Enabled = changed;
		}
		
		public bool IsDataDirty
		{
			get { return dataChanged; }
		}
		
		
		private void DataWatchingFormClosing(object sender, System.ComponentModel.CancelEventArgs e)
		{
			if(!PromptToSaveIfNeeded())
			{
				e.Cancel = true;
			}
		}
		
		private void GenericSelectedValueChanged(object sender, System.EventArgs e)
		{
			persistentForm.GetApply().Enabled = true;
			dataChanged = true; // so we know we have to ask the user if he wants to save
		}
		
		/// <summary>
		/// ItemCheck fires before the check state changes, but any click still counts as a change
		/// here.
		/// </summary>
		private void GenericItemChecked(object sender, System.Windows.Forms.ItemCheckEventArgs e)
		{
			persistentForm.GetApply().Enabled = true;
			dataChanged = true; // so we know we have to ask the user if he wants to save
		}
	}
}
