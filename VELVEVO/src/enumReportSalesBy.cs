/*
 * Sales report grouping by item (0), customer (1) or customer and item (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("CD09FEC1-2DF4-47B6-A304-178136236045")]
	public enum enumReportSalesBy
	{
		inteReportSalesByItem = 0,
		inteReportSalesByCustomer = 1,
		inteReportSalesByCustomerItem = 2
	}
}
