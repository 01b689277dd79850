/*
 * Tender types, with 0 meaning not tendered and 1 to 4 the payment kinds.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("768F1FD5-7B5A-4578-AB97-F67C4764E8FE")]
	public enum enumSalesOrderTenderType
	{
		inteNotTendered = 0,
		inteCash = 1,
		inteCheck = 2,
		inteCreditCard = 3,
		inteOnAccount = 4
	}
}
