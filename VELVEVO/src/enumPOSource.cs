/*
 * Order origins numbered 0 to 3, matching enumSalesOrderSource value for value.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("C5210FEB-8434-4D45-B16B-7CE35287A3BB")]
	public enum enumPOSource
	{
		intePOOrderEntry = 0,
		intePOPOS = 1,
		intePOHandheld = 2,
		intePOWeb = 3
	}
}
