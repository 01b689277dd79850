/*
 * Purchase report grouping by item (0), vendor (1) or vendor and item (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("BAE27BD0-B39D-40DD-92ED-13E5919FF790")]
	public enum enumReportPurchasesBy
	{
		inteReportPurchasesByItem = 0,
		inteReportPurchasesByVendor = 1,
		inteReportPurchasesByVendorItem = 2
	}
}
