using System;
using System.Collections;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Tracks one open form per form type name and data key. For example,
	/// allWindows["OrderForm"][42] holds the form showing record 42.
	/// </summary>
	public class WindowManagerBase
	{
		private MenuItem windowsMenuItem;

		/// <summary>
		/// Inner tables are created on the first AddForm for a type and are kept even after they
		/// empty.
		/// </summary>
		protected Hashtable allWindows = new Hashtable();

		public WindowManagerBase()
		{
		}

		/// <summary>
		/// formName must equal the form class's type Name, because AddForm keys entries by
		/// form.GetType().Name. Returns null when no match is open.
		/// </summary>
		protected Form FindForm(string formName, Object dataKey)
		{
			return FindForm(formName, dataKey, false);
		}
		
		/// <summary>
		/// Checks collection to see if this form has already been created.  If so,
		/// the form is brought into focus and you can do what you want.
		/// </summary>
		/// <param name="formName"></param>
		/// <param name="dataKey"></param>
		/// <param name="setFocusIfFound"></param>
		/// <returns></returns>
		protected Form FindForm(string formName, Object dataKey, bool setFocusIfFound)
		{
			// Find reference to form if it's already open
			if(allWindows.ContainsKey(formName))
			{
				Hashtable formWindows = (Hashtable) allWindows[formName];
				if(formWindows.ContainsKey(dataKey))
				{
					// The form exists
					Form form = (Form) formWindows[dataKey];
					// Restore it if necessary.
					if(form.WindowState == FormWindowState.Minimized)
					{
						form.WindowState = FormWindowState.Normal;
					}
					form.Focus();
					// Return the found form
					return form;
				}
			}
			return null;
		}
		
		protected void AddForm(Form form, Object dataKey)
		{
			Hashtable formWindows;
			if(allWindows.ContainsKey(form.GetType().Name))
			{
				formWindows = (Hashtable) allWindows[form.GetType().Name];
			}
			else
			{
				formWindows = new Hashtable();
				allWindows.Add(form.GetType().Name, formWindows);
			}
			// Hashtable.Add throws if this type already holds this data key, and it throws for a
			// null key. Call FindForm before creating a new form.
			formWindows.Add(dataKey, form);

			// Forms added while WindowsMenuItem is null get no menu entry, but closing them
			// still removes them from allWindows.
			AddFormWindowMenuItem(form, dataKey);
		}

		protected void RemoveForm(Form form, Object dataKey)
		{
			// Remove from collection of windows
			if(allWindows.ContainsKey(form.GetType().Name))
			{
				Hashtable formWindows = (Hashtable) allWindows[form.GetType().Name];
				// Removing a key that is not present does nothing.
				formWindows.Remove(dataKey);
			}
		}

		private void AddFormWindowMenuItem(Form form, Object dataKey)
		{
			// Add to Window menu
			if(windowsMenuItem != null)
			{
				// The caption is the form's Text at this moment.
				MenuItem childMenuItem = new MenuItem(form.Text);
				MenuItemHandler mih = new MenuItemHandler(form, this, childMenuItem, dataKey);
				childMenuItem.Click += new EventHandler(mih.menuItem_Click);
				// On close, the handler removes both the menu entry and the collection entry.
				form.Closed += new EventHandler(mih.form_Closed);
				windowsMenuItem.MenuItems.Add(childMenuItem);
			}
			else
			{
				// No menu entry, but the collection entry is still removed on close.
				MenuItemHandler mih = new MenuItemHandler(form, this, new MenuItem(form.Text), dataKey);
				form.Closed += new EventHandler(mih.form_Closed);
			}
		}
		
		public void CloseAll()
		{
			foreach(Hashtable formWindows in allWindows.Values)
			{
				if(formWindows.Values.Count > 0)
				{
					// Values are copied first because each Close raises Closed, whose handler
					// removes the form from this table. Enumerating the live table while it
					// changes would throw.
					Form[] formList = new Form[formWindows.Values.Count];
					formWindows.Values.CopyTo(formList, 0);

					foreach(Form form in formList)
					{
						form.Close();
					}
				}
			}
		}

		public MenuItem WindowsMenuItem
		{
			set { windowsMenuItem = value; }
			get { return windowsMenuItem; }
		}
		
		/// <summary>
		/// Holds one form, its menu item and its key, so Click and Closed act on the right entry.
		/// </summary>
		private class MenuItemHandler
		{
			private Form form;
			private WindowManagerBase windowManagerBase;
			private MenuItem childMenuItem;
			private Object dataKey;
			
			public MenuItemHandler(Form form, WindowManagerBase windowManagerBase, MenuItem childMenuItem, Object dataKey)
			{
				this.form = form;
				this.windowManagerBase = windowManagerBase;
				this.childMenuItem = childMenuItem;
				this.dataKey = dataKey;
			}

			public void menuItem_Click(object sender, EventArgs e)
			{
				if(form.WindowState == FormWindowState.Minimized)
				{
					form.WindowState = FormWindowState.Normal;
				}
				form.Focus();
			}

			public void form_Closed(object sender, EventArgs e)
			{
				// Remove from menu
				if(windowManagerBase.WindowsMenuItem != null)
				{
					windowManagerBase.WindowsMenuItem.MenuItems.Remove(childMenuItem);
				}
				windowManagerBase.RemoveForm((Form) sender, dataKey);
			}
			
		}
	}
}
