/*
 * Separates an order (0) from a credit (1), like enumPOType.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("280CD465-5154-4C6E-A495-5BEBA42DCAD3")]
	public enum enumSalesOrderType
	{
		inteOrder = 0,
		inteCredit = 1
	}
}
