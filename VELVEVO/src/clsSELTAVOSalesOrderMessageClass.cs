/*
 * Binds a COM-creatable class to managed code; its two boolean-returning methods run in the COM
 * object, and FillASalesOrderMessage receives an ADODB Recordset by reference.
 */
using System;
using System.Runtime.InteropServices;
using ADODB;

namespace VELVEVO
{
    [Guid("86373137-5A28-4AA9-B787-C5DE0C75540E")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOSalesOrderMessageClass : _clsSELTAVOSalesOrderMessage, clsSELTAVOSalesOrderMessage
    {
        [DispId(1610809344)]
        public virtual extern bool MessageIsValid();
        [DispId(1610809345)]
        public virtual extern bool FillASalesOrderMessage([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }
}
