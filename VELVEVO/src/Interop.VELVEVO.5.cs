/*
 * Declares managed definitions of four COM interfaces so .NET code can call COM objects through
 * them. None of the members has a managed body: the runtime routes each call to the COM object's
 * vtable, and the DispId on each member serves late-bound IDispatch callers. Two interfaces
 * describe single records. The other two describe collections whose Add and Item return the
 * matching record's coclass type and whose GetEnumerator lets foreach walk the contents. Most
 * arguments are ref and marked In and Out, so the COM side can write new values back into the
 * caller's variables.
 */
namespace VELVEVO
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid binds the interface to the COM interface of that IID. Declaration
    /// order is vtable order, so inserting, removing or reordering members would send early-bound
    /// calls to the wrong slot even though the DispIds still match.
    /// </summary>
    [ComImport, Guid("F1A010F2-803D-40CE-9568-19C3EDDB63CC"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOComboItemComponent
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime marks a method the runtime implements by
        /// forwarding to COM, and the same pair repeats on the methods below. No member uses
        /// PreserveSig, so a failing HRESULT surfaces as a COMException rather than as a false
        /// return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000a)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// Both items are interface pointers passed by reference, so after the call either caller
        /// variable may hold a different object than the one passed in.
        /// </summary>
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjComboItem, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjComponentItem);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000c)]
        bool SaveObject();
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030010)]
        bool LockObject();
        [DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030012)]
        bool ObjectIsValid();
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// MarshalAs Struct on an object return means a VARIANT comes back and is converted to the
        /// matching managed value; an empty VARIANT arrives as null.
        /// </summary>
        [DispId(0x60030014)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object AttributeValue([In, Out] ref short pintID);
        [DispId(0x60030015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short NumAttributes();
        /// <summary>
        /// The result arrives only through pobjProperty, which the COM side may replace. pintID is
        /// a 16-bit short, the same type NumAttributes returns.
        /// </summary>
        [DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030017)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030018)]
        bool isDeleted();
        [DispId(0x60030019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isReadOnly();
        [DispId(0x6003001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
        /// <summary>
        /// The ADODB.Recordset crosses as a COM interface pointer by reference, so callers need the
        /// ADODB interop types and should reread their variable after the call.
        /// </summary>
        [DispId(0x6003001b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillAComboItemComponent([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// This DispId skips several values after the previous member; the dispatch numbers need
        /// not be consecutive, but the vtable slot still follows declaration order.
        /// </summary>
        [DispId(0x6003001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }

    /// <summary>
    /// Extending IEnumerable lets foreach run over the collection; the runtime satisfies it through
    /// the DispId -4 member declared last.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("7B0811AC-7FEC-40B8-8C16-83997BFA8F93")]
    public interface _clsSELTAVOComboItemComponents : System.Collections.IEnumerable
    {
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// All three parameters are Optional, so C# callers of this COM interface may omit them;
        /// pblnLoadReferenceKeys then goes across as false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030003)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface), Optional] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface), Optional] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030004)]
        bool getItemComponents([In, Out] ref int plngItemOID);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60030005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOProperties ListProperties();
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short NumAttributes();
        [DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// Callers that need the stored element should keep the returned reference, because the
        /// signature does not promise it is the object passed in.
        /// </summary>
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOComboItemComponent Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOComboItemComponent pobjComboItemComponent);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030009)]
        int Count();
        /// <summary>
        /// Remove and Item take the position as a 32-bit int by reference, matching the int from
        /// Count, while Remove answers with a 16-bit short.
        /// </summary>
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000b)]
        clsSELTAVOComboItemComponent Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard new-enum dispatch id, and TypeLibFunc 0x40 hides the member
        /// from type browsers. The custom marshaler wraps the enumerator the COM object returns in
        /// a managed IEnumerator. Its assembly name carries a fixed version and key token, so that
        /// assembly must resolve at run time.
        /// </summary>
        [DispId(-4), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        System.Collections.IEnumerator GetEnumerator();
    }
    /// <summary>
    /// This record interface has the same lifecycle members as the combo item component. Its
    /// GetObject takes a single string, and it ends with two properties instead of SaveToBackup.
    /// </summary>
    [ComImport, Guid("886F94B3-3440-4DCA-9E87-632BF0C77B80"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOCompany
    {
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// pstrName crosses as a BSTR: a null string is passed as a null BSTR, and the COM side may
        /// hand back a different string in the same variable.
        /// </summary>
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        [DispId(0x60030015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        [DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        [DispId(0x60030017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x60030018), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030019)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001a)]
        bool ObjectIsValid();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001b)]
        string DebugPrint();
        [DispId(0x6003001c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isChanged();
        [DispId(0x6003001d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isDeleted();
        [DispId(0x6003001e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isReadOnly();
        [DispId(0x6003001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030020)]
        bool FillACompany([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// The getter and setter share one DispId, and IDispatch callers distinguish them by
        /// invocation kind, property get versus put. The setter is marked In only, so nothing is
        /// written back. These accessors follow every method, so they take the last vtable slots
        /// and must stay there.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        VELVEVO.clsSELTAVOMessages mcdrMessages { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// The setter follows the same pattern as the messages property, taking a plain 32-bit
        /// value In only and returning nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027302)]
        int lngObjectID { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In] set; }
    }

    /// <summary>
    /// The lifecycle members match the combo item component's, in the same order and with the same
    /// DispId pattern, but GetObject takes one string instead of two item objects.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("2F6AF93A-6C9B-4FAD-8DC8-14CF614B50C4")]
    public interface _clsSELTAVOCreditReason
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030009)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// pstrDescription is a BSTR passed by reference, so the COM side may replace the caller's
        /// string.
        /// </summary>
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000b)]
        bool SaveObject();
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000d)]
        bool RestoreObject();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LockObject();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        [DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030012)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isChanged();
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030015)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030016)]
        void ReferenceObject();
        [DispId(0x60030017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillACreditReason([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// Like the combo item component's version, this takes its bool flag by reference and sits
        /// after a gap in the DispId sequence.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001b)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }

    /// <summary>
    /// This collection has the same shape as the combo item component collection, minus
    /// getItemComponents, NumAttributes and AttributeProperties, so every DispId after DebugPrint
    /// is lower here.
    /// </summary>
    [TypeLibType((short) 0x10d0), Guid("75CEBB98-C645-4A1B-9DBF-D677C9938D7A"), ComImport]
    public interface _clsSELTAVOCreditReasons : System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Only pblnLoadReferenceKeys is Optional here, defaulting to false. pcolSelections and
        /// pcolSequences carry no Optional marker, so C# callers must supply both, unlike the combo
        /// item component collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030003)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        /// <summary>
        /// Add takes the credit reason by reference and returns the same coclass type. Keep the
        /// returned reference rather than assuming it is the argument.
        /// </summary>
        [DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOCreditReason Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCreditReason pobjCreditReason);
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030007)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        clsSELTAVOCreditReason Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The declaration matches the enumerator of the combo item component collection: DispId
        /// -4, hidden, and the same custom marshaler turning the COM enumerator into an IEnumerator
        /// for foreach.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(0x40), DispId(-4)]
        System.Collections.IEnumerator GetEnumerator();
    }
}
