/*
 * Field identifiers for remote orders, numbered 1 to 8, with no member at 0, the default value of
 * an unset field of this type.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("622FD64B-B928-4A3F-BB81-5ECCE5E58AAB")]
	public enum enumRemoteOrderFields
	{
		inteRemoteFieldCustomer = 1,
		inteRemoteFieldSalesRep = 2,
		inteRemoteFieldDeliveryDate = 3,
		inteRemoteFieldTotalLines = 4,
		inteRemoteFieldTotalQty = 5,
		inteRemoteFieldItemNumber = 6,
		inteRemoteFieldUnit = 7,
		inteRemoteFieldScanCode = 8
	}
}
