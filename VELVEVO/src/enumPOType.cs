/*
 * Distinguishes a PO order (0) from a PO credit (1).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("5B22ED39-6CF4-48E9-AB3C-33457B8799F3")]
	public enum enumPOType
	{
		intePOOrder = 0,
		intePOCredit = 1
	}
}
