/*
 * Gives .NET code a typed handle on a COM collection of property objects, the type that the
 * pricing-groups ListProperties call returns. It follows the same Add, Count, Remove, Item and
 * enumerator pattern as that collection, with items passed as interface pointers and indexes
 * passed by reference as 32-bit ints.
 */
using System;
using System.Collections;

namespace VELVEVO
{
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("8AE64307-19E0-4490-9F81-3EBF5D0CB754")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOProperties : System.Collections.IEnumerable
    {
        /// <summary>
        /// These DispIds repeat values used on the pricing-groups interface, but dispatch ids are
        /// scoped to one interface, so the repeat causes no clash.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        [System.Runtime.InteropServices.DispId(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperty Add([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        [System.Runtime.InteropServices.DispId(1610809348)]
        int Count();
        
        [System.Runtime.InteropServices.DispId(1610809349)]
        short Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        [System.Runtime.InteropServices.DispId(1610809350)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperty Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        /// <summary>
        /// As on the pricing-groups collection, DispId -4 and the enumerator marshaler let both COM
        /// For Each and managed foreach walk the items.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden), System.Runtime.InteropServices.DispId(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
}
