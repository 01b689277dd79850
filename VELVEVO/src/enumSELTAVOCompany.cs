namespace VELVEVO
{
	/// <summary>
	/// Object ids of the company records that the program loads; the distributor's own company is
	/// the first record.
	/// </summary>
	public enum enumSELTAVOCompany
	{
		WelvaZo = 1
	}
}
