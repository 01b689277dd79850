/*
 * Wraps a COM collection class so .NET code can call it. Constructing an instance creates the COM
 * class registered under the Guid, and every member is an extern call that the runtime forwards to
 * that object, with no managed logic in between. Index and flag arguments go by reference in both
 * directions, so the caller's variable may come back changed. Implementing IEnumerable lets
 * foreach walk the collection through the COM enumerator.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because of ComImport and the Guid, `new` activates the COM object rather than a managed one,
    /// and a class that isn't registered fails at construction with a COMException.
    /// </summary>
    [ComImport, Guid("DA1DF77B-E03B-4589-88E7-C1D9240227F4"), ClassInterface(ClassInterfaceType.None), TypeLibType((short) 2)]
    public class clsSELTAVOTaxAuthoritiesClass : _clsSELTAVOTaxAuthorities, clsSELTAVOTaxAuthorities, IEnumerable
    {
        // Methods
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030005)]
        public virtual extern clsSELTAVOTaxAuthority Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxAuthority pobjTaxAuthority);
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Count();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030002)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The custom marshaler turns the IEnumVARIANT returned by the COM side into a managed
        /// IEnumerator. DispId -4 is the standard new-enum slot, which is where foreach and
        /// late-bound callers look for it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(((short) 0x40))]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// C# callers may leave out pblnLoadReferenceKeys, and it then goes as false. Both
        /// collections and the flag are ref, so the call may replace or alter any of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030003)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), In, Out] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030008)]
        public virtual extern clsSELTAVOTaxAuthority Item([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030007)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
    }
}
