/*
 * Purchase report layouts, net total (0), net separate (1) or individual (2), with the same
 * numbers as enumReportSalesAs.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("59296D9F-4087-442C-BD1D-E129E217C4DA")]
	public enum enumReportPurchasesAs
	{
		inteReportPurchasesByNetTotal = 0,
		inteReportPurchasesByNetSeparate = 1,
		inteReportPurchasesByIndividual = 2
	}
}
