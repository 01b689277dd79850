/*
 * Declares a COM collection interface over clsSELTAVOTaxRateInt objects, limited to Add, Count,
 * Remove, Item and enumeration. Its DispIds begin at 0x60130002 rather than matching those in
 * _clsSELTAVOTaxRates.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("CEEA18F3-B7F7-4CB2-85A5-58B005C6C340"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxRatesInt : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxRateInt Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxRateInt pobjTaxRate);
        [DispId(0x60130003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        /// <summary>
        /// Remove gives back a 16-bit short. The index is passed by reference, so an assignable int
        /// is required, and the COM side may write back to it.
        /// </summary>
        [DispId(0x60130004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60130005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOTaxRateInt Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The COM enumerator under DispId -4 is converted by the marshaler into an IEnumerator for
        /// foreach.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        IEnumerator GetEnumerator();
    }
}
