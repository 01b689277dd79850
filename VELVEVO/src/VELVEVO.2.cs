/*
 * Declares COM dispatch interfaces whose members a COM component calls back on a listener. It also
 * declares managed delegate types that mirror those callbacks, and the dual _clsBuffer interface
 * for a string collection. For the dispatch interfaces, the runtime routes each call through
 * IDispatch::Invoke and picks the member by its DispId rather than by name or order, so the DispId
 * values must stay as declared. Parameters marked ref with In and Out are copied in and then
 * copied back, which lets a listener answer a query by writing into the argument. The delegates
 * are hidden from COM and carry the same signatures for managed handlers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO;

/// <summary>
/// This is a dispatch-only callback set: FDispatchable with InterfaceIsIDispatch means no vtable
/// binding. FNonExtensible marks the member list as fixed, so a member added here has no DispId
/// that the COM caller knows about.
/// </summary>
[ComImport]
[Guid("A5A96DA2-1160-4035-A483-790477E216FD")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface __clsSELTAVOSalesOrder
{
	/// <summary>
	/// The status arrives by reference, so whatever a handler leaves in pintStatus is marshaled
	/// back to the caller when the call returns.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(1)]
	void StatusChange([In][Out] ref short pintStatus);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void LineChange([In][Out] ref short intLineNumber);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(3)]
	void SummaryChange();

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(4)]
	void UpdateSummary();

	/// <summary>
	/// Both arguments go in and come back, and the string is marshaled as a BSTR, so a handler that
	/// replaces pstrMessage hands the new string back to the COM caller.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(5)]
	void UpdateProgressBar([In][Out] ref short pintPercentComplete, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
}

/// <summary>
/// This set mixes notifications with query callbacks: each Get member passes an argument by
/// reference that the listener can fill and the caller reads after the call returns.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[Guid("112F68A6-637A-4EE7-A67B-BE4D1C1B2D80")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
public interface __clsSELTAVOSalesOrderLines
{
	/// <summary>
	/// This is a two-way callback: the caller sees blnChangeable and the message object as they
	/// stand after the handler returns. The message is passed as an interface pointer, so a handler
	/// may swap in another object.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(1)]
	void Changeable([In][Out] ref bool blnChangeable, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void Changed();

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(3)]
	void LineChanged([In][Out] ref short intLineNum);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(4)]
	void UpdateSummary();

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(5)]
	void StatusChanged([In][Out] ref short pintStatus);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(6)]
	void SetMessage([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [In][Out] ref bool blnClearAll);

	/// <summary>
	/// The OID travels as a 32-bit int; for example, a handler that sets lngSalesOrderOID to 42
	/// makes 42 visible to the caller once Invoke returns.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(7)]
	void GetSalesOrderOID([In][Out] ref int lngSalesOrderOID);

	/// <summary>
	/// Object-valued queries like this one pass an interface pointer by reference: assigning a
	/// different instance returns that instance, and leaving it untouched returns the caller's
	/// original.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(8)]
	void GetCustomer([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCustomer objCustomer);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(9)]
	void GetTaxJurisdiction([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction objTaxJurisdiction);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(10)]
	void GetPricingGroup([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup objPricingGroup);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(11)]
	void GetPaymentTerm([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPaymentTerm objPaymentTerm);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(12)]
	void GetExcludeFromAllowances([In][Out] ref bool blnExcludeFromAllowances);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(13)]
	void GetAcceptsSubstitutions([In][Out] ref bool blnAcceptsSubstitutions);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(14)]
	void GetStatus([In][Out] ref short inteStatus);

	/// <summary>
	/// DateTime crosses IDispatch as an OLE Automation date value in both directions.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(15)]
	void GetRequestedDeliveryDate([In][Out] ref DateTime dateRequestedDelivery);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(16)]
	void GetOrderedDate([In][Out] ref DateTime dateOrdered);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(17)]
	void GetSalesRep([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesRep objSalesRep);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(18)]
	void GetDefaultCreditReason([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCreditReason objDefaultCreditReason);

	/// <summary>
	/// Like the status codes here, this is a 16-bit short, so only values from -32768 through 32767
	/// can be returned.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(19)]
	void GetOrderType([In][Out] ref short inteOrderType);
}

/// <summary>
/// Each delegate copies the signature of one callback member, including ref and In/Out, and
/// ComVisible(false) keeps it out of the exported type information.
/// </summary>
[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_ChangedEventHandler();

/// <summary>
/// The ref bool lets a handler attached through this delegate answer the query, just as the
/// interface member does.
/// </summary>
[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetAcceptsSubstitutionsEventHandler([In][Out] ref bool blnAcceptsSubstitutions);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetExcludeFromAllowancesEventHandler([In][Out] ref bool blnExcludeFromAllowances);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetOrderTypeEventHandler([In][Out] ref short inteOrderType);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetOrderedDateEventHandler([In][Out] ref DateTime dateOrdered);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetRequestedDeliveryDateEventHandler([In][Out] ref DateTime dateRequestedDelivery);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetSalesOrderOIDEventHandler([In][Out] ref int lngSalesOrderOID);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_GetStatusEventHandler([In][Out] ref short inteStatus);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_LineChangedEventHandler([In][Out] ref short intLineNum);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_StatusChangedEventHandler([In][Out] ref short pintStatus);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrderLines_UpdateSummaryEventHandler();

/// <summary>
/// Mirrors LineChange on the sales order callback set, with the same ref short parameter.
/// </summary>
[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrder_LineChangeEventHandler([In][Out] ref short intLineNumber);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrder_StatusChangeEventHandler([In][Out] ref short pintStatus);

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrder_SummaryChangeEventHandler();

[ComVisible(false)]
public delegate void __clsSELTAVOSalesOrder_UpdateSummaryEventHandler();

/// <summary>
/// A single notification with no arguments, so it carries no data back to the caller.
/// </summary>
[ComImport]
[Guid("6DC7123D-AD00-4D77-AFAB-35D6015AC98F")]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
public interface __clsSELTAVOSystemOptions
{
	[DispId(1)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void Changed();
}

[ComVisible(false)]
public delegate void __clsSELTAVOSystemOptions_ChangedEventHandler();

/// <summary>
/// UDAObjectValueMessage here uses DispId 2, as does the member of the same name on
/// __clsCDRUDAObjectValue. DispIds are scoped per interface, so these are parallel numbers, not a
/// shared slot.
/// </summary>
[ComImport]
[Guid("D2DC360F-6FF8-4241-BBA8-2EEA556FDEE8")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface __clsCDRUDA
{
	[DispId(1)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void UDAObjectValueChanged();

	/// <summary>
	/// The message object is passed by reference as an interface pointer, so a handler's
	/// replacement is what the caller sees afterwards.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void UDAObjectValueMessage([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);
}

[ComImport]
[Guid("9AF352FD-5BAB-4A36-B77E-5DEA4C3998AD")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface __clsCDRUDAObjectValue
{
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(1)]
	void UDAValueChanged();

	[DispId(2)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void UDAObjectValueMessage([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);
}

[ComVisible(false)]
public delegate void __clsCDRUDAObjectValue_UDAValueChangedEventHandler();

[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[Guid("587F4BD4-3198-407C-80F2-FE0D4CFB306F")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
public interface __clsCDRUDAObjectValues
{
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(1)]
	void Changed();
}

[ComVisible(false)]
public delegate void __clsCDRUDAObjectValues_ChangedEventHandler();

[ComVisible(false)]
public delegate void __clsCDRUDA_UDAObjectValueChangedEventHandler();

/// <summary>
/// getUDAMaxValue is a query: the float passed by reference comes back holding whatever the handler
/// set.
/// </summary>
[ComImport]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[Guid("D32E8CA4-D8D1-4C0B-9CE7-7F95D83EF7AD")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
public interface __clsCDRUDAValue
{
	[DispId(1)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void getUDAMaxValue([In][Out] ref float psng);
}

[ComVisible(false)]
public delegate void __clsCDRUDAValue_getUDAMaxValueEventHandler([In][Out] ref float psng);

/// <summary>
/// This has the same getUDAMaxValue signature as __clsCDRUDAValue but under DispId 2, because
/// Changed holds DispId 1 here. A listener must match the numbers for each interface separately.
/// </summary>
[ComImport]
[Guid("7DE2F408-F1A3-453C-8362-6BB780123A9E")]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
public interface __clsCDRUDAValues
{
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(1)]
	void Changed();
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void getUDAMaxValue([In][Out] ref float psng);
}

[ComVisible(false)]
public delegate void __clsCDRUDAValues_ChangedEventHandler();

[ComVisible(false)]
public delegate void __clsCDRUDAValues_getUDAMaxValueEventHandler([In][Out] ref float psng);

/// <summary>
/// This has the same Changeable, Changed and SetMessage trio as __clsSELTAVOSalesOrderLines, but
/// numbered 1, 2 and 3 instead of 1, 2 and 6, so the two cannot share one dispatch table.
/// </summary>
[ComImport]
[Guid("44A86644-3D80-41BE-BC38-00C3B122BA57")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface __clsSELTAVOUnit
{
	/// <summary>
	/// The handler reports through blnChangeable, and can also report through objMessage, after the
	/// call returns.
	/// </summary>
	[DispId(1)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void Changeable([In][Out] ref bool blnChangeable, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	[DispId(2)]
	void Changed();

	[DispId(3)]
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void SetMessage([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [In][Out] ref bool blnClearAll);
}

[ComVisible(false)]
public delegate void __clsSELTAVOUnit_ChangedEventHandler();

/// <summary>
/// _clsBuffer is dual: FDual is set and there is no InterfaceType attribute. Managed calls
/// therefore bind through the vtable in declaration order, and reordering members would call the
/// wrong slot. Without PreserveSig, a failing HRESULT is thrown as an exception.
/// </summary>
[ComImport]
[Guid("E26E2E37-A420-4305-B46C-5CDC7530FCD4")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
public interface _clsBuffer
{
	/// <summary>
	/// Both arguments are ref, so callers must pass variables, not literals. Length is a 16-bit
	/// short while EstimatedCount is a 32-bit int.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809345)]
	void Initialize([In][Out] ref short Length, [In][Out] ref int EstimatedCount);

	/// <summary>
	/// Data is marshaled as a BSTR and passed by reference, so the argument has to be a string
	/// variable.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall)]
	[DispId(1610809346)]
	void Add([In][Out][MarshalAs(UnmanagedType.BStr)] ref string Data);

	/// <summary>
	/// Returns the state as one BSTR string; it pairs with SetState, which takes a string the same
	/// way.
	/// </summary>
	[DispId(1610809347)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.BStr)]
	string GetState();

	[DispId(1610809348)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	void SetState([In][Out][MarshalAs(UnmanagedType.BStr)] ref string Buffer);

	/// <summary>
	/// get_Item and set_Item share DispId 1745027072 and SpecialName, which makes them the getter
	/// and setter of one indexed Item property. Index is passed by reference, so even a read needs
	/// an int variable.
	/// </summary>
	[DispId(1745027072)]
	[SpecialName]
	[return: MarshalAs(UnmanagedType.BStr)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	string get_Item([In][Out] ref int Index);

	/// <summary>
	/// Count and Length are plain methods here, not properties, so they are called with parentheses
	/// and each returns a 32-bit int.
	/// </summary>
	[DispId(1610809349)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int Count();

	[DispId(1610809350)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	int Length();

	/// <summary>
	/// This is the setter half of Item, and p1 is the new value, marshaled as a BSTR.
	/// </summary>
	[DispId(1745027072)]
	[MethodImpl(MethodImplOptions.InternalCall)]
	[SpecialName]
	void set_Item([In][Out] ref int Index, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string p1);
}
