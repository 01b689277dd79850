/*
 * PO line kinds, where values 1 to 4 are skipped between the item and charge lines.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("E242F3B5-E210-4119-AAE6-3EE5C08B91F1")]
	public enum enumPOLineType
	{
		intePOItemLine = 0,
		intePOChargeLine = 5,
		intePORebateLine = 6,
		intePOMessageLine = 7,
		intePOCommentLine = 8
	}
}
