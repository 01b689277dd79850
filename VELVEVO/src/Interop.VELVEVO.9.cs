#pragma warning disable 109


using System;
using System.Runtime.InteropServices;
using System.Collections;



namespace VELVEVO
{

    /// <summary>
    /// Flag value 4304 is 0x10D0: dispatchable, dual, non-extensible and hidden. Because the
    /// interface is dual, early-bound calls go through the vtable in declaration order. Reordering,
    /// adding or removing members here would make calls land on the wrong COM methods.
    /// </summary>
    [TypeLibType((short)(4304))]
    [Guid("4D947272-CEA5-41A3-9D56-53D46D24A88D")]
    [ComImport]
    public interface _clsVELVEVODatabase
    {
        /// <summary>
        /// A `ref` parameter marked `In, Out` is marshalled both ways. The callee can overwrite the
        /// caller's variable, so pass a variable, not a value you expect to stay unchanged.
        /// </summary>
        [DispId(1610809360)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The string is converted to a BSTR for the call and back to a managed string afterwards.
        /// The caller's variable ends up holding whatever text the callee left in it.
        /// </summary>
        [DispId(1610809361)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        [DispId(1610809362)]
        bool SaveObject();
        [DispId(1610809363)]
        bool RemoveObject();
        [DispId(1610809364)]
        bool RestoreObject();
        [DispId(1610809365)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(1610809366)]
        bool LockObject();
        [DispId(1610809367)]
        bool UnlockObject();
        [DispId(1610809368)]
        bool ObjectIsValid();
        /// <summary>
        /// The returned BSTR is copied into a new managed string.
        /// </summary>
        [DispId(1610809369)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(1610809370)]
        bool isChanged();
        [DispId(1610809371)]
        bool isDeleted();
        [DispId(1610809372)]
        bool isReadOnly();
        [DispId(1610809373)]
        bool isNewObject();
        [DispId(1610809374)]
        void ReferenceObject();
        /// <summary>
        /// The recordset is passed as an interface pointer by reference. After the call, the
        /// caller's variable may point to a different `Recordset` than the one passed in.
        /// </summary>
        [DispId(1610809375)]
        bool FillASLDatabase([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
    }

    /// <summary>
    /// The interface inherits `IEnumerable`, so instances work in `foreach`. Enumeration goes
    /// through the hidden `GetEnumerator` declared at the end of this interface.
    /// </summary>
    [ComImport]
    [TypeLibType((short)(4304))]
    [Guid("6E22CFA8-2139-40C7-A5E2-C255B224E7CA")]
    public interface _clsVELVEVODatabases : IEnumerable
    {
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// The flag is optional. A caller that omits it sends `false`, so reference keys are
        /// requested only when `true` is passed explicitly.
        /// </summary>
        [DispId(1610809347)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsVELVEVODatabase Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsVELVEVODatabase pobjSLDatabase);
        [DispId(1610809353)]
        int Count();
        [DispId(1610809354)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsVELVEVODatabase Item([In, Out] ref int plngIndex);
        /// <summary>
        /// `DispId` -4 is the standard COM new-enumerator slot, and function flag 64 hides the
        /// member from browsers. The custom marshaler wraps the returned `IEnumVARIANT` as an
        /// `IEnumerator`. `new` makes this method replace `IEnumerable.GetEnumerator` for callers
        /// holding this interface.
        /// </summary>
        [TypeLibFunc((short)(64))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomM" +
            "arshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    [ComImport]
    [Guid("8747A70C-7361-4D2E-B8EC-B7CFF162D88F")]
    [TypeLibType((short)(4304))]
    public interface _clsSELTAVOSalesOrder
    {
        /// <summary>
        /// Getter and setter share one `DispId` because they are the two accessors of a single COM
        /// property. The value is marshalled as OLE `CURRENCY`, a 64-bit fixed-point number with
        /// four decimal places. A `decimal` with more precision or a larger magnitude cannot be
        /// represented exactly.
        /// </summary>
        [DispId(1745027089)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal get_curChangeAmount();
        /// <summary>
        /// Setters in this form take the new value by `ref`, so it must be passed from a variable.
        /// </summary>
        [DispId(1745027089)]
        void set_curChangeAmount([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal p0);
        [DispId(1610809430)]
        bool LoadObject([In, Out] ref int plngObjId);
        [DispId(1610809431)]
        bool GetObject([In, Out] ref int plngOrderNumber);
        [DispId(1610809432)]
        bool SaveObject();
        [DispId(1610809433)]
        bool RemoveObject();
        [DispId(1610809434)]
        bool RestoreObject();
        [DispId(1610809435)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(1610809436)]
        bool LockObject();
        [DispId(1610809437)]
        bool UnlockObject();
        [DispId(1610809438)]
        bool ObjectIsValid();
        [DispId(1610809439)]
        bool IndexBy([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrPropertyName);
        [DispId(1610809440)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(1610809441)]
        bool POSOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOShift pobjShift);
        [DispId(1610809442)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderLine AddLine([In, Out] ref short pinteLineType);
        [DispId(1610809443)]
        bool AddSalesOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderLine pobjLine);
        [DispId(1610809444)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderLine AddMessageLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
        [DispId(1610809445)]
        bool PlaceOnOrder();
        [DispId(1610809446)]
        bool PickOrder();
        [DispId(1610809447)]
        bool InvoiceOrder();
        /// <summary>
        /// `pblnSaveOrder` is optional and defaults to `true` when omitted.
        /// </summary>
        [DispId(1610809448)]
        bool PostOrder([In, Out, Optional] [DefaultParameterValue(true)] ref bool pblnSaveOrder);
        [DispId(1610809452)]
        bool CancelOrder();
        /// <summary>
        /// All four arguments are in/out. In particular, `pcurChangeAmount` lets the callee write a
        /// change figure back into the caller's `decimal`.
        /// </summary>
        [DispId(1610809453)]
        bool TenderOrder([In, Out] ref short pinteTenderType, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTenderAmount, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCheckNum, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurChangeAmount);
        [DispId(1610809454)]
        bool RePriceOrder();
        [DispId(1610809455)]
        bool CopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// `pintCopyType` defaults to 0 when omitted. The internal variant further down has the
        /// same default.
        /// </summary>
        [DispId(1610809456)]
        bool CopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional] [DefaultParameterValue((short)0)] ref short pintCopyType);
        [DispId(1610809457)]
        bool CopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        [DispId(1610809458)]
        bool isChanged();
        [DispId(1610809459)]
        bool isDeleted();
        [DispId(1610809460)]
        bool isReadOnly();
        [DispId(1610809461)]
        void ReferenceObject();
        [DispId(1610809505)]
        bool InternalCopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs);
        [DispId(1610809506)]
        bool InternalCopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional] [DefaultParameterValue((short)0)] ref short pintCopyType);
        [DispId(1610809507)]
        bool InternalCopyShortOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref int plngLineNumber, [In, Out] ref short pintCopyType);
        [DispId(1610809508)]
        bool InternalCopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// `DispId` 1745027072 is reused by `blnUpdateSummary` in `_clsSELTAVOSalesOrderLines`
        /// without conflict, because dispatch identifiers are scoped to each interface.
        /// </summary>
        [DispId(1745027072)]
        bool get_blnPrinted();
        [DispId(1745027072)]
        void set_blnPrinted([In, Out] ref bool p0);
        [DispId(1610809528)]
        bool CancelLineChangeOrderStatus();
        [DispId(1610809529)]
        bool SetLignumOrderNum([In, Out] ref int plngOrderNum);
        /// <summary>
        /// Unlike the `get_`/`set_` pairs, `mcdrMessages` is declared as a C# property whose
        /// accessors carry the same `DispId`. `InternalCall` means the runtime supplies the
        /// accessors, which forward to COM. The setter takes its value as a plain input rather than
        /// by `ref`.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        VELVEVO.clsSELTAVOMessages mcdrMessages { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
    }

    [Guid("467D617F-8A0F-48C4-AAEB-50EA8ADDC9F5")]
    [ComConversionLoss]
    [TypeLibType((short)(4304))]
    [ComImport]
    public interface _clsSELTAVOSalesOrderLine
    {
        /// <summary>
        /// These accessor pairs follow the same pattern as the order's properties: one `DispId` per
        /// property, with the setter taking its value by `ref`.
        /// </summary>
        [DispId(1745027190)]
        bool get_blnPriceLineNow();
        [DispId(1745027190)]
        void set_blnPriceLineNow([In, Out] ref bool p0);
        [DispId(1745027173)]
        int get_lngExpenseOID();
        [DispId(1745027173)]
        void set_lngExpenseOID([In, Out] ref int p0);
        [DispId(1610809467)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(1610809468)]
        void AddMessageToLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
        [DispId(1610809469)]
        void CancelLine();
        /// <summary>
        /// `pblnUpdateSummary` defaults to `true` when omitted.
        /// </summary>
        [DispId(1610809470)]
        void PriceLine([In, Out, Optional] [DefaultParameterValue(true)] ref bool pblnUpdateSummary);
    }

    [TypeLibType((short)(4304))]
    [Guid("11FA9763-051F-412B-8C84-393CDB111158")]
    [ComImport]
    public interface _clsSELTAVOSalesOrderLines : IEnumerable
    {
        /// <summary>
        /// `blnUpdateSummary` is a COM property on the collection, exposed as a getter/setter pair
        /// that shares one `DispId`.
        /// </summary>
        [DispId(1745027072)]
        bool get_blnUpdateSummary();
        [DispId(1745027072)]
        void set_blnUpdateSummary([In, Out] ref bool p0);
        [DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// `Add` receives the line by `ref` and also returns a line interface.
        /// </summary>
        [DispId(1610809376)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderLine Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderLine pobjSalesOrderLine);
        [DispId(1610809377)]
        int Count();
        [DispId(1610809378)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(1610809379)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderLine Item([In, Out] ref int plngIndex);
        [TypeLibFunc((short)(64))]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomM" +
            "arshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// The tax amount is exchanged as OLE `CURRENCY` by `ref`, so the caller's `decimal` may be
        /// overwritten and is limited to four decimal places.
        /// </summary>
        [DispId(1610809380)]
        bool CalculateSalesTax([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcur);
        /// <summary>
        /// The previous line number is passed by `ref`, so the callee can update the caller's
        /// variable as well as returning an `int`.
        /// </summary>
        [DispId(1610809381)]
        int GetNextLineBySlotLocation([In, Out] ref int plngLastLineNum);
    }

}
