/*
 * Order origins numbered 0 to 3, the same values as enumPOSource.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("51CA65B1-6314-4B5F-A7E7-EA1F0B8935F8")]
	public enum enumSalesOrderSource
	{
		inteOrderEntry = 0,
		intePOS = 1,
		inteHandheld = 2,
		inteWeb = 3
	}
}
