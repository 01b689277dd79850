/*
 * Grid views numbered 0 to 3, with NotValid at -1, outside the range of the real views.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("B113BFA1-2205-49DF-AEE9-A16C3DBBB25F")]
	public enum enumGridView
	{
		inteGridViewSOProcessing = 0,
		inteGridViewSOPicking = 1,
		inteGridViewPOProcessing = 2,
		inteGridViewPOReceiving = 3,
		inteGridViewNotValid = -1
	}
}
