/*
 * Declares COM interfaces through which .NET code calls single tax-related objects and their
 * collections, all implemented outside this assembly. Calls go through the runtime's COM interop,
 * matched by each interface's Guid and each member's DispId. The single-object interfaces pass
 * data in and out through ref parameters and by filling ADODB Recordsets. The collection
 * interfaces hand back the single-object types from Add and Item, and their enumerators become
 * .NET IEnumerators so callers can use foreach.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System;
    using ADODB;
    using System.Collections;
    using System.Reflection;


    /// <summary>
    /// The runtime binds this interface to the COM object by this Guid, and method order sets the
    /// slot layout. Changing the Guid, or reordering, adding or removing members, makes calls reach
    /// the wrong slot or fail to bind.
    /// </summary>
    [TypeLibType(4304)]
    [Guid("73183185-0A53-4B3A-A998-682478AD3F2B")]
    [ComImport]
    public interface _clsSELTAVOTaxStampDenom
    {
        /// <summary>
        /// The getter and setter share one DispId, forming a single COM property that is declared
        /// here as two plain methods.
        /// </summary>
        [DispId(0x68030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int get_lngObjectID();
        /// <summary>
        /// The setter takes the value by ref because of the In/Out marshalling, so callers must
        /// pass a variable rather than a literal.
        /// </summary>
        [DispId(0x68030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_lngObjectID([In, Out] ref int plngObjectID);
        
        /// <summary>
        /// With [In, Out] ref, the COM side can write back into the caller's variable, so plngObjId
        /// may hold a different value after the call.
        /// </summary>
        [DispId(0x60030009)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The description string travels as a BSTR in both directions, so the caller's string can
        /// be replaced by the callee.
        /// </summary>
        [DispId(0x6003000a)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x6003000b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool SaveObject();
        [DispId(0x6003000c)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool RemoveObject();
        [DispId(0x6003000d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool RestoreObject();
        /// <summary>
        /// pblnDelete is also passed [In, Out] by ref, so the flag the caller supplies may come
        /// back changed.
        /// </summary>
        [DispId(0x6003000e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x6003000f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool LockObject();
        [DispId(0x60030010)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool UnlockObject();
        [DispId(0x60030011)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool ObjectIsValid();
        /// <summary>
        /// The BSTR result is converted to a managed string on return.
        /// </summary>
        [DispId(0x60030012)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030013)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        [DispId(0x60030014)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool isDeleted();
        [DispId(0x60030015)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool isReadOnly();
        [DispId(0x60030016)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReferenceObject();
        /// <summary>
        /// The Recordset is passed by ref as an interface pointer, so the callee may fill the one
        /// given or replace it with another.
        /// </summary>
        [DispId(0x60030017)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool FillATaxStampDenom([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }

    /// <summary>
    /// Collection counterpart of _clsSELTAVOTaxStampDenom: Add and Item exchange
    /// clsSELTAVOTaxStampDenom objects, and inheriting IEnumerable lets the enumerator below serve
    /// foreach.
    /// </summary>
    [TypeLibType(4304)]
    [Guid("65E743D5-EB77-44C9-B11A-2D32D1104C59")]
    [ComImport]
    public interface _clsSELTAVOTaxStampDenoms : IEnumerable
    {
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// The two collection arguments are passed by ref as interfaces. pblnLoadReferenceKeys is
        /// optional with a default of false, and it is still [In, Out], so it can be written back.
        /// </summary>
        [DispId(0x60030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), In, Out] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        /// <summary>
        /// Add takes the object by ref and also returns one of the same type, so the caller gets a
        /// reference from both.
        /// </summary>
        [DispId(0x60030005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxStampDenom Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStampDenom pobjTaxStampDenom);
        [DispId(0x60030006)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        /// <summary>
        /// Remove returns a short, and its index is [In, Out] by ref and may change.
        /// </summary>
        [DispId(0x60030007)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(0x60030008)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxStampDenom Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaller turns the COM
        /// IEnumVARIANT into a .NET IEnumerator, and "new" hides IEnumerable.GetEnumerator so this
        /// member is the one called.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Exposes only DebugPrint. Its DispId 0x60030005 is separate from the IDs of the other
    /// interfaces, because dispatch IDs are scoped to each interface.
    /// </summary>
    [TypeLibType(4304)]
    [Guid("79C14007-2DCF-4653-A647-97D480B690E0")]
    [ComImport]
    public interface _clsSELTAVOTaxStampItem
    {
        [DispId(0x60030005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
    }

    /// <summary>
    /// A read-only collection as shown: it has no Add, Remove or GetObjects, only Count, Item and
    /// enumeration.
    /// </summary>
    [TypeLibType(4304)]
    [Guid("F84C7D42-D97F-4F95-A9B5-68D73BF920EE")]
    [DefaultMember("Item")]
    [ComImport]
    public interface _clsSELTAVOTaxStampItems : IEnumerable
    {
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030006)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        /// <summary>
        /// DispId 0 is DISPID_VALUE, which matches DefaultMember("Item"), so late-bound callers
        /// reach Item as the collection's default. The other collections here give Item 0x60030008,
        /// so they have no default member.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxStampItem Item([In, Out] ref int plngIndex);
        /// <summary>
        /// TypeLibFunc 0x40 is the hidden flag, so type-library browsers hide this member, but
        /// foreach still reaches it through DISPID_NEWENUM.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// This interface has the same shape as _clsSELTAVOTaxStampDenoms, with the same DispIds from
    /// 0x60030002 to 0x60030008, but Add and Item exchange clsSELTAVOTaxStamp.
    /// </summary>
    [TypeLibType(4304)]
    [Guid("C4FD53D2-B048-403A-A68D-62CC75A4C15E")]
    [ComImport]
    public interface _clsSELTAVOTaxStamps : IEnumerable
    {
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// These are the same by-ref collection arguments as in the other GetObjects. Omitting the
        /// optional flag sends false.
        /// </summary>
        [DispId(0x60030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), In, Out] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [DispId(0x60030005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxStamp Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStamp pobjTaxStamp);
        [DispId(0x60030006)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        /// <summary>
        /// The attribute order differs from the other interfaces but has no effect. Only the
        /// declaration order of the methods affects the slot layout.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030007)]
        short Remove([In, Out] ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxStamp Item([In, Out] ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// This interface matches _clsSELTAVOTaxStampDenom without the lngObjectID property, so every
    /// DispId sits two lower. For example, LoadObject is 0x60030007 here and 0x60030009 there.
    /// </summary>
    [Guid("23F1A424-8BF9-462C-98D8-51B6BB150F97")]
    [TypeLibType(4304)]
    [ComImport]
    public interface _clsSELTAVOTaxType
    {
        /// <summary>
        /// The same In/Out contract applies: the id variable passed in may be overwritten by the
        /// callee.
        /// </summary>
        [DispId(0x60030007)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x60030008)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x60030009)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool SaveObject();
        [DispId(0x6003000a)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool RemoveObject();
        [DispId(0x6003000b)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool RestoreObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000c)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000d)]
        bool LockObject();
        [DispId(0x6003000e)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool UnlockObject();
        [DispId(0x6003000f)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool ObjectIsValid();
        [DispId(0x60030010)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030011)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        void ReferenceObject();
        /// <summary>
        /// The Recordset is passed by ref as an interface, as in FillATaxStampDenom, so the
        /// caller's reference may be replaced.
        /// </summary>
        [DispId(0x60030015)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool FillATaxType([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }

    /// <summary>
    /// Collection of clsSELTAVOTaxType, laid out like the other editable collections here, with
    /// GetObjects, ListProperties, Add, Count, Remove, Item and a hidden enumerator.
    /// </summary>
    [Guid("386E304B-9621-44D2-8B5C-207F1E0160F5")]
    [TypeLibType(4304)]
    [ComImport]
    public interface _clsSELTAVOTaxTypes : IEnumerable
    {
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), In, Out] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        /// <summary>
        /// The type passed to Add must be clsSELTAVOTaxType. The marshaller passes it as an
        /// interface pointer, and the object Add returns is wrapped again for .NET.
        /// </summary>
        [DispId(0x60030005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxType Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxType pobjTaxType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030006)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030007)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(0x60030008)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxType Item([In, Out] ref int plngIndex);
        /// <summary>
        /// As in the other collections, the returned IEnumVARIANT is wrapped as a .NET IEnumerator,
        /// and each element arrives as an object that the caller casts.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
