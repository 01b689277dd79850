/*
 * Binds a COM collection class whose line objects are exchanged by index or by reference, raises
 * COM events through its source interface, and supports foreach by adapting the COM enumerator.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace VELVEVO
{
    [Guid("D87ECF5B-7FDD-41CA-9A60-78BA8EAB74E3")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("VELVEVO.__clsSELTAVOSalesOrderLines\0\0")]
    public class clsSELTAVOSalesOrderLinesClass : _clsSELTAVOSalesOrderLines, clsSELTAVOSalesOrderLines, __clsSELTAVOSalesOrderLines_Event, IEnumerable
    {
        [DispId(1745027072)]
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern bool get_blnUpdateSummary();
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void set_blnUpdateSummary([In, Out] ref bool p0);
        [DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(1610809376)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderLine Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderLine pobjSalesOrderLine);
        [DispId(1610809377)]
        public virtual extern int Count();
        [DispId(1610809378)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        [DispId(1610809379)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderLine Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard new-enum member; the custom marshaler wraps the returned COM
        /// enumerator as an IEnumerator, and FHidden keeps it out of type-library browsers.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// The decimal travels as an OLE CURRENCY value, a 64-bit integer scaled by 10,000, so it
        /// keeps at most four decimal places.
        /// </summary>
        [DispId(1610809380)]
        public virtual extern bool CalculateSalesTax([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcur);
        [DispId(1610809381)]
        public virtual extern int GetNextLineBySlotLocation([In, Out] ref int plngLastLineNum);
    }
}
