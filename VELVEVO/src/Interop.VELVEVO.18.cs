/*
 * Declares three COM-imported classes from the VELVEVO type library, so managed code can create
 * them with new and call their members directly. The three classes are
 * clsSELTAVOItemCostingsClass, clsSELTAVOItemInventoryClass and
 * clsSELTAVOItemInventoryLocationClass. Every method is an extern InternalCall with no managed
 * body: the runtime routes each call through the COM interface by its DispId. Arguments are
 * marshaled as the attributes say, such as BSTR strings, CURRENCY decimals, VARIANT objects and
 * interface pointers. Most parameters are [In, Out] ref, so the COM side can change the caller's
 * variables, and results often come back that way instead of through the return value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace VELVEVO
{
    /// <summary>
    /// ComImport with this Guid makes new create the object through COM using that CLSID.
    /// ClassInterface None means only the listed interfaces are exposed. ComSourceInterfaces names
    /// the event source interface, and the doubled \0 ends that name list.
    /// </summary>
    [ComImport]
    [Guid("B01C936C-699C-43BB-A9B4-3047A83B4CB7")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("VELVEVO.__clsSELTAVOItemCostings\0\0")]
    public class clsSELTAVOItemCostingsClass : _clsSELTAVOItemCostings, clsSELTAVOItemCostings, __clsSELTAVOItemCostings_Event, System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030002)]
        public virtual extern bool isChanged();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// All three arguments are passed by reference, so the selection and sequence objects the
        /// caller holds may be replaced or changed by the call. pblnLoadReferenceKeys is optional
        /// in the type library, with a default of false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030004)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

        /// <summary>
        /// This takes the item id as a plain 32-bit int, unlike GetObjectsByItemOID below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030005)]
        public virtual extern bool GetObjectsForGridByItemOID([In, Out] ref int plngItemOID);

        /// <summary>
        /// Here the item id is marshaled as a VARIANT (UnmanagedType.Struct on object), so the
        /// caller may pass any value COM can hold in a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030006)]
        public virtual extern bool GetObjectsByItemOID([In, Out, MarshalAs(UnmanagedType.Struct)] ref object plngItemOID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();

        /// <summary>
        /// Returns a 16-bit short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030008)]
        public virtual extern short NumAttributes();

        /// <summary>
        /// Returns nothing itself: pstrID and pobjProperty are both ref, so whatever the call
        /// produces arrives through them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030009)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

        /// <summary>
        /// The argument is passed by ref and an item object is also returned, so the caller should
        /// use the returned reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOItemCosting Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCosting pobjItemCosting);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000b)]
        public virtual extern int Count();

        /// <summary>
        /// The index travels by ref and the result is a 16-bit short, not a bool like RemoveAll.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000c)]
        public virtual extern short Remove([In, Out] ref int plngIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000d)]
        public virtual extern bool RemoveAll();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000e)]
        public virtual extern bool SaveAll();

        /// <summary>
        /// Looks up by int index through a ref parameter; the code does not say whether counting
        /// starts at 0 or 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOItemCosting Item([In, Out] ref int plngIndex);

        /// <summary>
        /// DispId -4 is the standard COM NewEnum id, hidden in the type library. The custom
        /// marshaler wraps the IEnumVARIANT that COM returns as a managed IEnumerator, which is
        /// what lets foreach work through the IEnumerable the class declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();

        /// <summary>
        /// The result is marshaled as COM CURRENCY, a 64-bit integer scaled by 10,000, so it has
        /// four decimal places; for example 12.3456 travels as 123456.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030010)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal GetCost([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit);

        /// <summary>
        /// pcurCost travels as CURRENCY in both directions, so a decimal with more than four
        /// decimal places is reduced to four on the way in. It takes the same three keys as
        /// GetCost, in the same order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030011)]
        public virtual extern bool SaveCost([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCost);

        /// <summary>
        /// The parameter order differs from GetCost: unit comes first, then the tax stamp id, and
        /// there is no vendor id.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal getItemCosting([In, Out] ref short pUnit, [In, Out] ref int plngTaxStampOID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetVendorItemNumber([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit);
    }

    /// <summary>
    /// A second COM class with its own CLSID and event source interface. It does not implement
    /// IEnumerable, so it cannot be enumerated with foreach.
    /// </summary>
    [ComImport]
    [Guid("FEF3D47B-B695-4044-83DF-80B712C63510")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("VELVEVO.__clsSELTAVOItemInventory\0\0")]
    public class clsSELTAVOItemInventoryClass : _clsSELTAVOItemInventory, clsSELTAVOItemInventory, __clsSELTAVOItemInventory_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// All the results come back through the ref parameters: three quantity forms and three
        /// CURRENCY totals. The bool return is separate from them. pcnn and plngTaxStampOID are
        /// optional but declare no default value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030004)]
        public virtual extern bool OnHand([In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalActualCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalListPrice, [In, Out, Optional, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn, [In, Out, Optional] ref int plngTaxStampOID);

        /// <summary>
        /// Unlike the optional tax stamp ids of OnHand, Sold and Purchased, this one has a declared
        /// default of 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030005)]
        public virtual extern int GetOnHandQty([In, Out, Optional, DefaultParameterValue(0)] ref int plngTaxStampOID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030006)]
        public virtual extern float GetSOOrderQty([In, Out, Optional, DefaultParameterValue(0)] ref int plngTaxStampOID);

        /// <summary>
        /// pdateThrough is a by-ref DateTime, so the COM side may write back a changed date. The
        /// quantities return through the same three ref forms as OnHand.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030007)]
        public virtual extern bool Sold([In, Out] ref DateTime pdateThrough, [In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, Optional] ref int plngTaxStampOID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030008)]
        public virtual extern bool Purchased([In, Out] ref DateTime pdateThrough, [In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, Optional] ref int plngTaxStampOID);

        /// <summary>
        /// This method and the other Background methods below share one shape: an ADODB Recordset
        /// and Connection passed by ref, and a bool result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        public virtual extern bool SaleBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        public virtual extern bool ReceiveBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030015)]
        public virtual extern bool AuditBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030016)]
        public virtual extern bool AdjustmentBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030017)]
        public virtual extern bool PurchaseBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030018)]
        public virtual extern bool POReturnBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030019)]
        public virtual extern bool OnHandIsZero();

        /// <summary>
        /// This and OnHandOfStdSellUnitTS return a single-precision float, unlike the int from
        /// GetOnHandQty.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001a)]
        public virtual extern float OnHandOfStdSellUnit();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001b)]
        public virtual extern float OnHandOfStdSellUnitTS([In, Out] ref int plngTaxStampOID);

        /// <summary>
        /// The text comes back through the ref BSTR parameter, and the bool is the return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030020)]
        public virtual extern bool getLast25([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstr);
    }

    /// <summary>
    /// This class declares no event source interface and is not enumerable. Its DispIds repeat
    /// numbers used by the classes above, which is allowed because dispatch ids only need to be
    /// unique within one interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("ABCD70AC-470E-4B69-8BDD-E74309DF160A")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class clsSELTAVOItemInventoryLocationClass : _clsSELTAVOItemInventoryLocation, clsSELTAVOItemInventoryLocation
    {
        /// <summary>
        /// Unlike NumAttributes on the costings class, this overload takes an optional string id by
        /// ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030009)]
        public virtual extern short NumAttributes([In, Out, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string pstrID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000a)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000b)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000c)]
        public virtual extern bool SaveObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000d)]
        public virtual extern bool RemoveObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000e)]
        public virtual extern bool RestoreObject();

        /// <summary>
        /// This takes a ref bool argument, while isDeleted below takes none. The code does not show
        /// how the two relate.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000f)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030010)]
        public virtual extern bool LockObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030011)]
        public virtual extern bool UnlockObject();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        public virtual extern bool ObjectIsValid();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        public virtual extern bool isChanged();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030015)]
        public virtual extern bool isDeleted();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030016)]
        public virtual extern bool isReadOnly();

        /// <summary>
        /// This is one of only two void methods in this class, so it gives no success flag back to
        /// the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030017)]
        public virtual extern void ReferenceObject();

        /// <summary>
        /// The caller supplies rstResult by ref. pblnLoadReferenceKeys defaults to false, as it
        /// does in GetObjects on the costings class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030018)]
        public virtual extern bool FillAItemInventoryLocation([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
    }
}
