namespace IxlaZo.Validation
{
	/// <summary>
	/// Data type that values are parsed as before they are compared. Date compares the day only;
	/// DateTime compares the time of day too.
	/// </summary>
	public enum ValidationDataType
	{
		Currency,
		Date,
		Double,
		Integer,
		String,
		DateTime
	}
}
