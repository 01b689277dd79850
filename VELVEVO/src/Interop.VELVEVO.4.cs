/*
 * Declares managed views of dual COM interfaces from a type library, so .NET code can call COM
 * objects through runtime callable wrappers; nothing is implemented here, and every call crosses
 * into the COM object. Three interfaces describe collections: each is enumerable through a DISPID
 * -4 enumerator and offers Add, Count, Remove, Item and a GetObjects call that takes selection and
 * sequence objects. The other two describe single records, with parameterless load-state calls
 * such as SaveObject, RemoveObject, LockObject and UnlockObject, plus a fill from an ADODB
 * recordset. Every parameter is passed by ref with In and Out, so the callee may rewrite the
 * caller's variables.
 */
namespace VELVEVO {
    /// <summary>
    /// ComImport means the runtime supplies no implementation: it queries the COM object for the
    /// IID in the Guid attribute, so that Guid must match the type library exactly or every cast to
    /// this interface fails with InvalidCastException. InterfaceIsDual lets calls go through the
    /// vtable, so members must stay in the type library's vtable order; adding, removing or
    /// reordering declarations shifts every later slot and makes calls land on the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("B6DDD1B1-31AA-4104-8597-266E6222DE35")]
    public interface _clsSELTAVOArAdjustmentReasons : System.Collections.IEnumerable {
        /// <summary>
        /// The BStr return makes the marshaler copy the COM BSTR into a new managed string and free
        /// the original; a null BSTR comes back as a null string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Both collection arguments travel as COM interface pointers and, being ref with In and
        /// Out, may be replaced by the callee. The trailing bool is optional with a default of
        /// false, and C# lets a caller omit a ref argument only because this is a ComImport
        /// interface. The bool result is marshaled as a COM VARIANT_BOOL, where true is -1 on the
        /// COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        bool GetObjects([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper; the COM object
        /// it refers to stays alive until that wrapper is collected or explicitly released.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Because the argument is ref, after the call the caller's variable may hold a different
        /// wrapper than before, and the returned object is a separately marshaled reference of the
        /// same interface type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOArAdjustmentReason Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOArAdjustmentReason pobjARAdjustmentReason);
        
        /// <summary>
        /// The count comes back as a 32-bit int, matching a 4-byte integer on the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        int Count();
        
        /// <summary>
        /// The index is a 32-bit int passed by reference, so any value the COM side writes into it
        /// is copied back to the caller; the result is only a 16-bit short, with a range of -32768
        /// to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// The valid index range and its base are set by the COM object, not by this declaration;
        /// an index it rejects with a failing HRESULT surfaces in .NET as a COMException carrying
        /// that HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOArAdjustmentReason Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// DISPID -4 is the standard COM new-enumerator id; the custom marshaler turns the
        /// IEnumVARIANT the object hands back into a System.Collections.IEnumerator, which is what
        /// lets foreach work through the IEnumerable base. The FHidden flag only hides the member
        /// from type library browsers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Unlike the collection interfaces, this one does not extend IEnumerable, so its wrapper
    /// cannot be used in foreach; the same Guid and vtable-order rules apply.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("AE517715-5C43-472B-874A-C867DAC31230")]
    public interface _clsSELTAVOBrand {
        /// <summary>
        /// The id is a 32-bit int sent both ways, so the callee can write back into the caller's
        /// variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        bool LoadObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngObjId);
        
        /// <summary>
        /// A ref string marked BStr is sent as a freshly allocated BSTR and, on return, the
        /// possibly changed BSTR is copied back into the caller's string, so the caller sees any
        /// value the COM side wrote.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        bool GetObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName);
        
        /// <summary>
        /// SaveObject, RemoveObject and RestoreObject take no arguments, so whatever they act on
        /// must already be held inside the COM object, for example state put there by an earlier
        /// call on the same wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        bool SaveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        bool RemoveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        bool RestoreObject();
        
        /// <summary>
        /// Deleted takes a by-ref bool and returns a bool, which makes it a separate call from the
        /// parameterless isDeleted query further down.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        bool Deleted([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnDelete);
        
        /// <summary>
        /// LockObject and UnlockObject also take no arguments, so the record they apply to comes
        /// only from the object's own state.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        bool LockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        bool UnlockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        bool ObjectIsValid();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// UnmanagedType.Struct on an object return means a COM VARIANT, converted to a managed
        /// object whose runtime type follows the VARIANT type: a BSTR becomes a string, a 4-byte
        /// integer becomes an int, and an empty VARIANT becomes null, so callers must check the
        /// type before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object AttributeValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// The string argument is optional; if a caller omits it, the value from
        /// DefaultParameterValue is sent. The short result limits the reported count to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        short NumAttributes([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute("")] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// Nothing is returned; the only result is whatever the callee writes into the by-ref
        /// property object. Here the attribute is picked by a string, whereas the collection form
        /// below picks it by a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        void AttributeProperties([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly take no arguments and report state held inside the
        /// COM object as VARIANT_BOOL values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        bool isDeleted();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        bool isReadOnly();
        
        /// <summary>
        /// ReferenceObject takes nothing and returns nothing, so any effect it has stays inside the
        /// COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809369)]
        void ReferenceObject();
        
        /// <summary>
        /// The recordset is an ADODB interface pointer passed by reference, so the callee may read
        /// from it, move it or replace it; the trailing bool is optional with a default of false,
        /// as in GetObjects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        bool FillABrand([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The bool argument is passed by reference and may be rewritten by the callee as well as
        /// being read.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        bool SaveToBackup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnNewObject);
    }
    
    /// <summary>
    /// The collection counterpart of the interface above, with its own IID; besides the shared
    /// collection members it carries NumAttributes and AttributeProperties, here indexed by a short
    /// rather than named by a string.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("0A0C39B4-D086-434F-9DAF-E91CAF8458AE")]
    public interface _clsSELTAVOBrands : System.Collections.IEnumerable {
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Same parameter shape and marshaling as GetObjects on the first collection interface: two
        /// by-ref interface pointers plus an optional bool that defaults to false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        bool GetObjects([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Takes no argument, unlike the single-record NumAttributes, and returns a 16-bit count.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        short NumAttributes();
        
        /// <summary>
        /// The attribute is chosen by a by-ref short, and the result arrives only through the
        /// by-ref property object, since the method returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        void AttributeProperties([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintID, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// As with the other Add methods, the caller's variable may be replaced by the callee, and
        /// the returned wrapper is a separate marshaled reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOBrand Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOBrand pobjBrand);
        
        /// <summary>
        /// The count is returned as a 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        int Count();
        
        /// <summary>
        /// Same convention as the other Remove methods: a by-ref 32-bit index in, a 16-bit short
        /// out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// The index range is decided by the COM object; a rejected index comes back as a
        /// COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOBrand Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// Same DISPID -4 enumerator and custom marshaler as the first collection interface, which
        /// make foreach work over this collection; here the member carries no FHidden flag, which
        /// only changes how type library browsers show it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Single-record interface with its own IID; it does not extend IEnumerable and must keep its
    /// members in vtable order.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("A0B01CEE-3390-4BD5-9C4A-3A62CB3CB067")]
    public interface _clsSELTAVOBuyingAllowance {
        /// <summary>
        /// The id is a by-ref 32-bit int, so the callee may write back into the caller's variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809383)]
        bool LoadObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngObjId);
        
        /// <summary>
        /// The string goes out as a BSTR and any value the COM side stores in it is copied back to
        /// the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        bool GetObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrDescription);
        
        /// <summary>
        /// SaveObject, RemoveObject and RestoreObject take no arguments, so they act only on state
        /// already held by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809385)]
        bool SaveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809386)]
        bool RemoveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809387)]
        bool RestoreObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        bool Deleted([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnDelete);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809389)]
        bool LockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809390)]
        bool UnlockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809391)]
        bool ObjectIsValid();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Item, class and vendor travel as interface pointers, the unit as a 16-bit short, and the
        /// DateTime as an OLE Automation DATE: a double counting days and fractions of a day from a
        /// fixed epoch, so noon one day after the epoch is 1.5. A DATE has no time zone, so the
        /// DateTime that comes back carries no offset.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809393)]
        bool GetAllowance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOVendor pobjVendor, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.DateTime pdateOfSale);
        
        /// <summary>
        /// Each decimal marked Currency is sent as a COM CURRENCY, a 64-bit integer scaled by
        /// 10,000, so 12.5 travels as 125000 and only four fraction digits survive; a value beyond
        /// its range of about 922 trillion either way cannot be converted. All nine arguments are
        /// ref with In and Out, so the signature does not show which are inputs and which are
        /// results.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809394)]
        bool GetUnitPrice([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitPrice, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurDiscount, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngFreeQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintFreeUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrComment);
        
        /// <summary>
        /// Nothing is returned; every result arrives through the by-ref quantity, unit and item
        /// arguments, which the callee may overwrite.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809395)]
        void GetFreeItem([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngFreeQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintFreeUnit);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809397)]
        bool isDeleted();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809398)]
        bool isReadOnly();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809399)]
        void ReferenceObject();
        
        /// <summary>
        /// Takes only the by-ref ADODB recordset, with no optional bool, unlike FillABrand.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        bool FillABuyingAllowance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// Same single-recordset signature as the fill above; the recordset is passed by reference,
        /// so the callee may move or replace it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809401)]
        bool FillAGridRow([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// The bool is passed by reference and may be changed by the callee.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809405)]
        bool SaveToBackup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnNewObject);
    }
    
    /// <summary>
    /// Collection interface for the buying allowance records; on top of the shared collection
    /// members it adds a grid fetch and two fetches keyed by a number.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("186A9418-2781-434C-BC26-EA02770D24A6")]
    public interface _clsSELTAVOBuyingAllowances : System.Collections.IEnumerable {
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Two by-ref interface pointers and an optional bool that defaults to false, as in the
        /// other GetObjects methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        bool GetObjects([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Takes exactly the same parameters as GetObjects, so a caller can pass the same selection
        /// and sequence objects to either call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        bool GetObjectsForGrid([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The number is sent as a by-ref 32-bit int, whereas the next method takes its number as a
        /// BSTR string; both may be rewritten by the callee.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        bool GetObjectsWhatByNumber([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngNum);
        
        /// <summary>
        /// The string is marshaled as a BSTR and copied back after the call, so the caller sees any
        /// change the COM side makes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        bool GetObjectsWhoByNumber([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrNum);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// The caller's variable may be replaced by the callee, and the result is a separately
        /// marshaled wrapper of the same interface type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOBuyingAllowance Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOBuyingAllowance pobjBuyingAllowance);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        int Count();
        
        /// <summary>
        /// By-ref 32-bit index in, 16-bit short out, matching the other Remove methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// The COM object decides which indexes are valid; a failing HRESULT becomes a COMException
        /// on the .NET side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOBuyingAllowance Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// The DISPID -4 member and its custom marshaler turn the COM IEnumVARIANT into an
        /// IEnumerator, so foreach works over this collection, and FHidden keeps the member out of
        /// type library browsers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        System.Collections.IEnumerator GetEnumerator();
    }
}
