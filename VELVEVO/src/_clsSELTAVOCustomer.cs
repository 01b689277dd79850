/*
 * Gives .NET code typed access to a customer object implemented in COM. Code holding that object
 * casts it to this interface, and each call goes through the runtime-callable wrapper to the
 * native implementation. Data moves both ways: through return values, and through In/Out ref
 * parameters that the native side may overwrite. Related objects cross as COM interface pointers
 * that refer to the same live objects, not copies. These include an ADODB recordset and the other
 * VELVEVO interface types. Nothing declared here enforces an order of calls between members.
 */
namespace VELVEVO {
    /// <summary>
    /// Declares the dual COM interface for a customer record, with the GUID the type library uses
    /// to identify it. Because the interface is dual, callers bind through its vtable, so the order
    /// of members here must match the library's order. Reordering, inserting or removing a member
    /// sends calls to the wrong slot without any compile-time error.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("9C1AC709-33A7-4971-9006-D12E01A23EA6")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOCustomer {
        
        /// <summary>
        /// InternalCall with no body means the runtime forwards the call to the COM object. Each
        /// DispId must stay equal to the library's value so late-bound callers reach the same
        /// member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809408)]
        bool LoadObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngObjId);
        
        /// <summary>
        /// Like LoadObject, it takes its int by reference in both directions, so the native side
        /// can change the caller's variable. Read the variable again after the call. PreserveSig is
        /// not set, so a failing HRESULT is thrown as a COMException, and the bool is only the
        /// method's retval.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809409)]
        bool GetObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngNum);
        
        /// <summary>
        /// The name crosses as a BSTR. Because it is ref, the native side can hand back a different
        /// string, which the marshaler copies into a new managed string and assigns to the caller's
        /// variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809410)]
        bool GetObjectByName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName);
        
        /// <summary>
        /// Takes no arguments, so it works only on state the native object already holds. A false
        /// return and a thrown COMException are separate outcomes, and callers must handle both.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809411)]
        bool SaveObject();
        
        /// <summary>
        /// No arguments; like SaveObject, it reports through a bool retval, and any failing HRESULT
        /// becomes an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809412)]
        bool RemoveObject();
        
        /// <summary>
        /// Same shape as RemoveObject, with the next consecutive DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809413)]
        bool RestoreObject();
        
        /// <summary>
        /// This differs from isDeleted further down: it takes a bool by reference and also returns
        /// a bool. The two have separate DispIds (1610809414 and 1610809424), so late-bound callers
        /// cannot use one in place of the other.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        bool Deleted([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnDelete);
        
        /// <summary>
        /// Nothing declared here pairs this with UnlockObject. If a later call throws, any matching
        /// unlock has to be placed where it still runs, such as a finally block.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809415)]
        bool LockObject();
        
        /// <summary>
        /// Takes no arguments, so it can only act on the object it is called on.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809416)]
        bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809417)]
        bool ObjectIsValid();
        
        /// <summary>
        /// The returned BSTR is copied into a managed string, and the marshaler frees the native
        /// copy, so the caller owns nothing that needs releasing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809418)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// The result comes back as a VARIANT and reaches .NET as an object whose runtime type
        /// depends on the attribute. Callers must check or convert the type before using it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809419)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object AttributeValue([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintID);
        
        /// <summary>
        /// Returns a 16-bit count, the same short type that AttributeValue and AttributeProperties
        /// use for their ids. Values therefore stay within -32768 to 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809420)]
        short NumAttributes();
        
        /// <summary>
        /// Returns nothing directly; the result comes back through pobjProperty. The native side
        /// may replace it with a different clsSELTAVOProperty pointer or leave it null, so check it
        /// after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809421)]
        void AttributeProperties([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintID, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// All three inputs are ref, so the item, unit and date variables can each change during
        /// the call. The DateTime crosses as an OLE Automation DATE, which is a double, so the
        /// value goes through that conversion in both directions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809422)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsSELTAVOSellingAllowance GetAllowance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.DateTime pdateOfSale);
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly take no arguments and report only through their bool
        /// retval. They sit at consecutive DispIds 1610809423 to 1610809425.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809423)]
        bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809424)]
        bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809425)]
        bool isReadOnly();
        
        /// <summary>
        /// It returns void, so the only sign of failure is a COMException raised from a failing
        /// HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809426)]
        void ReferenceObject();
        
        /// <summary>
        /// The recordset crosses by reference as an interface pointer, so the native side reads and
        /// may replace the caller's ADODB.Recordset variable. C# lets callers of this COM-imported
        /// interface leave out pblnLoadReferenceKeys; false is then passed through a temporary
        /// variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809427)]
        bool FillACustomer([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Its DispId, 1610809432, follows FillACustomer's 1610809427 with a gap of five. As with
        /// the later gap, the number must stay exactly as it is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809432)]
        bool SaveToBackup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnNewObject);
        
        /// <summary>
        /// Its DispId sits far past its neighbours. The gap must be kept exactly as it is, because
        /// dispatch callers look the member up by this number, not by its position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809464)]
        void objCustomerARAddedQuickPay();
        /// <summary>
        /// Properties use a separate DispId range starting at 1745027301. The getter and setter
        /// share one DispId; IDispatch tells them apart by the property-get or property-put flag on
        /// each call, not by a different number.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        int lngNum { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// Under COM interop the bool crosses as VARIANT_BOOL, where true is -1 and false is 0, and
        /// it converts to a managed bool in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027302)]
        bool blnCustomerStatus { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// The getter and setter both marshal as interface pointers, so the caller and the native
        /// object share one pricing-group object. Changes made through either reference show up
        /// through the other.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027303)]
        VELVEVO.clsSELTAVOPricingGroup objPricingGroup { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Same marshaling as objPricingGroup: assigning passes an interface pointer, not a copy of
        /// the jurisdiction.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027304)]
        VELVEVO.clsSELTAVOTaxJurisdiction objTaxJurisdiction { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// The last member, at DispId 1745027305. New members must go after it, because inserting
        /// before it would move every vtable slot that follows.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027305)]
        VELVEVO.clsSELTAVOSalesRep objSalesRep { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
    }
}
