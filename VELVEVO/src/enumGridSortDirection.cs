/*
 * Sort state for a grid: 0 for none, 1 ascending, 2 descending.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("36D17D75-E2C8-46ED-A3FB-F322831B1DFE")]
	public enum enumGridSortDirection
	{
		inteGridSortDirectionNone = 0,
		inteGridSortDirectionAsc = 1,
		inteGridSortDirectionDsc = 2
	}
}
