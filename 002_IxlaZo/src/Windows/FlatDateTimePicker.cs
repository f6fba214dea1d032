using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// The date picker that DataGridDateTimePickerColumn lays over a grid cell while it is edited.
	/// </summary>
	public class FlatDateTimePicker : DateTimePicker
	{
	}
}
