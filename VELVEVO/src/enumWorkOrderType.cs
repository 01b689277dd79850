/*
 * Work order types 0 and 1, followed by LastWorkOrderType at 2, which equals the number of members
 * before it.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("2927A473-CE30-43D6-9283-0608A2B372BA")]
	public enum enumWorkOrderType
	{
		inteManualStamping = 0,
		intePackingUnpacking = 1,
		inteLastWorkOrderType = 2
	}
}
