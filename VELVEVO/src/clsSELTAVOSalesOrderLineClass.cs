/*
 * Binds a COM class to managed code, with every body living in the COM object; each get_/set_ pair
 * maps one COM property, and PriceLine's optional argument is true when left out.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("5526B0B3-77EE-4E02-8A8E-EC9F6B0B6887")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    [ComConversionLoss()]
    public class clsSELTAVOSalesOrderLineClass : _clsSELTAVOSalesOrderLine, clsSELTAVOSalesOrderLine
    {
        [DispId(1745027190)]
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern bool get_blnPriceLineNow();
        /// <summary>
        /// The setter takes its value by reference with In and Out marshaling, so the COM side may
        /// write back into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void set_blnPriceLineNow([In, Out] ref bool p0);
        [DispId(1745027173)]
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern int get_lngExpenseOID();
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void set_lngExpenseOID([In, Out] ref int p0);
        /// <summary>
        /// The result comes back as a COM BSTR and is turned into a managed string.
        /// </summary>
        [DispId(1610809467)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(1610809468)]
        public virtual extern void AddMessageToLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
        [DispId(1610809469)]
        public virtual extern void CancelLine();
        [DispId(1610809470)]
        public virtual extern void PriceLine([In, Out, Optional, DefaultParameterValue(true)] ref bool pblnUpdateSummary);
    }
}
