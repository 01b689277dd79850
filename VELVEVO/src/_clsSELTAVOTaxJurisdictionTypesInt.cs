/*
 * Declares a COM collection interface over clsSELTAVOTaxJurisdictionTypeInt objects, with only
 * Add, Count, Remove, Item and enumeration. Its DispIds start at 0x60130002. The same member names
 * therefore carry different ids here than in _clsSELTAVOTaxJurisdictionTypes, where Add is
 * 0x60130005.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((short) 0x10d0), Guid("F950B330-8BA0-4261-A16D-575DE1DFF34B")]
    public interface _clsSELTAVOTaxJurisdictionTypesInt : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxJurisdictionTypeInt Add([MarshalAs(UnmanagedType.Interface), In, Out] ref clsSELTAVOTaxJurisdictionTypeInt pobjTaxJurisdictionType);
        [DispId(0x60130003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        /// <summary>
        /// Remove returns a 16-bit short, while Count returns a 32-bit int. The index goes by
        /// reference, so it must be an assignable variable that the COM side may write back to.
        /// </summary>
        [DispId(0x60130004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxJurisdictionTypeInt Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The marshaler converts the COM enumerator returned under DispId -4 into an IEnumerator,
        /// so foreach works on this collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        IEnumerator GetEnumerator();
    }
}
