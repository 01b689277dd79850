/*
 * Declares a COM collection interface over clsSELTAVOTaxJurisdictionType objects. The runtime
 * supplies every method at call time, and each call goes to the COM object, so nothing here has a
 * C# body. Callers load the collection with GetObjects, then read it with Count, Item or foreach.
 * Add and Remove change what it holds. Every argument is marshaled by reference in both
 * directions, so the COM side may overwrite the variables the caller passes.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must match the interface id the COM component exposes. With any other value,
    /// casting a COM object to this interface fails.
    /// </summary>
    [ComImport, Guid("3E4CE46C-78E5-4206-8335-63DD55B4FBFE"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxJurisdictionTypes : IEnumerable
    {
        /// <summary>
        /// A ComImport interface maps its methods to vtable slots in declaration order. Reordering
        /// or inserting members breaks every call to the members that follow the change.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60130002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        /// <summary>
        /// If a caller omits pblnLoadReferenceKeys, false is passed. The selection and sequence
        /// collections go by reference, so the callee may replace them.
        /// </summary>
        [DispId(0x60130003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOProperties ListProperties();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130005)]
        clsSELTAVOTaxJurisdictionType Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdictionType pobjTaxJurisdictionType);
        [DispId(0x60130006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        [DispId(0x60130007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxJurisdictionType Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 marks the COM enumerator member. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, which is what lets foreach run over the collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 0x40), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        IEnumerator GetEnumerator();
    }
}
