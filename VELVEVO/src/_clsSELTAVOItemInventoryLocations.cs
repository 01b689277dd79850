/*
 * Wraps a COM collection of item inventory locations for .NET. It can be filled by selection and
 * sequence criteria or by item OID, then counted, indexed, enumerated, added to, removed from and
 * saved as a whole. It can also report a slot location for a tax stamp OID. The collection's state
 * lives in the COM object, so Count, Item and enumeration reflect the load, Add, Remove and
 * RemoveAll calls already made on that instance.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport and this Guid bind the interface to its COM IID. Declaration order fixes the
    /// vtable slots, so members must keep this order.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("FFBA2990-80AB-4B1A-A9B0-A11A3EE30BA7")]
    public interface _clsSELTAVOItemInventoryLocations : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Both criteria collections cross as in/out interface pointers. pblnLoadReferenceKeys
        /// defaults to false when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// Takes the item OID as a plain int, whereas the costing collection's GetObjectsByItemOID
        /// takes a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        bool GetObjectsByItemOID([In, Out] ref int plngItemOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        short NumAttributes();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// The slot location returns as a BSTR and is converted to a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSlotLocationByTaxStampOID([In, Out] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        bool SaveObjects();
        /// <summary>
        /// The argument and the return value are both interface pointers. Because the argument is
        /// an in/out ref, the COM side may replace the caller's reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItemInventoryLocation Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemInventoryLocation pobjItemInventoryLocation);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        int Count();
        /// <summary>
        /// Returns a short rather than a bool. The index is an in/out int, so pass a variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)]
        short Remove([In, Out] ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        bool RemoveAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItemInventoryLocation Item([In, Out] ref int plngIndex);

        /// <summary>
        /// DISPID_NEWENUM (-4), hidden by TypeLibFunc 0x40. The custom marshaler turns the COM
        /// IEnumVARIANT into an IEnumerator, so foreach on this interface walks the locations
        /// through this slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
