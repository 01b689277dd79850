/*
 * Declares a COM collection interface over clsSELTAVOTaxRate objects, which the runtime forwards
 * to the COM component. GetObjects loads the rates using selection and sequence collections. Count
 * and Item give indexed access, and foreach uses the enumerator member. Add returns a
 * clsSELTAVOTaxRate, and Remove returns a short.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the id of the COM interface. Otherwise casting the COM object to this
    /// type fails.
    /// </summary>
    [ComImport, Guid("A7FBEB67-ACF6-4674-835D-E7D2FB80111D"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxRates : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60130002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        /// <summary>
        /// Omitting pblnLoadReferenceKeys passes false. Every argument is in/out, so the callee may
        /// change the caller's collections and flag.
        /// </summary>
        [DispId(0x60130003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOProperties ListProperties();
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxRate Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxRate pobjTaxRate);
        /// <summary>
        /// The declaration order of members must follow the COM vtable. Moving a method changes
        /// which slot each later call uses.
        /// </summary>
        [DispId(0x60130006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        [DispId(0x60130007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxRate Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the COM enumerator. The custom marshaler exposes it as an IEnumerator so
        /// foreach works.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        IEnumerator GetEnumerator();
    }
}
