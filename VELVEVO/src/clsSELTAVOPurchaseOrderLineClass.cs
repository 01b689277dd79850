/*
 * Declares a managed proxy for a COM purchase-order line object, created through the Guid on the
 * class. Every member is an extern call forwarded to the COM implementation, and values cross as
 * BSTR strings, Currency decimals and enums passed by ref.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace VELVEVO
{
    [ComImport, ComConversionLoss, Guid("A401FCF3-23DD-4955-A663-C22F358464B4"),
    System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
    ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOPurchaseOrderLineClass : _clsSELTAVOPurchaseOrderLine, clsSELTAVOPurchaseOrderLine
    {
        /// <summary>
        /// The getter and setter share one DispId, which is how COM pairs the get and put halves of
        /// a single property. The setter takes its value by ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x6803002f)]
        public virtual extern bool get_blnPriceLineNow();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [DispId(0x6803002f)]
        public virtual extern void set_blnPriceLineNow([In, Out] ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003006f)]
        public virtual extern void PriceLine();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030070)]
        public virtual extern void PriceFreeLine();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030075)]
        public virtual extern string GetStatus([In, Out] ref enumPOStatus peStatus);
        /// <summary>
        /// As with GetStatus, the enum is sent in and out by ref and a BSTR string comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030076)]
        public virtual extern string GetLineType([In, Out] ref enumPOLineType peLineType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030077)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The result comes back as COM Currency, so it carries at most four decimal places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Currency)]
        [DispId(0x6003007c)]
        public virtual extern decimal GetLastReceivedCost();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6003007d)]
        public virtual extern string GetVendorItemNumber();
    }
}
