/*
 * Shift states in numeric order: open (0), closed (1), reconciled (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("09140854-63AF-41F2-A19D-081E4EDA30AF")]
	public enum enumSELTAVOShiftStatus
	{
		inteShiftOpen = 0,
		inteShiftClosed = 1,
		inteShiftReconciled = 2
	}
}
