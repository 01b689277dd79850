/*
 * Declares the COM interface for the collection of purchase order lines. It holds two flags,
 * adding, counting and removing lines, and lookups by index, line number, item number and vendor
 * item number. It also provides an enumerator and a sales-tax calculation. Because it extends
 * IEnumerable, the collection can be walked with foreach. Every call is forwarded to the COM
 * object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [Guid("3C1C54A4-6527-409C-8070-761381C766B6")]
    [ComImport]
    [TypeLibType(4304)]
    public interface _clsSELTAVOPurchaseOrderLines : System.Collections.IEnumerable
    {
        /// <summary>
        /// blnUpdateUI is one property, made of this getter and the setter below, which share one
        /// DispId; blnUpdateSummary further down is built the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027084)]
        bool get_blnUpdateUI();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027084)]
        void set_blnUpdateUI([In][Out] ref bool p0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027083)]
        bool get_blnUpdateSummary();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027083)]
        void set_blnUpdateSummary([In][Out] ref bool p0);

        /// <summary>
        /// Returns a line object, which may or may not be the same reference that was passed in;
        /// pblnUpdateUI defaults to false when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine Add([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrderLine pobjPurchaseOrderLine, [In][Out][Optional][DefaultParameterValue(false)] ref bool pblnUpdateUI);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        int Count();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        int CountShort();

        /// <summary>
        /// Takes an int index but reports its result as a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        short Remove([In][Out] ref int plngIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine Item([In][Out] ref int plngIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine ItemLN([In][Out] ref short pintLine);

        /// <summary>
        /// Looks a line up by short line number; when pstr is omitted the string "+" is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809371)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine ItemLine([In][Out] ref short pintLine, [In][Out][Optional][DefaultParameterValue("+")][MarshalAs(UnmanagedType.BStr)] ref string pstr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine ItemItemNum([In][Out] ref int plngItemNum, [In][Out][Optional][DefaultParameterValue((short)1)] ref short pintStartLine);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809373)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOPurchaseOrderLine ItemVenItemNum([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrVenItemNum, [In][Out][Optional][DefaultParameterValue(1)] ref int plngStartLine);

        /// <summary>
        /// DispId -4 is the id COM reserves for the enumerator member, and the named custom
        /// marshaler turns the object's IEnumVARIANT into a .NET IEnumerator so that foreach works.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie = "", MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809374)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();

        /// <summary>
        /// The amount travels by reference as CURRENCY, so the callee can write a value back into
        /// the caller's decimal, keeping four decimal places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809385)]
        bool CalculateSalesTax([In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcur);
    }
}
