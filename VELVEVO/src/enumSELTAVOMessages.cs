namespace VELVEVO
{
	/// <summary>
	/// Indexes into an object's message collection; a failed load leaves its not-found message
	/// first.
	/// </summary>
	public enum enumSELTAVOMessages
	{
		NotFound = 0
	}
}
