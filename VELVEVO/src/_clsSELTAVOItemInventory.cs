/*
 * Exposes a COM inventory object to .NET for reading on-hand, sold, purchased and sales-order
 * quantities and cost totals for an item, and for posting transactions held in ADO recordsets. The
 * COM implementation does all the work; this interface fixes only the marshaling. OnHand, Sold and
 * Purchased return several figures at once by writing into their ref arguments, and their bool
 * return is separate from those figures. Many members accept a tax stamp OID, and several members
 * let it be omitted.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport and this Guid bind the interface to its COM IID. Declaration order fixes the
    /// vtable slots, so members must stay in exactly this sequence, even though the DispIds skip
    /// values.
    /// </summary>
    [ComImport, Guid("DC22602E-941D-4B8A-9295-5D1F543B1451"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOItemInventory
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Results come back in the ref arguments: two int quantities, one single-precision
        /// quantity and three CURRENCY totals with four decimals each. pcnn is an ADO Connection
        /// passed as an interface pointer. Both pcnn and plngTaxStampOID may be omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        bool OnHand([In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalActualCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalListPrice, [In, Out, Optional, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn, [In, Out, Optional] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        int GetOnHandQty([In, Out, Optional, DefaultParameterValue(0)] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        float GetSOOrderQty([In, Out, Optional, DefaultParameterValue(0)] ref int plngTaxStampOID);
        /// <summary>
        /// pdateThrough is marshaled as an OLE Automation DATE. That is a double counting days,
        /// with the time of day as the fraction, so noon adds 0.5.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        bool Sold([In, Out] ref DateTime pdateThrough, [In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, Optional] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        bool Purchased([In, Out] ref DateTime pdateThrough, [In, Out] ref int plngStdSellQty, [In, Out] ref int plngUnit1Qty, [In, Out] ref float psngStdSellQty, [In, Out, Optional] ref int plngTaxStampOID);
        /// <summary>
        /// Each Background method takes a Recordset and an ADO Connection as in/out interface
        /// pointers, so the COM side may replace the references the caller holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030013)]
        bool SaleBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)]
        bool ReceiveBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        bool AuditBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030016)]
        bool AdjustmentBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prst, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030017)]
        bool PurchaseBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030018)]
        bool POReturnBackground([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset prstTrans, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030019)]
        bool OnHandIsZero();
        /// <summary>
        /// Returns a single-precision float, so quantities keep only about seven significant
        /// digits.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001a)]
        float OnHandOfStdSellUnit();
        /// <summary>
        /// Unlike the parameterless OnHandOfStdSellUnit, this takes a tax stamp OID as an in/out
        /// int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001b)]
        float OnHandOfStdSellUnitTS([In, Out] ref int plngTaxStampOID);
        /// <summary>
        /// The text comes back through pstr as a BSTR and replaces whatever string was passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030020)]
        bool getLast25([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstr);
    }
}
