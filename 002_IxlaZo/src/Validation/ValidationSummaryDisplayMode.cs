namespace IxlaZo.Validation
{
	/// <summary>
	/// Layout used when showing the validation summary messages.
	/// </summary>
	public enum ValidationSummaryDisplayMode
	{
		List,
		BulletList,
		SingleParagraph,
		Simple
	}
}
