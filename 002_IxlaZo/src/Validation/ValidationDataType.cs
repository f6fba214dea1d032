namespace IxlaZo.Validation
{
	/// <summary>
	/// Data type that values are parsed as before they are compared.
	/// </summary>
	public enum ValidationDataType
	{
		Currency,
		Date,
		Double,
		Integer,
		String
	}
}
