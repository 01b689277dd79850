/*
 * Processing states 0 to 4, with the same numbers as enumGLJournalStatus for unprocessed (0),
 * error (1) and reject (4).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("67898CE9-1DED-435C-AA47-1148ED0DBA42")]
	public enum enumRemoteProcessingStatus
	{
		inteRemoteProcessingUnProcessed = 0,
		inteRemoteProcessingError = 1,
		inteRemoteProcessingNoError = 2,
		inteRemoteProcessingAccept = 3,
		inteRemoteProcessingReject = 4
	}
}
