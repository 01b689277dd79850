/*
 * Work order line kinds: stamp (0), packing (1) and unpacking (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("CAF44E0A-45A4-40A0-88D7-4C97CD8812B5")]
	public enum enumWorkOrderLineType
	{
		inteStampLine = 0,
		intePackingLine = 1,
		inteUnpackingLine = 2
	}
}
