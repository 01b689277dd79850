/*
 * Report identifiers numbered 1 to 9, with the VPL grouping options 5 to 8 in the same number
 * range as the reports.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("D1C1780D-64AB-4A88-8F21-D706F0739C2D")]
	public enum enumPURReports
	{
		intePURReportVendorItemPriceList = 1,
		intePURReportVendorOrderSheets = 2,
		intePURReportOpenPOPastDue = 3,
		intePURReportVendorPerformance = 4,
		inteVPLGroupByCategory = 5,
		inteVPLGroupByClass = 6,
		inteVPLGroupByManufacturer = 7,
		inteVPLGroupByBrand = 8,
		intePURReportOpenPOers = 9
	}
}
