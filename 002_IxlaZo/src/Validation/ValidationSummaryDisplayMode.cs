namespace IxlaZo.Validation
{
	/// <summary>
	/// Layout used when showing the validation summary messages. List and its kin
	/// (ListUsingErrorMessage, MessageBox, NotAccompaniedByFieldLevelErrorMessage) put the header
	/// and each message on a line of their own; BulletList marks each message; SingleParagraph,
	/// Message and WordWrap run them on in one paragraph that the box wraps; Simple leaves the
	/// header out. NotAccompaniedByFieldLevelErrorMessage also takes the icons off the fields.
	/// </summary>
	public enum ValidationSummaryDisplayMode
	{
		List,
		BulletList,
		SingleParagraph,
		Simple,
		ListUsingErrorMessage,
		Message,
		MessageBox,
		NotAccompaniedByFieldLevelErrorMessage,
		WordWrap
	}
}
