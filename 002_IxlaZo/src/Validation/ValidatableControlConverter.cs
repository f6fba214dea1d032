using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation	{
	/// ------------------------------------------------------------------
	/// <summary>
	///	Provides a converter to get controls from the page
	///	and from the container that can be validated. (TextBoxes, ListBoxes, ComboBoxes, UserControls)
	/// </summary>
	/// ------------------------------------------------------------------
	public class ValidatableControlConverter : ReferenceConverter {
	
				
		public ValidatableControlConverter( System.Type type ) : base( type )
		{}
		
		
		/// <summary>
		/// Limits the designer's reference list to text, list and combo boxes and user controls;
		/// any other control is rejected.
		/// </summary>
		protected override bool IsValueAllowed( ITypeDescriptorContext context, object value )
		{
			if (value is TextBox ||
				value is ListBox ||
				value is ComboBox ||
				value is System.Windows.Forms.UserControl)
				return true;
						
			return false;
		}
	
	
	}	// clas ValidatableControlConverter
} // IxlaZo.Validation
