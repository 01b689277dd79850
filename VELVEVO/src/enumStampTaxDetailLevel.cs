/*
 * Stamp tax detail levels 0 to 2, matching the first three values of enumSalesTaxDetailLevel.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("E83A6669-CDDF-4FE0-AD5F-CAD4DB5D60A3")]
	public enum enumStampTaxDetailLevel
	{
		inteSTDTCustomer = 0,
		inteSTDTInvoice = 1,
		inteSTDTAuthority = 2
	}
}
