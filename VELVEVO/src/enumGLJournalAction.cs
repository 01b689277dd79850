/*
 * Journal actions with no explicit values, so each is numbered by its position from 0, and
 * inserting or reordering members renumbers every later one.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("5EDD47AB-57AC-40B7-B117-1C58794095A2")]
	public enum enumGLJournalAction
	{
		inteGLJournalSalesOrders,
		inteGLJournalSalesCredits,
		inteGLJournalPOSPayments,
		inteGLJournalShiftClosure,
		inteGLJournalPurchaseOrders,
		inteGLJournalVendorCredits,
		inteGLJournalInvAudits,
		inteGLJournalInvAdjustments,
		inteGLJournalInvStamping,
		inteGLJournalInvMovement,
		inteGLJournalInvPackaging,
		inteGLJournalARPayments,
		inteGLJournalARCredits,
		inteGLJournalARDebits,
		inteGLJournalARDelPay,
		inteGLJournalARDelCrd,
		inteGLJournalARDelDeb,
		/// <summary>
		/// Its value, 17, equals the count of the members above it.
		/// </summary>
		inteGLJournalLastAction
	}
}
