/*
 * Declares the .NET side of a COM collection of item costing objects: it loads entries by criteria
 * or item OID, lets callers count, index, enumerate, add, remove and save them, and reads or
 * writes costs and vendor item numbers by tax stamp, vendor and unit. Nothing is implemented here.
 * Every call is forwarded by the runtime to the COM object behind the interface, and that object
 * holds the collection's state. The attributes only fix how each argument and result crosses the
 * COM boundary.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid binds the interface to its COM IID. TypeLibType 0x10d0 marks it as
    /// a hidden, dual, non-extensible dispatchable interface, so each member can be reached by
    /// vtable slot or by its DispId. Vtable slots follow declaration order, so inserting, removing
    /// or reordering members breaks every call after that point.
    /// </summary>
    [ComImport, Guid("E3CBDBCB-C991-49C1-BA7F-34E0039CBD7F"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOItemCostings : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// The selection and sequence collections travel by reference as interface pointers, so the
        /// COM side may replace the caller's references. pblnLoadReferenceKeys may be omitted, in
        /// which case false is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        bool GetObjectsForGridByItemOID([In, Out] ref int plngItemOID);
        /// <summary>
        /// Unlike GetObjectsForGridByItemOID, which takes a plain int, this takes the item OID as a
        /// VARIANT, so an int argument is boxed into an object first.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        bool GetObjectsByItemOID([In, Out, MarshalAs(UnmanagedType.Struct)] ref object plngItemOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        short NumAttributes();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItemCosting Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemCosting pobjItemCosting);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)]
        short Remove([In, Out] ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        bool RemoveAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        bool SaveAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItemCosting Item([In, Out] ref int plngIndex);

        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM, and TypeLibFunc 0x40 hides it from browsers.
        /// The custom marshaler wraps the returned IEnumVARIANT as an IEnumerator. Because of the
        /// new modifier, foreach over this interface uses this slot rather than the inherited
        /// IEnumerable method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();

        /// <summary>
        /// The cost returns as a COM CURRENCY, a 64-bit integer scaled by 10,000, so it keeps four
        /// decimal places: 12.3456 crosses as 123456.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal GetCost([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit);
        /// <summary>
        /// pcurCost is also sent as CURRENCY, so it must fit that range and keeps at most four
        /// decimals. All arguments are in/out refs, so pass variables that the COM side may update.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        bool SaveCost([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCost);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal getItemCosting([In, Out] ref short pUnit, [In, Out] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetVendorItemNumber([In, Out] ref int plngTaxStampOID, [In, Out] ref int plngVendorOID, [In, Out] ref short pintUnit);
    }
}
