/*
 * Journal status codes with explicit values 0 to 4, from unprocessed through transferred or
 * rejected.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("B4234FE8-375D-4E0A-A429-A17DD57F2AED")]
	public enum enumGLJournalStatus
	{
		inteGLJournalUnProcessed = 0,
		inteGLJournalError = 1,
		inteGLJournalReadyForTransfer = 2,
		inteGLJournalTransferred = 3,
		inteGLJournalRejected = 4
	}
}
