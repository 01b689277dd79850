/*
 * Severity levels whose numbers rise as severity falls, from Fatal at 5 to Debug at 100.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("55515C3F-7AF8-4F96-A671-0381A6F9DBAF")]
	public enum enumNoticeSeverity
	{
		inteSNFatal = 5,
		inteSNCritical = 10,
		inteSNError = 15,
		inteSNWarning = 20,
		inteSNInformation = 30,
		inteSNDebug = 100
	}
}
