/*
 * Wraps a COM collection of clsSELTAVOTaxJurisdictionType items so managed code can load it
 * through GetObjects, then add, count, index, remove and enumerate with foreach. Every member is
 * an extern stub that the runtime forwards to the COM object. The IEnumerable implementation rests
 * on the DispId -4 member, whose IEnumVARIANT result a custom marshaler turns into a .NET
 * IEnumerator. The items and the count live in the COM object, and the managed class keeps no
 * state of its own.
 */
using System.Collections;

namespace VELVEVO {
    /// <summary>
    /// Activation goes through COM with this Guid. No class interface is generated, so members are
    /// reached through the listed interfaces or directly on this class.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("DB93A0DB-3893-4638-9290-901100766845")]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    public class clsSELTAVOTaxJurisdictionTypesClass : _clsSELTAVOTaxJurisdictionTypes, clsSELTAVOTaxJurisdictionTypes, IEnumerable {
        
        /// <summary>
        /// The COM string comes back as a BSTR and is converted into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Selections and sequences cross as COM interface pointers passed by reference. The
        /// optional flag defaults to false, so a C# caller may omit it and false is sent.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Returns a COM interface reference wrapped for managed use, or null if the COM side
        /// returns none.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Takes the item as a COM interface by reference and returns an interface reference. The
        /// returned object is whatever the COM side hands back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdictionType Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdictionType pobjTaxJurisdictionType);
        
        /// <summary>
        /// Count is a method here, not a property, so callers must write Count().
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public virtual extern int Count();
        
        /// <summary>
        /// The index is passed by reference and the result comes back as a 16-bit short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        public virtual extern short Remove(ref int plngIndex);
        
        /// <summary>
        /// Uses the same by-reference index as Remove. The starting index and the behaviour for an
        /// out-of-range value are decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdictionType Item(ref int plngIndex);
        
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM slot, and the TypeLibFunc flag hides the member
        /// from type-library browsers. The custom marshaler wraps the returned IEnumVARIANT as an
        /// IEnumerator, which is what lets foreach walk the collection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc((short)64)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
