/*
 * Declares a managed wrapper for a COM class whose work is all done in the native component. Every
 * member is extern and marked InternalCall, so the runtime forwards each call through COM to the
 * object created from the class GUID. The members exchange clsCDRARTransaction and
 * clsCDRARTransactions objects, an ADODB.Connection, and short, int, bool and decimal values. Most
 * arguments are passed by reference, so the native side can write back into the caller's
 * variables. No state is kept in managed code; any state shared between calls lives in the COM
 * object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	/// <summary>
	/// ComImport with this Guid makes constructing the class create the COM object registered under
	/// that CLSID instead of running managed construction. ClassInterfaceType.None means members
	/// are reached through the implemented interfaces rather than a generated class interface.
	/// ComSourceInterfaces names the event source interface, and the doubled null ends the list of
	/// names.
	/// </summary>
	[ComImport]
	[Guid("692B3147-EC2A-4A89-91FD-27F63C5370B7")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("VELVEVO.__clsSELTAVOCustomerAR\0\0")]
	public class clsSELTAVOCustomerARClass : _clsSELTAVOCustomerAR, clsSELTAVOCustomerAR, __clsSELTAVOCustomerAR_Event
	{
		/// <summary>
		/// inttype is passed by reference, so a value the native method writes back replaces the
		/// caller's variable when the call returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003A)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransactions objARTransactionsTemp([In][Out] ref short inttype);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003B)]
		public virtual extern bool isChanged();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003C)]
		public virtual extern bool isDeleted();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003D)]
		public virtual extern bool isReadOnly();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003E)]
		public virtual extern void ReferenceObject();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003003F)]
		public virtual extern void Changed();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030040)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransaction AddAdjustment();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030041)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransaction AddOrder();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030042)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransaction AddCredit();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030043)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransaction AddPayment();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030044)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransaction AddRefund();

		/// <summary>
		/// Both transaction references and the amount are passed by reference, as in the
		/// neighbouring methods that take the same arguments. The decimal is marshalled as a COM
		/// CURRENCY, a 64-bit integer scaled by 10,000, so only four decimal places survive. For
		/// example, 12.34567 reaches the native side as 123457 units, which reads back as 12.3457.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030045)]
		public virtual extern bool UnapplyTransaction([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030046)]
		public virtual extern bool PartialIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030047)]
		public virtual extern bool UnapplyCreditIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030048)]
		public virtual extern bool UnapplyDebitIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030049)]
		public virtual extern bool ApplyTransaction([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004A)]
		public virtual extern bool ApplyPartialIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		/// <summary>
		/// This method and DebitIsValid take one transaction and an amount instead of a pair. The
		/// amount is still a by-reference CURRENCY, so the caller's decimal may change after the
		/// call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004B)]
		public virtual extern bool CreditIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjCredit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004C)]
		public virtual extern bool DebitIsValid([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjDebit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);

		/// <summary>
		/// pcnn is marked Optional, so COM-aware callers may leave the connection out. How an
		/// omitted connection is handled is decided inside the native object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004D)]
		public virtual extern bool SaveObject([In][Out][Optional][MarshalAs(UnmanagedType.Interface)] ref global::ADODB.Connection pcnn);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004E)]
		public virtual extern bool SaveLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjLine);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004F)]
		public virtual extern void RemoveOneARTransaction([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjARTransaction);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030050)]
		public virtual extern void DeleteOneARTransaction([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjARTransaction);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030051)]
		public virtual extern bool GetAgedSummary();

		/// <summary>
		/// The returned BSTR is copied into a managed string by the marshaller.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030052)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		/// <summary>
		/// The result is a VARIANT (UnmanagedType.Struct) unwrapped to object. Its runtime type
		/// therefore depends on what the native side returns for the given pintID, and callers must
		/// check or cast it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030053)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AttributeValue([In][Out] ref short pintID);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030054)]
		public virtual extern short NumAttributes();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030055)]
		public virtual extern void AttributeProperties([In][Out] ref short pintID, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

		/// <summary>
		/// Late-bound callers invoke members by these dispatch IDs, so each DispId must match the
		/// component's type library exactly, not just follow the order of declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030062)]
		public virtual extern bool SaveToBackup([In][Out] ref bool pblnNewObject);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030063)]
		public virtual extern void CalculateSummary();

		/// <summary>
		/// The customer id is a 32-bit int, matching a COM Long, and is passed by reference like
		/// the optional connection.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030072)]
		public virtual extern bool LoadCustomerARByCustomerOID([In][Out] ref int plngCustomerOID, [In][Out][Optional][MarshalAs(UnmanagedType.Interface)] ref global::ADODB.Connection pcnn);

		/// <summary>
		/// The total comes back as a CURRENCY converted to decimal, so it never carries more than
		/// four decimal places.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030074)]
		[return: MarshalAs(UnmanagedType.Currency)]
		public virtual extern decimal CalculateTotalPaymentsOnInvoice([In][Out] ref int plngCustomerOID, [In][Out] ref int plngSOOID, [In][Out][Optional][MarshalAs(UnmanagedType.Interface)] ref global::ADODB.Connection pcnn);

		/// <summary>
		/// plngObjId is a 32-bit int passed by reference, so the native object may overwrite the
		/// caller's value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030075)]
		public virtual extern bool LoadObject([In][Out] ref int plngObjId);
	}
}
