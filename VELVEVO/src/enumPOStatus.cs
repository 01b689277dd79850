/*
 * PO status codes numbered 0 to 6, with Canceled taking the highest number, 6.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("D4963190-B2BA-4CF5-BCA5-35103F7EEE0C")]
	public enum enumPOStatus
	{
		intePODraft = 0,
		intePOOrdered = 1,
		intePOReceived = 2,
		intePOOpen = 3,
		intePOPosted = 4,
		intePOTransferred = 5,
		intePOCanceled = 6
	}
}
