/*
 * Declares managed COM interop bindings for four dual dispatch interfaces of a COM component:
 * single customer item pricing objects, their collection, customer collections and single delivery
 * route objects. No member has a managed body; the runtime forwards each call to the COM object
 * behind the interface. On the way it converts strings to BSTR, bool to VARIANT_BOOL, decimal to
 * CURRENCY and object to VARIANT, and copies In/Out ref arguments back into the caller's variables
 * after the call. The collection interfaces hand out single-object interfaces through Add and Item
 * and expose a hidden enumerator so foreach works. Warning 1591 is turned off because none of
 * these public members carry XML documentation.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    /// <summary>
    /// ComImport means the runtime never creates this type itself. The GUID is the interface ID it
    /// requests through QueryInterface, so it must match the registered type library exactly, or
    /// casting a COM object to this interface throws InvalidCastException. With no InterfaceType
    /// attribute the interface is treated as dual, so calls bind through vtable slots in
    /// declaration order. Reordering, inserting or removing members shifts every later slot and
    /// calls the wrong native method.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8E6E8B3-E549-4CBF-9043-003948BF1EFB")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOCustomerItemPricing
    {
        /// <summary>
        /// The result is a VARIANT unmarshaled to object, so its managed type depends on what the
        /// COM side stores: VT_I4 arrives as a boxed int, VT_BSTR as a string, VT_EMPTY as null.
        /// pstrID is In/Out, so it must be a string variable, and anything the COM side writes into
        /// it replaces the caller's value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809379)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        object AttributeValue([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// The optional ref argument may be left out from C#, and the value from
        /// DefaultParameterValue is sent instead. The count comes back as a 16-bit short, so it can
        /// never exceed 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809380)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short NumAttributes([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue("")] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// Nothing is returned directly; the result arrives through pobjProperty, which is
        /// marshaled as an interface pointer in both directions, so the caller passes a variable
        /// and reads it after the call. Failures surface as a COMException raised from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809381)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AttributeProperties([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// The bool result is a VARIANT_BOOL produced by the method itself, separate from the
        /// HRESULT; a failed HRESULT throws rather than returning false. pcnn is optional and
        /// carries IDispatchConstant, so leaving it out sends a DispatchWrapper around null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809382)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface), System.Runtime.CompilerServices.IDispatchConstantAttribute()] ref ADODB.Connection pcnn);
        
        /// <summary>
        /// Argument order here is customer, item, tax stamp, unit, while NewCustomerItemPricing
        /// takes item, tax stamp, customer, unit, so the same variables cannot be passed
        /// positionally to both. All four are In/Out, so each caller variable may be rewritten when
        /// the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809383)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngCustomerOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngItemOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit);
        
        /// <summary>
        /// The optional connection is handled as in LoadObject. It is passed by reference, so the
        /// caller's variable holds whatever reference the COM side leaves there afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface), System.Runtime.CompilerServices.IDispatchConstantAttribute()] ref ADODB.Connection pcnn);
        
        /// <summary>
        /// Takes no arguments, so it works on state the COM object already holds; the outcome is
        /// reported only through the VARIANT_BOOL result, and errors arrive as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809385)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RemoveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809386)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RestoreObject();
        
        /// <summary>
        /// pblnDelete is an In/Out bool marshaled as VARIANT_BOOL. A true sent from C# arrives as
        /// -1, and any nonzero value written back reads as true. This flag is separate from the
        /// bool result of the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809387)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);
        
        /// <summary>
        /// Like UnlockObject, it takes no arguments and returns a VARIANT_BOOL, so nothing in the
        /// managed call says what is locked beyond the COM object it is called on.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool LockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809389)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool UnlockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809390)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ObjectIsValid();
        
        /// <summary>
        /// The marshaler copies the BSTR result into a managed string and frees the native BSTR; a
        /// null BSTR comes back as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809391)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string DebugPrint();
        
        /// <summary>
        /// isChanged, isDeleted, isReadOnly and isNewObject look like properties but are declared
        /// as methods with their own vtable slots, so C# calls need parentheses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809393)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isDeleted();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809394)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isReadOnly();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809395)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isNewObject();
        
        /// <summary>
        /// Returns void, so the only sign of failure is an exception from a failed HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReferenceObject();
        
        /// <summary>
        /// The recordset travels In/Out as an interface pointer, and the caller's variable may
        /// point to a different ADODB.Recordset after the call. Code should read from that variable
        /// after the call, not from a copy taken earlier.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809397)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FillACustomerItemPricing([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// The signature matches FillACustomerItemPricing exactly, but the DispId and vtable slot
        /// differ, so the two can be told apart only by which member is called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809398)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FillACustomerItemPricingWithRef([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// pblnNewObject is In/Out, so it carries a flag in and may return a changed one. DispIds
        /// need not be consecutive; they only have to match the type library.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809402)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
        
        /// <summary>
        /// pcurPrice is marshaled as COM CURRENCY, a 64-bit integer scaled by 10,000. A price of
        /// 12.5 travels as 125000, so at most four decimal places survive and the magnitude is
        /// limited to about 922 trillion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809411)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool NewCustomerItemPricing([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngItemOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngCustomerOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurPrice);
    }
    
    /// <summary>
    /// Extends IEnumerable so foreach over the COM collection compiles. The GUID and vtable-order
    /// rules are the same as for the single-object interface. Its DispIds start lower than those of
    /// that interface because each interface has its own DispId scope.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3E53D33A-BC4D-4597-B34D-ED9DE5DBB38C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOCustomerItemPricings : System.Collections.IEnumerable
    {
        /// <summary>
        /// DebugPrint of _clsSELTAVOCustomers uses the same DispId 1610809346 without conflict,
        /// because a DispId is resolved against a single interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string DebugPrint();
        
        /// <summary>
        /// Both collections are required, but pblnLoadReferenceKeys may be omitted and then
        /// defaults to false. All three are passed by reference, so the caller's collection
        /// variables may point to different objects afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObjects([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The key is a ref int here, while GetObjectsByItemOID takes it as a VARIANT object, so
        /// the two calls need differently typed variables.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObjectsForGridByItemOID([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngItemOID);
        
        /// <summary>
        /// plngItemOID is an object marshaled as VARIANT in both directions. A boxed int goes out
        /// as VT_I4, and the value read back may be a different boxed type than the one passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObjectsByItemOID([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object plngItemOID);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper typed as
        /// VELVEVO.clsSELTAVOProperties, so no cast is needed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Unlike NumAttributes on the single-object interface, this one takes no identifier and
        /// cannot be given one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short NumAttributes();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AttributeProperties([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// The object is passed In/Out by reference and an object is also returned, so a result can
        /// come back through either the return value or the rewritten argument.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOCustomerItemPricing Add([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOCustomerItemPricing pobjCustomerItemPricing);
        
        /// <summary>
        /// Declared as a method, so it is called as Count(). It returns a 32-bit int, while Remove
        /// reports through a 16-bit short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Count();
        
        /// <summary>
        /// plngIndex is In/Out, so the index variable itself may change during the call. The short
        /// result is a separate value from the bool results that RemoveAll and the other members
        /// return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RemoveAll();
        
        /// <summary>
        /// Like the other optional connections, an omitted argument is sent as a DispatchWrapper
        /// around null, and a supplied one may be replaced when the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveAll([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface), System.Runtime.CompilerServices.IDispatchConstantAttribute()] ref ADODB.Connection pcnn);
        
        /// <summary>
        /// The index is a ref int, so it must be a variable and may be rewritten, unlike Item on
        /// _clsSELTAVOCustomers, which takes an In-only VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOCustomerItemPricing Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, the standard COM enumerator member. The custom marshaler
        /// wraps the returned IEnumVARIANT in a managed IEnumerator, so foreach yields each VARIANT
        /// as an object that must be cast to the item interface. The new modifier hides
        /// IEnumerable.GetEnumerator. The marshaler's assembly name is split across two string
        /// literals that join into one full name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers" +
            ", Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// The CURRENCY result converts to decimal with at most four decimal places; a native value
        /// of 125000 arrives as 12.5. All three keys are In/Out and may be rewritten.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        decimal GetPrice([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngCustomerOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit);
        
        /// <summary>
        /// Takes the same three keys in the same order as GetPrice, plus the price, so a value read
        /// with GetPrice can be written back with matching arguments. pcurPrice is limited to
        /// CURRENCY precision, so 1.23456 cannot keep its fifth decimal place.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SavePrice([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngCustomerOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurPrice);
        
        /// <summary>
        /// Takes only a unit and a tax stamp key, in that order, which reverses GetPrice's tax
        /// stamp then unit order, and it has no customer key. The result is CURRENCY as well.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        decimal getCustomerItemPricing([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pUnit, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID);
        
        /// <summary>
        /// Takes the same three keys as GetPrice but returns a BSTR, which the marshaler turns into
        /// null when the COM side returns a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string GetCustomerItemNumber([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngTaxStampOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngCustomerOID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit);
    }
    
    /// <summary>
    /// Enumerable collection interface under its own GUID; the declaration order again fixes the
    /// vtable slots, so members must not be reordered.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("35EE20F6-DE9E-408D-819A-9F752E7FE584")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOCustomers : System.Collections.IEnumerable
    {
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string DebugPrint();
        
        /// <summary>
        /// All three arguments are optional here: both collections default to null and the flag to
        /// false, so GetObjects() with no arguments is legal from C#. The pricing collection's
        /// GetObjects, by contrast, requires both collections.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObjects([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(null), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(null), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Takes the same selection and sequence pair as GetObjects, but both are required and the
        /// result is a BSTR string instead of a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string Fetch([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOProperties ListProperties();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short NumAttributes();
        
        /// <summary>
        /// The attribute is identified here by a 16-bit short, not by a string as in the other two
        /// AttributeProperties declarations, so an identifier from one interface cannot be passed
        /// to the other unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AttributeProperties([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// As with the pricing collection's Add, the object goes In/Out by reference and an object
        /// is also returned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOCustomer Add([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOCustomer pobjCustomer);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Count();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        
        /// <summary>
        /// plngIndex is an In-only VARIANT, not a ref int: a boxed int goes out as VT_I4 and a
        /// string as VT_BSTR, and the caller's value is never rewritten.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        VELVEVO.clsSELTAVOCustomer Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object plngIndex);
        
        /// <summary>
        /// Same DISPID_NEWENUM enumerator and custom marshaler as on the pricing collection;
        /// foreach yields objects that must be cast to the customer interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers" +
            ", Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Takes the same argument pair as Fetch but returns void, so failure shows only as a
        /// COMException from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Load([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences);
        
        /// <summary>
        /// pobjUDA is In/Out by reference, so the COM side may fill or replace the object in the
        /// caller's variable; the bool result is reported separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool getUDAs([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDA pobjUDA);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so it acts only on the items the collection
        /// already holds, and errors arrive as exceptions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SortbyUDAName();
    }
    
    /// <summary>
    /// Single-object interface with a smaller member set than the pricing one: it has no connection
    /// arguments and no isNewObject, and it looks objects up by string. The same GUID and
    /// vtable-order rules apply.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("4B8C9476-8B52-42B5-A524-362AABE73038")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVODeliveryRoute
    {
        /// <summary>
        /// Unlike the pricing LoadObject there is no optional connection, so only the In/Out id is
        /// passed and it may be rewritten.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId);
        
        /// <summary>
        /// The lookup value is a BSTR passed In/Out, so the caller's string variable may come back
        /// changed; a null string is sent as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);
        
        /// <summary>
        /// Has no connection parameter, unlike SaveObject on the pricing interface, so a call
        /// cannot choose a connection.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RemoveObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RestoreObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool LockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool UnlockObject();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ObjectIsValid();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string DebugPrint();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isDeleted();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isReadOnly();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReferenceObject();
        
        /// <summary>
        /// The recordset is passed In/Out by reference as in FillACustomerItemPricing, so the
        /// caller's variable may hold a different recordset after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809369)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool FillADeliveryRoute([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// Same In/Out flag as the pricing SaveToBackup; its DispId belongs to this interface's own
        /// scope.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
    }
}
#pragma warning restore 1591
