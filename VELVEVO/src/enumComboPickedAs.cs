/*
 * Two picking choices, the combo item or its component items, with the GUID given for COM.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("E30A4A2F-E9BA-4A01-8F6B-DA2B35F40796")]
	public enum enumComboPickedAs
	{
		intePickedComboItem = 0,
		intePickedComponentItems = 1
	}
}
