/*
 * Declares the COM interfaces that .NET code uses to call an inventory component's transaction,
 * item, license, manufacturer and message objects. No member has a managed body. Each is marked
 * InternalCall, so the runtime forwards every call to the COM object behind the interface:
 * early-bound through the vtable, or late-bound through IDispatch using the DispId. Single-object
 * interfaces load, save, lock and inspect one record, the transaction one over a passed ADODB
 * connection. The item and manufacturer collections are filled by GetObjects from selection and
 * sequence objects, and every collection offers Add, Count, Item, Remove and a COM enumerator. All
 * state lives in the COM objects, not in these declarations.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// Method order in this interface is its vtable order, because the flags in TypeLibType mark it
    /// as a dual interface. Reordering, inserting or removing members makes early-bound calls land
    /// on the wrong slot, so change declarations only to match the type library exactly.
    /// </summary>
    [ComImport]
    [Guid("0B847218-A307-4EFD-8543-E6B66FCBED05")]
    [TypeLibType((short)4304)]
    public interface _clsSELTAVOItemInventoryTrans
    {
        /// <summary>
        /// DispIds must equal the ones in the type library, or late-bound calls fail or reach a
        /// different method. The same applies to every member below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809378)]
        bool LoadObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn, [In, Out] ref int plngObjId);
        
        /// <summary>
        /// SaveObject takes the connection by ref with In and Out, so when it returns the caller's
        /// connection variable may hold whatever reference the COM side placed in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809379)]
        bool SaveObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);
        
        /// <summary>
        /// SaveObject2 shares SaveObject's signature but has its own DispId. Keep the two distinct
        /// when editing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809380)]
        bool SaveObject2([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Connection pcnn);
        
        /// <summary>
        /// These methods have no PreserveSig, so a failing HRESULT from the COM object is raised as
        /// an exception. The bool that comes back is the method's own result, not the call status.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809381)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809382)]
        bool UnlockObject();
        
        /// <summary>
        /// A bool return on a COM interface method is marshalled as VARIANT_BOOL by default.
        /// Changing it to int, or adding a different MarshalAs, changes the signature the COM
        /// object expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809383)]
        bool ObjectIsValid();
        
        /// <summary>
        /// DebugPrint returns a BSTR, which the interop layer converts to a managed string and
        /// frees, so callers do no cleanup.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809384)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809385)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809386)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809387)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809388)]
        void ReferenceObject();
    }

    /// <summary>
    /// This collection can be used with foreach through the hidden DISPID_NEWENUM member below.
    /// </summary>
    [ComImport]
    [TypeLibType((short)4304)]
    [Guid("66ED5764-F174-4280-9E24-CE823722B623")]
    public interface _clsSELTAVOItems : System.Collections.IEnumerable
    {
        /// <summary>
        /// This collection's DispIds restart at 1610809346, the same number DebugPrint uses on the
        /// manufacturers and messages collections. This is allowed because a DispId only has to be
        /// unique within one interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// The optional last flag records false as its default, so a caller that leaves it out
        /// still passes a bool by ref, holding false, to the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The scanned-unit argument is a 16-bit short, so a value above 32767 cannot be passed
        /// without overflow on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        bool GetObjectsWithScancode([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out] ref short pintScannedUnit, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        bool GetObjectsForManBrandReport([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// ListProperties returns a COM interface pointer wrapped in a runtime callable wrapper.
        /// Callers that need the COM object released promptly can call Marshal.ReleaseComObject on
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        short NumAttributes();
        
        /// <summary>
        /// AttributeProperties returns nothing, so any output comes back only through its two
        /// by-ref arguments, the ID string and the property object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// Add takes the item by ref and also returns an item. After the call, both the variable
        /// passed in and the return value may refer to whatever the COM side chose.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItem Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        int Count();
        
        /// <summary>
        /// Remove takes an int index but returns a short. Widening either side breaks the
        /// marshalled signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        short Remove([In, Out] ref int plngIndex);
        
        /// <summary>
        /// Item takes the index by ref, so an index variable passed in can come back changed. Pass
        /// a copy if a loop counter must not move.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOItem Item([In, Out] ref int plngIndex);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, and TypeLibFunc 64 hides the member from browsers. The
        /// custom marshaler turns the COM IEnumVARIANT into an IEnumerator. It must stay declared
        /// with 'new', because it shadows IEnumerable.GetEnumerator with the COM-backed version.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        void RemoveAll();
        
        /// <summary>
        /// The lowercase name getUDAs is the name late-bound callers look up through
        /// IDispatch.GetIDsOfNames, so renaming it breaks lookup by name even though the DispId
        /// stays.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        bool getUDAs([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);
        
        /// <summary>
        /// SortbyUDAName returns nothing, and the collection keeps no managed list, so the new
        /// order can only be seen through Item or the enumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        void SortbyUDAName();
    }

    /// <summary>
    /// Each property appears as a get_/set_ pair. Each pair shares one DispId, which COM
    /// distinguishes by invoke kind (get or put). The SpecialName attribute lets the pair surface
    /// as a property.
    /// </summary>
    [ComImport]
    [Guid("85F9EF19-101D-4895-8111-424C871234EA")]
    [TypeLibType((short)4304)]
    public interface _clsSELTAVOLicense
    {
        /// <summary>
        /// The DispIds of strLMServer, strDBServer and strDBName count down from 1745027077 to
        /// 1745027075 as the declarations go on. Each getter must keep exactly the DispId of its
        /// setter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027077)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strLMServer();
        
        /// <summary>
        /// The setter takes the new value by ref, so the caller's string may be changed by the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027077)]
        void set_strLMServer([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027076)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strDBServer();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027076)]
        void set_strDBServer([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027075)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strDBName();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(1745027075)]
        void set_strDBName([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// ValidateKey takes the key by ref with In and Out, so the string variable passed in can
        /// be rewritten by the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        bool ValidateKey([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrKey);
        
        /// <summary>
        /// DateTime passed by ref is marshalled as an OLE DATE in both directions, so the expiry
        /// variable can carry a value back. The DispIds here jump from 1610809351 to 1610809358, so
        /// a new member's number cannot be inferred from its neighbours.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        bool CheckLicenseKey([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrLevel, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrKey, [In, Out] ref DateTime pdteExpired);
    }

    /// <summary>
    /// Unlike the transaction class, these load and save methods take no connection argument.
    /// </summary>
    [ComImport]
    [Guid("5AA9262B-FF0F-4CC6-97D8-D6316E1F1C6A")]
    [TypeLibType((short)4304)]
    public interface _clsSELTAVOManufacturer
    {
        /// <summary>
        /// AttributeValue returns a VARIANT, so the caller receives an object that needs casting to
        /// the expected type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object AttributeValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// This NumAttributes takes an optional attribute ID, while the collections' NumAttributes
        /// take no argument. Each interface must keep its own signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        short NumAttributes([In, Out, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        bool LoadObject([In, Out] ref int plngObjId);
        
        /// <summary>
        /// GetObject takes a code string where LoadObject takes a 32-bit ID. Both take their
        /// argument by ref and report success as a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        bool RemoveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        bool RestoreObject();
        
        /// <summary>
        /// Deleted takes a bool by ref and returns a bool. It is declared apart from isDeleted,
        /// which takes no argument, and the two must not be merged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        bool Deleted([In, Out] ref bool pblnDelete);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        bool isNewObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809371)]
        void ReferenceObject();
        
        /// <summary>
        /// FillAManufacturer takes an ADODB Recordset by ref, so the recordset variable can point
        /// at a different object once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        bool FillAManufacturer([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// HasBrandsInIt jumps to DispId 1610809376 after 1610809372 on FillAManufacturer. The gap
        /// must stay, because late-bound callers get the number from the type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809376)]
        bool HasBrandsInIt();
    }

    /// <summary>
    /// TypeLibType 4304 is 0x10D0, the sum of the TypeLibTypeFlags FDispatchable (0x1000),
    /// FNonExtensible (0x80), FDual (0x40) and FHidden (0x10). Every interface here carries this
    /// same value.
    /// </summary>
    [ComImport]
    [Guid("2A4EAB4C-2EAC-41CE-9CD6-AFE328F6080A")]
    [TypeLibType((short)4304)]
    public interface _clsSELTAVOManufacturers : System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        short NumAttributes();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// Add returns a manufacturer interface. Count and Item report only what the COM object
        /// stores, since nothing on the managed side keeps a list.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOManufacturer Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOManufacturer pobjManufacturer);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        int Count();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        short Remove([In, Out] ref int plngIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOManufacturer Item([In, Out] ref int plngIndex);
        
        /// <summary>
        /// Attribute order differs from the other collections, but the DispId of -4 and the
        /// marshaler are what matter. Keep both, or foreach stops working.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        new System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Each message object offers DebugPrint and one string property, and is what the messages
    /// collection's Add, Item and enumerator hand back.
    /// </summary>
    [ComImport]
    [Guid("88031AC5-4F48-409F-90A5-5C16D2310DB4")]
    [TypeLibType((short)4304)]
    public interface _clsSELTAVOMessage
    {
        /// <summary>
        /// DispId 1610809350 is also used by RemoveAll on the messages collection. The two do not
        /// clash because they belong to different interfaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// strDescription is declared as a real C# property, so callers use property syntax. Its
        /// setter marks the value In only, so, unlike the license setters, the caller's string is
        /// never written back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        string strDescription { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// DefaultMember("Add") matches DispId 0 on Add. Late-bound callers using the default member
    /// therefore invoke Add, not an indexer.
    /// </summary>
    [ComImport]
    [TypeLibType((short)4304)]
    [Guid("F226B03A-A0E7-4EF5-8552-252D4CCF525A")]
    [DefaultMember("Add")]
    public interface _clsSELTAVOMessages : System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// DispId 0 makes this the default member. Giving another member DispId 0, or renumbering
        /// this one, changes what default access calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOMessage Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pobjMessage);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        int Count();
        
        /// <summary>
        /// Remove takes the index by ref, so, as with Item, the variable passed in can be changed
        /// by the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        short Remove([In, Out] ref int plngIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOMessage Item([In, Out] ref int plngIndex);
        
        /// <summary>
        /// foreach over a _clsSELTAVOMessages variable calls this member, which asks the COM object
        /// for its enumerator. Each element arrives typed as object and needs a cast to
        /// clsSELTAVOMessage.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc((short)64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// This RemoveAll returns short, whereas _clsSELTAVOItems.RemoveAll returns void. Each must
        /// keep its own signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        short RemoveAll();
    }
}
