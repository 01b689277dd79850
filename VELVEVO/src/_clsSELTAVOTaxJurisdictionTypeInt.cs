/*
 * Declares a COM interface with one method that passes an ADODB Recordset by reference in both
 * directions, so the COM object can read, fill or replace the caller's recordset.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("836C5113-9550-4DDD-9FE2-70663F5FBDC7"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxJurisdictionTypeInt
    {
        [DispId(0x60130006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillATaxJurisdictionTypeInt([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }
}
