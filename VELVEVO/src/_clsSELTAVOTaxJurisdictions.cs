/*
 * Declares a COM collection interface over clsSELTAVOTaxJurisdiction objects, with the same member
 * set and DispIds as the tax-jurisdiction-type collection. GetObjects fills the collection from
 * selection and sequence collections. Count, Item and enumeration read it, and Add and Remove
 * change it. ListProperties and DebugPrint return a properties object and a string about it. The
 * runtime forwards every call to the underlying COM object.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid and TypeLibType describe the COM interface itself. Casting a COM object to this
    /// type succeeds only if the object implements an interface with this exact id.
    /// </summary>
    [ComImport, Guid("BA8B23EB-73F7-4821-9E7E-2B87D3BD5137"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxJurisdictions : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60130002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        /// <summary>
        /// The last argument is optional and defaults to false. Because it is marshaled by
        /// reference, the COM side can also change the value the caller passed.
        /// </summary>
        [DispId(0x60130003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOProperties ListProperties();
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxJurisdiction Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction pobjTaxJurisdiction);
        /// <summary>
        /// Count returns the number of items as a 32-bit int. Item and Remove take the position as
        /// a ref int that the callee may update.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130006)]
        int Count();
        [DispId(0x60130007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxJurisdiction Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 identifies the COM enumerator. EnumeratorToEnumVariantMarshaler turns it into
        /// an IEnumerator, so foreach can walk the jurisdictions.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        IEnumerator GetEnumerator();
    }
}
