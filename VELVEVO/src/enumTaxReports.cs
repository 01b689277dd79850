/*
 * Tax report identifiers 1 to 4 (sales, stamp, reconciliation and other), with 0 naming none.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("A512A1C7-6D9B-4067-8A0B-0F6EC5221FA1")]
	public enum enumTaxReports
	{
		inteTaxReportSalesTax = 1,
		inteTaxReportStampTax = 2,
		inteTaxReportReconciliation = 3,
		inteTaxReportOtherTax = 4
	}
}
