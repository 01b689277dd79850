/*
 * Gives .NET code a typed handle on a single COM property object, whose only exposed member
 * returns text as a BSTR.
 */
using System;

namespace VELVEVO
{
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("151CA3EC-9C66-45E6-8A33-89939CC909F2")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOProperty
    {
        /// <summary>
        /// This DispId also appears on the pricing-group interface; ids only need to be unique
        /// within one interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809357)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
    }
}
