/*
 * Wraps a COM collection of clsSELTAVOTaxRate objects so managed code can load it through
 * GetObjects, then add, count, index, remove and iterate. Every member is an extern stub forwarded
 * to the COM object. IEnumerable is satisfied by the DispId -4 member, whose IEnumVARIANT result a
 * custom marshaler turns into an IEnumerator for foreach. The rates and their count are kept by
 * the COM object, not by this class.
 */
using System.Collections;

namespace VELVEVO {
    /// <summary>
    /// Constructing this class creates the COM object registered under this Guid. No class
    /// interface is generated.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("48BBB37D-97ED-4DC0-82D9-E62C4B954E46")]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    public class clsSELTAVOTaxRatesClass : _clsSELTAVOTaxRates, clsSELTAVOTaxRates, IEnumerable {
        
        /// <summary>
        /// The COM string returns as a BSTR and is marshaled into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Selections and sequences pass as COM interfaces by reference. The optional trailing flag
        /// is sent as false when the caller omits it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Takes and returns a rate as a COM interface reference. The returned reference is the one
        /// the COM side supplies.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxRate Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxRate pobjTaxRate);
        
        /// <summary>
        /// Called as a method, so callers write Count().
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public virtual extern int Count();
        
        /// <summary>
        /// The by-reference index lets the callee change the caller's variable. The result is a
        /// short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        public virtual extern short Remove(ref int plngIndex);
        
        /// <summary>
        /// The index base and the range checks are decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxRate Item(ref int plngIndex);
        
        /// <summary>
        /// This is the hidden DISPID_NEWENUM member. The custom marshaler adapts its IEnumVARIANT
        /// into the IEnumerator that foreach uses.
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
