/*
 * Detail levels for other tax by weight: manufacturer, item or category.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("5C0B5896-4A0B-41A6-AEC1-D40A14AEF861")]
	public enum enumOtherTaxByWeightDetailLevel
	{
		inteOTBWDLManufacturer = 0,
		inteOTBWDLItem = 1,
		inteOTBWDLCategory = 2
	}
}
