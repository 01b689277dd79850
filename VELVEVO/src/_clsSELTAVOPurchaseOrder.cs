/*
 * Declares the COM interface through which managed code drives a purchase order object. It covers
 * new-order and credit defaults, status, source and type readers, and state changes such as place,
 * cancel, post, receive, unreceive and reprice. It also copies orders or lines from another order,
 * loads, saves, locks and checks the object, and adds message, charge, rebate, item and costing
 * lines. Each member is an InternalCall stub with no managed body, so every call is forwarded by
 * the runtime to the COM object. Every parameter is [In][Out] ref, so callers must pass variables,
 * and the callee may write new values back into them.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// The Guid is the identity the runtime uses when asking the COM object for this interface, so
    /// it must match what the object implements; changing it makes the cast or query fail at run
    /// time.
    /// </summary>
    [Guid("F1457474-1D4F-439E-AE48-48CF7DB12067")]
    [ComImport]
    [TypeLibType(4304)]
    public interface _clsSELTAVOPurchaseOrder
    {
        /// <summary>
        /// Members must keep this order and these signatures: for a ComImport interface the runtime
        /// calls each method by its slot in declaration order, so inserting, removing or reordering
        /// one would invoke a different COM method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809427)]
        bool SetNewOrderDefaults();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809428)]
        bool SetNewCreditDefaults();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809435)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetStatus([In][Out] ref enumPOStatus peStatus);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809436)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetOrderSource([In][Out] ref enumPOSource peSource);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809437)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetOrderType([In][Out] ref enumPOType peOrderType);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809470)]
        bool PlaceOnOrder();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809472)]
        bool CancelOrder();

        /// <summary>
        /// Line numbers here are short, so they top out at 32767, and an int line value must be
        /// narrowed by the caller before it can be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809474)]
        bool CancelOrderLine([In][Out] ref short ppintLine);

        /// <summary>
        /// Takes another purchase order by reference together with a short copy mode, so the callee
        /// can read from that order and may also swap the caller's reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809475)]
        bool CopyOrder([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintCopyAs);

        /// <summary>
        /// When pintCopyType is left out in a COM call, the declared default of 0 is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809476)]
        bool CopyOrderLines([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintCopyAs, [In][Out][Optional][DefaultParameterValue((short)0)] ref short pintCopyType);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809477)]
        bool InternalCopyOrder([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintCopyAs);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809478)]
        bool CopyOrderLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintLineNumber, [In][Out] ref short pintCopyAs);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809479)]
        bool InternalCopyOrderLines([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintCopyAs, [In][Out][Optional][DefaultParameterValue((short)0)] ref short pintCopyType);

        /// <summary>
        /// Unlike the neighbouring copy methods, which take a short line number, this one takes the
        /// line number as an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809480)]
        bool InternalCopyShortOrderLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref int plngLineNumber, [In][Out] ref short pintCopyType);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809481)]
        bool InternalCopyOrderLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrder pobjPurchaseOrder, [In][Out] ref short pintLineNumber, [In][Out] ref short pintCopyAs);

        /// <summary>
        /// When pblnSaveOrder is omitted, true is passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809482)]
        bool PostOrder([In][Out][Optional][DefaultParameterValue(true)] ref bool pblnSaveOrder);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809484)]
        bool ReceiveOrder();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809486)]
        bool UnreceiveOrder();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809488)]
        bool RePriceOrder();

        /// <summary>
        /// LoadObject and GetObject both take an int, one named as an object id and the other as an
        /// order number, so callers must not swap the two keys.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809489)]
        bool LoadObject([In][Out] ref int plngObjId);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809490)]
        bool GetObject([In][Out] ref int plngOrderNumber);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809491)]
        bool SaveObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809492)]
        bool RemoveObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809493)]
        bool RestoreObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809494)]
        bool Deleted([In][Out] ref bool pblnDelete);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809495)]
        bool LockObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809496)]
        bool UnlockObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809497)]
        bool isChanged();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809498)]
        bool isDeleted();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809499)]
        bool isReadOnly();

        /// <summary>
        /// ReferenceObject is the only member on this interface that returns nothing, so it gives
        /// the caller no success flag to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809500)]
        void ReferenceObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809501)]
        bool ObjectIsValid();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809511)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddMessageLine([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);

        /// <summary>
        /// Amounts cross as COM CURRENCY, a 64-bit integer scaled by 10,000, so only four decimal
        /// places survive, for example 12.34567 arrives as about 12.3457, and values outside that
        /// range cannot be converted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809512)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddChargeLine([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrDesc, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount, [In][Out] ref int plngExpenseOID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809513)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddRebateLine([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrDesc, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount, [In][Out] ref int plngExpenseOID);

        /// <summary>
        /// Quantity, unit and cost are optional; omitted, they go as 0, 0 and a zero decimal with
        /// scale 4, that is 0.0000.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809514)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddItemLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In][Out][Optional][DefaultParameterValue(0)] ref int plngQty, [In][Out][Optional][DefaultParameterValue((short)0)] ref short pintUnit, [In][Out][MarshalAs(UnmanagedType.Currency)][Optional][DecimalConstant((byte)4, (byte)0, (uint)0, (uint)0, (uint)0)] ref decimal pcurCost);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809515)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddFreeItemLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In][Out][Optional][DefaultParameterValue(0)] ref int plngQty, [In][Out][Optional][DefaultParameterValue((short)0)] ref short pintUnit, [In][Out][MarshalAs(UnmanagedType.Currency)][Optional][DecimalConstant((byte)4, (byte)0, (uint)0, (uint)0, (uint)0)] ref decimal pcurCost);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809516)]
        bool AddItemLines([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItems pobjItems);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809517)]
        bool AddItemCostingLines([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCostings pobjItemCostings);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809518)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine AddItemCostingLine([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCosting pobjItemCosting);

        /// <summary>
        /// Addresses the line by its short line number and sends the new price as CURRENCY, with
        /// the same four-decimal limit as the charge and rebate amounts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809519)]
        bool OverridePrice([In][Out] ref short pintLine, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);
    }
}
