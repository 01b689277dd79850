/*
 * Declares the COM interface for a single purchase order line. It exposes a by-reference flag
 * property, two pricing calls, status and line-type readers, a debug text dump, and lookups of the
 * last received cost and the vendor item number. As on the order interface, each member is a
 * body-less InternalCall forwarded to the COM object. The members must keep their declaration
 * order.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [Guid("89FE8588-9171-4D00-AB69-B9012FE1343B")]
    [ComConversionLoss]
    [TypeLibType(4304)]
    [ComImport]
    public interface _clsSELTAVOPurchaseOrderLine
    {
        /// <summary>
        /// This getter and the setter below share one DispId, which makes them the two halves of a
        /// single property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027119)]
        bool get_blnPriceLineNow();

        /// <summary>
        /// The setter takes its value by reference, so callers need a bool variable rather than a
        /// literal.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027119)]
        void set_blnPriceLineNow([In][Out] ref bool p0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809455)]
        void PriceLine();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809456)]
        void PriceFreeLine();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809461)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetStatus([In][Out] ref enumPOStatus peStatus);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809462)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLineType([In][Out] ref enumPOLineType peLineType);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809463)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();

        /// <summary>
        /// The cost comes back as COM CURRENCY and is turned into a decimal with at most four
        /// decimal places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809468)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal GetLastReceivedCost();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809469)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetVendorItemNumber();
    }
}
