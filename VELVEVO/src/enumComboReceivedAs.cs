/*
 * Two receiving choices: the combo item itself or its component items.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("CC5646B4-3997-4A6F-B97B-7AC71D8A976A")]
	public enum enumComboReceivedAs
	{
		inteReceivedComboItem = 0,
		inteReceivedComponentItems = 1
	}
}
