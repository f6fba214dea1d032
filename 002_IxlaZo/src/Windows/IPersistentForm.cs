using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// The decorator casts implementers to Form, so any implementation used with
	/// PersistentFormDecorator must also derive from Form. The three Get methods must return
	/// non-null buttons that stay the same for the form's lifetime.
	/// </summary>
	public interface IPersistentForm
	{
		/// <summary>
		/// Called to indicate if the data is in an invalid state (e.g. if we should
		/// automatically disable the "Ok" and "Apply" buttons, as is done with the Razor ProjectPropertiesForm).
		/// A common testcase is a form with a required filed which is currently empty.
		/// </summary>
		bool IsValid();
		
		/// <summary>
		/// Called to persist any changes back to wherever the data is stored.
		/// Returns true if data was successfully stored, otherwise false.
		/// </summary>
		bool SaveChanges();
		
		/// <summary>
		/// If the user presses "Cancel", or "No" is selected on
		/// a "Do you want to save changes?" prompt.
		/// </summary>
		void CancelChanges();
		
		/// <summary>
		/// Returns the "Apply" button
		/// </summary>
		Button GetApply();

		/// <summary>
		/// Returns the OK button
		/// </summary>
		Button GetOk();
		
		/// <summary>
		/// returns the Cancel button.
		/// </summary>
		Button GetCancel();
		
	}
}
