/*
 * Work order states numbered 0 to 3, from draft through issued and posted to canceled.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("7E6A1762-3D18-42F6-950E-C9ADA8365591")]
	public enum enumWorkOrderStatus
	{
		inteWorkOrderDraft = 0,
		inteWorkOrderIssued = 1,
		inteWorkOrderPosted = 2,
		inteWorkOrderCanceled = 3
	}
}
