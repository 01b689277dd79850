/*
 * Remote order states, ordered (1) or filled (2), with 0 unnamed.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("F232D83D-4566-4017-B07E-D9CE160CB2DF")]
	public enum enumRemoteOrderStatus
	{
		inteRemoteOrderOrdered = 1,
		inteRemoteOrderFilled = 2
	}
}
