using System;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Form with apply, OK and cancel buttons that can save or cancel its changes.
	/// </summary>
	public interface IPersistentForm
	{
		Button GetApply();
		Button GetOk();
		Button GetCancel();
		/// <summary>
		/// Returns whether the changes were saved, so the caller can keep the form open when saving
		/// fails.
		/// </summary>
		Boolean SaveChanges();
		void CancelChanges();
	
	}
}
