/*
 * Sales order states numbered 0 to 7, where CreditPicked (3) sits between Picked and Invoiced and
 * Canceled takes the highest number.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("AFE17A07-237B-4F4E-BE4E-C8CDA471B17B")]
	public enum enumSalesOrderStatus
	{
		inteSalesOrderDraft = 0,
		inteSalesOrderOrdered = 1,
		inteSalesOrderPicked = 2,
		inteSalesOrderCreditPicked = 3,
		inteSalesOrderInvoiced = 4,
		inteSalesOrderPosted = 5,
		inteSalesOrderPaid = 6,
		inteSalesOrderCanceled = 7
	}
}
