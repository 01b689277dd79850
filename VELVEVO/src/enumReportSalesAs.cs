/*
 * Sales report layouts numbered 0 to 2, mirroring enumReportPurchasesAs member for member.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("54E58CE7-4586-412F-8408-CC63D14E3D98")]
	public enum enumReportSalesAs
	{
		inteReportSalesByNetTotal = 0,
		inteReportSalesByNetSeparate = 1,
		inteReportSalesByIndividual = 2
	}
}
