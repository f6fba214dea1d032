/*
 * A DateTimeCollection subtype that adds no members of its own.
 */
namespace IxlaZo.Common.Collections {
	public class DateCollection : Collections.DateTimeCollection {
		public DateCollection()
		{
		}
	}
}
