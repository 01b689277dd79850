/*
 * Binds a COM collection class to managed code, with every member running in the COM object; items
 * are exchanged by index or by object reference, and the new-enum member lets foreach walk the
 * collection.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace VELVEVO
{
    [Guid("36BDBED2-04E7-4BA9-A92F-D43AE6112E4E")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOSalesOrderMessagesClass : _clsSELTAVOSalesOrderMessages, clsSELTAVOSalesOrderMessages, IEnumerable
    {
        /// <summary>
        /// The int goes by reference with In and Out marshaling, so the COM call may change the
        /// caller's variable.
        /// </summary>
        [DispId(1610809346)]
        public virtual extern bool GetObjects([In, Out] ref int plngSalesOrderOID);
        [DispId(1610809347)]
        public virtual extern bool SaveLines();
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderMessage Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderMessage pobjSalesOrderMessage);
        [DispId(1610809349)]
        public virtual extern int Count();
        [DispId(1610809350)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderMessage Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard new-enum slot, and the custom marshaler wraps the COM
        /// enumerator as an IEnumerator.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
