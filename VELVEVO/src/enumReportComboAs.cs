/*
 * Combo reporting choices 0 to 2, where the first two match enumComboReportedAs and ItemDefined
 * adds a third.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("5E480424-B34A-48C6-B7BC-4A2641F6164C")]
	public enum enumReportComboAs
	{
		inteReportAsComboItem = 0,
		inteReportAsComponentItems = 1,
		inteReportAsItemDefined = 2
	}
}
