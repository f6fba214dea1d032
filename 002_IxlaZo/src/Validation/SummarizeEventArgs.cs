namespace IxlaZo.Validation
{
	/// <summary>
	/// Handler for validation summary events.
	/// </summary>
	public delegate void SummarizeEventHandler(object sender, SummarizeEventArgs e);
}
