/*
 * Two reporting choices: the combo item itself or its component items.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("2FA305B0-091A-4468-BE25-E2B357179448")]
	public enum enumComboReportedAs
	{
		inteReportedComboItem = 0,
		inteReportedComponentItems = 1
	}
}
