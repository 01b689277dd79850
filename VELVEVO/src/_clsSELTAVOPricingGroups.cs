/*
 * Gives .NET code a typed handle on a COM collection of pricing-group objects through a dual
 * interface. Members are reached by DispId, indexes are passed by reference as 32-bit ints, and
 * items travel as interface pointers. Extending IEnumerable lets managed code run foreach over the
 * collection through the GetEnumerator member.
 */
using System;
using System.Collections;

namespace VELVEVO
{
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("4319651E-E3B7-411C-BFFD-19D0B4185BA8")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOPricingGroups : System.Collections.IEnumerable 
    {
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Both collections are passed by reference as interface pointers. The last flag is marked
        /// optional with a default of false, so a caller may leave it out.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        bool GetObjects([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [System.Runtime.InteropServices.DispId(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Add both takes and returns a pricing group, each as an interface pointer, and the
        /// argument is by reference, so the callee may replace the caller's object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOPricingGroup Add([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup);
        
        [System.Runtime.InteropServices.DispId(1610809350)]
        int Count();
        
        [System.Runtime.InteropServices.DispId(1610809351)]
        short Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        [System.Runtime.InteropServices.DispId(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOPricingGroup Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        /// <summary>
        /// DispId -4 is the standard COM new-enum id that For Each in COM clients looks for. The
        /// custom marshaler wraps the IEnumVARIANT the object hands back as a managed IEnumerator,
        /// and FHidden keeps this member out of browsed member lists.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden), System.Runtime.InteropServices.DispId(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
}
