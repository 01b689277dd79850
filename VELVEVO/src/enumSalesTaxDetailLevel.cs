/*
 * Sales tax detail levels 0 to 3: customer, invoice, authority and item.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("BA940704-E80C-45F5-80BE-73308298831D")]
	public enum enumSalesTaxDetailLevel
	{
		inteSTDLCustomer = 0,
		inteSTDLInvoice = 1,
		inteSTDLAuthority = 2,
		inteSTDLItem = 3
	}
}
