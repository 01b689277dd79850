/*
 * Wraps a COM collection of clsSELTAVOTaxJurisdiction objects. Managed code can load it through
 * GetObjects, then add, count, index, remove and enumerate the items. Each member is an extern
 * stub that the runtime forwards to the COM object. foreach works because the DispId -4 member's
 * IEnumVARIANT is converted into a .NET IEnumerator by a custom marshaler. The collection's
 * contents are held by the COM object alone.
 */
using System.Collections;

namespace VELVEVO {
    /// <summary>
    /// ComImport with this Guid makes `new` create the COM object. The creatable TypeLibType flag
    /// and the absence of a class interface match the sibling collection wrappers.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.Guid("7B216CA2-3036-4A26-88F7-7B7C236601BE")]
    public class clsSELTAVOTaxJurisdictionsClass : _clsSELTAVOTaxJurisdictions, clsSELTAVOTaxJurisdictions, IEnumerable {
        
        /// <summary>
        /// The result is marshaled from a BSTR into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// The selection and sequence collections go as COM interfaces by reference. The trailing
        /// flag is optional and defaults to false when the caller leaves it out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Returns a properties collection as a COM interface reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Adds a jurisdiction passed by reference as a COM interface and returns an interface
        /// reference supplied by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdiction Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction);
        
        /// <summary>
        /// Count is exposed as a method rather than a property.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public virtual extern int Count();
        
        /// <summary>
        /// The index goes by reference, so the COM side can change the caller's variable. The
        /// result is a short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        public virtual extern short Remove(ref int plngIndex);
        
        /// <summary>
        /// The index meaning and its range are defined by the COM object. An invalid index surfaces
        /// as an exception only if the COM side reports a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdiction Item(ref int plngIndex);
        
        /// <summary>
        /// The TypeLibFunc flag hides this DISPID_NEWENUM member from type-library browsers. The
        /// marshaler wraps IEnumVARIANT as IEnumerator so IEnumerable and foreach work.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFunc((short)64)]
        [System.Runtime.InteropServices.DispId(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
