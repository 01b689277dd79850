/*
 * Stamp tax report versions 0 to 3: state, county, customer or date.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("E8AFCB96-C4F1-416F-AE83-BEC79A979058")]
	public enum enumStampTaxReportVersion
	{
		inteSTRVState = 0,
		inteSTRVCounty = 1,
		inteSTRVCustomer = 2,
		inteSTRVDate = 3,
	}
}
