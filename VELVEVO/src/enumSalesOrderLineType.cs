/*
 * Order line kinds 0 and 5 to 8, the same numbers as enumPOLineType.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("5E06CC36-5535-4528-BB84-0C6342854209")]
	public enum enumSalesOrderLineType
	{
		inteItemLine = 0,
		inteChargeLine = 5,
		inteRebateLine = 6,
		inteMessageLine = 7,
		inteCommentLine = 8
	}
}
