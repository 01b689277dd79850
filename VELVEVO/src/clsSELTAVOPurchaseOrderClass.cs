/*
 * Declares a managed proxy for a COM purchase-order object, so no order logic runs in managed
 * code. Creating the class makes the runtime create the COM coclass registered under the Guid, and
 * each extern method forwards the call to that object. Because ClassInterfaceType.None is set,
 * callers reach these members through the implemented interfaces. The event source interface lets
 * managed code subscribe to events the COM object raises. Most methods return a bool and take [In,
 * Out] ref arguments, so the COM side can write new values back into the caller's variables.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace VELVEVO
{
    /// <summary>
    /// FCanCreate marks the coclass as creatable, which is what lets new on this class start a COM
    /// creation for the Guid. The ComSourceInterfaces string is a null-separated list of event
    /// interface names, closed by the double null.
    /// </summary>
    [ComImport, Guid("AB6DD9E2-AA5D-4939-B9E5-4D3BA381B19E"),
    System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
    ClassInterface(ClassInterfaceType.None),
    ComSourceInterfaces("VELVEVO.__clsSELTAVOPurchaseOrder\0\0")]
    public class clsSELTAVOPurchaseOrderClass : _clsSELTAVOPurchaseOrder, clsSELTAVOPurchaseOrder, __clsSELTAVOPurchaseOrder_Event
    {
        /// <summary>
        /// Every method here is extern with InternalCall, so the runtime sends the call to the COM
        /// object. The DispId is the identifier used when a member is called late-bound through
        /// IDispatch, so it has to match the COM type or such calls reach another member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030053)]
        public virtual extern bool SetNewOrderDefaults();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030054)]
        public virtual extern bool SetNewCreditDefaults();
        /// <summary>
        /// The string result is marshaled from a COM BSTR. peStatus is passed both ways, so any
        /// value the COM side writes into it replaces the caller's value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6003005b)]
        public virtual extern string GetStatus([In, Out] ref enumPOStatus peStatus);
        /// <summary>
        /// As with GetStatus, the enum goes in and out by ref and a BSTR string comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6003005c)]
        public virtual extern string GetOrderSource([In, Out] ref enumPOSource peSource);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6003005d)]
        public virtual extern string GetOrderType([In, Out] ref enumPOType peOrderType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003007e)]
        public virtual extern bool PlaceOnOrder();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030080)]
        public virtual extern bool CancelOrder();
        /// <summary>
        /// ppintLine is a 16-bit short, so line numbers passed here, and through the other short
        /// line parameters, cannot exceed 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030082)]
        public virtual extern bool CancelOrderLine([In, Out] ref short ppintLine);
        /// <summary>
        /// pobjPurchaseOrder is passed by ref as a COM interface, so the COM side can both read the
        /// object given and put a different object into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030083)]
        public virtual extern bool CopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// pintCopyType is optional with a default of 0. Because this is a COM import, C# callers
        /// may leave out the argument even though it is ref, and 0 is then sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030084)]
        public virtual extern bool CopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintCopyType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030085)]
        public virtual extern bool InternalCopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintCopyAs);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030086)]
        public virtual extern bool CopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030087)]
        public virtual extern bool InternalCopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintCopyType);
        /// <summary>
        /// Unlike the other copy methods, this one takes the line number as a 32-bit int, so it is
        /// not bound by the short range.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030088)]
        public virtual extern bool InternalCopyShortOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref int plngLineNumber, [In, Out] ref short pintCopyType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030089)]
        public virtual extern bool InternalCopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// When the caller leaves out pblnSaveOrder, true is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003008a)]
        public virtual extern bool PostOrder([In, Out, Optional, DefaultParameterValue(true)] ref bool pblnSaveOrder);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003008c)]
        public virtual extern bool ReceiveOrder();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003008e)]
        public virtual extern bool UnreceiveOrder();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030090)]
        public virtual extern bool RePriceOrder();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030091)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030092)]
        public virtual extern bool GetObject([In, Out] ref int plngOrderNumber);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030093)]
        public virtual extern bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030094)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030095)]
        public virtual extern bool RestoreObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030096)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030097)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030098)]
        public virtual extern bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030099)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003009a)]
        public virtual extern bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003009b)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// ReferenceObject is the only member of this class that returns void, so it gives the
        /// caller no result to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003009c)]
        public virtual extern void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003009d)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// The new line comes back as a COM interface pointer, and the message string is passed
        /// both ways as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300a7)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddMessageLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
        /// <summary>
        /// pcurAmount travels as COM Currency, a 64-bit integer scaled by 10,000, so only four
        /// decimal places survive. For example, an amount of 12.5 crosses as 125000, and values
        /// beyond about 922 trillion either way cannot be represented.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300a8)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddChargeLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDesc, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount, [In, Out] ref int plngExpenseOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300a9)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddRebateLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDesc, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount, [In, Out] ref int plngExpenseOID);
        /// <summary>
        /// pcurCost cannot use DefaultParameterValue because a decimal is not a valid attribute
        /// constant. Instead, DecimalConstant(4, 0, 0, 0, 0) supplies the default: scale 4,
        /// positive sign and all value words zero, which gives 0.0000. plngQty and pintUnit default
        /// to 0 when left out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300aa)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddItemLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, Optional, DefaultParameterValue(0)] ref int plngQty, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintUnit, [In, Out, Optional, MarshalAs(UnmanagedType.Currency), DecimalConstant(4, 0, 0u, 0u, 0u)] ref decimal pcurCost);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300ab)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddFreeItemLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, Optional, DefaultParameterValue(0)] ref int plngQty, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintUnit, [In, Out, Optional, MarshalAs(UnmanagedType.Currency), DecimalConstant(4, 0, 0u, 0u, 0u)] ref decimal pcurCost);
        /// <summary>
        /// The collection is passed by ref as an interface, and the result is only a bool, so no
        /// line objects are handed back from this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x600300ac)]
        public virtual extern bool AddItemLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItems pobjItems);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x600300ad)]
        public virtual extern bool AddItemCostingLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCostings pobjItemCostings);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x600300ae)]
        public virtual extern clsSELTAVOPurchaseOrderLine AddItemCostingLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCosting pobjItemCosting);
        /// <summary>
        /// Both the line number and the new price go by ref. The price is Currency, so like the
        /// other amounts it keeps at most four decimal places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x600300af)]
        public virtual extern bool OverridePrice([In, Out] ref short pintLine, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);
    }
}
