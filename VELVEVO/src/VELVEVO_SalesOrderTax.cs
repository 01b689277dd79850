/*
 * Binds a COM-creatable class, found by its GUID, to managed code; both members run inside the COM
 * object, and SaveObject receives an ADODB Connection by reference.
 */
using System;
using System.Runtime.InteropServices;
using ADODB;

namespace VELVEVO
{
    [Guid("C1A6196E-569C-4F34-881F-C57029C0E83C")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOSalesOrderTaxClass : _clsSELTAVOSalesOrderTax, clsSELTAVOSalesOrderTax
    {
        [DispId(1610809352)]
        public virtual extern bool isChanged();
        [DispId(1610809353)]
        public virtual extern bool SaveObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
    }
}
