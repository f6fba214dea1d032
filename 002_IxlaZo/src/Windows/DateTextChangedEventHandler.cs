/*
 * Delegate for a date text change; it receives only the sender.
 */
namespace IxlaZo.Windows
{
	public delegate void DateTextChangedEventHandler(object sender);
}
