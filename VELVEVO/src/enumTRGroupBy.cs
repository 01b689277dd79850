/*
 * Grouping choices 0 to 4, where Size (4) is numbered after Total (3).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("BB5CED74-29F0-4E73-858F-9A8EE39D9D57")]
	public enum enumTRGroupBy
	{
		inteTRGroupByItem = 0,
		inteTRGroupByManufacturer = 1,
		inteTRGroupByBrand = 2,
		inteTRGroupByTotal = 3,
		inteTRGroupBySize = 4
	}
}
