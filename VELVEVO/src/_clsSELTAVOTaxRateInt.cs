/*
 * Declares a COM interface with one method that exchanges an ADODB Recordset by reference, letting
 * the COM object fill or replace it.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((short) 0x10d0), Guid("0568C28C-168D-4132-8620-E05E917624D9")]
    public interface _clsSELTAVOTaxRateInt
    {
        [DispId(0x60130006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillATaxRateInt([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }
}
