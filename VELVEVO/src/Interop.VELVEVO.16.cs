/*
 * Declares managed views of five COM interfaces so .NET code can call objects implemented in a COM
 * type library; no method has a managed body, and the runtime marshals each call across to the COM
 * object. Two of them are collections that also expose IEnumerable, and the other three describe
 * single objects with methods returning bool flags plus properties split into get_ and set_
 * methods. Objects move between them as interface references: a collection's Add and Item take or
 * return its element type, and several single-object methods take ADO Recordsets or other
 * interface references by ref. Calls go through the COM vtable, so each interface's member order
 * and Guid must match the type library exactly, and inserting or reordering a member makes calls
 * land in the wrong slot.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// The Guid is the interface ID the runtime asks the COM object for when a reference is cast to
    /// this interface, so it must equal the type library's ID or the cast fails with
    /// InvalidCastException.
    /// </summary>
    [Guid("0D82CFB8-9806-4146-9DB7-F268619A8CB9")]
    [TypeLibType(((short)(4304)))]
    [ComImport()]
    public interface _clsCDRUDAs : System.Collections.IEnumerable {
        
        /// <summary>
        /// Both object arguments are In and Out by reference, so the COM side may replace the
        /// caller's references; COM-aware C# callers can omit the last argument, and then false is
        /// sent.
        /// </summary>
        [DispId(1610809360)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjects([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In()] [Out()] [Optional()] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// The int travels by reference, so any value the callee writes back is only seen if a
        /// variable, not a literal, is passed.
        /// </summary>
        [DispId(1610809361)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjectsByTypeCID([In()] [Out()] ref int plngTypeCID);
        
        /// <summary>
        /// The result comes back as a COM interface pointer wrapped in a runtime callable wrapper,
        /// so it is a live COM object rather than a managed copy.
        /// </summary>
        [DispId(1610809362)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// The BSTR result is copied into a managed string and the native BSTR is freed by the
        /// marshaller.
        /// </summary>
        [DispId(1610809363)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Add both takes the element by reference and returns an element reference, so the stored
        /// object may not be the one passed in; keep the return value rather than the argument.
        /// </summary>
        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDA Add([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);
        
        /// <summary>
        /// Count together with Item permits indexed loops, but the index base is set by the COM
        /// implementation and cannot be read from this declaration.
        /// </summary>
        [DispId(1610809365)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        
        /// <summary>
        /// Remove returns a 16-bit short rather than bool, so its result cannot be tested like the
        /// bool methods; the index is passed by reference and may come back changed.
        /// </summary>
        [DispId(1610809366)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In()] [Out()] ref int plngIndex);
        
        /// <summary>
        /// Item here has no DispId 0 and the interface carries no DefaultMember, unlike the
        /// surcharge collection, so late-bound code must call Item by name instead of indexing the
        /// object.
        /// </summary>
        [DispId(1610809367)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDA Item([In()] [Out()] ref int plngIndex);
        
        /// <summary>
        /// Takes a different int key from Item's positional index, also by reference, so the two
        /// lookups are not interchangeable.
        /// </summary>
        [DispId(1610809368)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDA ItemByUDAOID([In()] [Out()] ref int plngUDAOid);
        
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM, so COM hands back an IEnumVARIANT that the
        /// custom marshaler wraps as a managed IEnumerator; new hides IEnumerable.GetEnumerator so
        /// foreach over a variable of this type binds to this slot.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(((short)(0x0040)))]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarsh" +
            "aler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7" +
            "f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Bool results here use the COM interop default of VARIANT_BOOL, so any nonzero native
        /// value reads as true.
        /// </summary>
        [DispId(1610809369)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool NoRequiredAddins();
        
        /// <summary>
        /// SaveObjects takes no arguments, so what it acts on must already be held by the COM
        /// object, such as elements added through Add.
        /// </summary>
        [DispId(1610809370)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObjects();
        
        /// <summary>
        /// Like SaveObjects, SaveObject has no arguments, so the choice of which element it acts on
        /// lives inside the COM object, possibly set through ItemSet.
        /// </summary>
        [DispId(1610809371)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        
        /// <summary>
        /// ItemSet takes only an index by reference, so its effect is kept in the COM object's
        /// state rather than returned.
        /// </summary>
        [DispId(1610809380)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ItemSet([In()] [Out()] ref int plngIndex);
        
        /// <summary>
        /// ItemAdd takes nothing and returns only a flag, so any new element has to be reached
        /// afterwards through Item or Count.
        /// </summary>
        [DispId(1610809381)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ItemAdd();
        
        /// <summary>
        /// Each property is exposed as a get_ and set_ pair sharing one DispId, so late-bound
        /// callers see one property while early-bound calls use two separate vtable slots in this
        /// order.
        /// </summary>
        [DispId(1745027084)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int get_lngTypeCID();
        
        /// <summary>
        /// The setter's value goes by reference, so COM-aware C# passes literals through a hidden
        /// temporary and a variable may be overwritten by the callee.
        /// </summary>
        [DispId(1745027084)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_lngTypeCID([In()] [Out()] ref int p0);
        
        /// <summary>
        /// The getter returns a BSTR copied into a managed string.
        /// </summary>
        [DispId(1745027081)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strName();
        
        /// <summary>
        /// The setter sends the string as a BSTR by reference, so a string the callee writes back
        /// replaces the caller's variable after the call.
        /// </summary>
        [DispId(1745027081)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_strName([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Same get_/set_ pairing as the other properties; the flag returns as VARIANT_BOOL.
        /// </summary>
        [DispId(1745027080)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_blnRequired();
        
        [DispId(1745027080)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_blnRequired([In()] [Out()] ref bool p0);
        
        /// <summary>
        /// Another flag property with its own DispId, kept in a separate pair from the previous
        /// one.
        /// </summary>
        [DispId(1745027079)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_blnListOfValues();
        
        [DispId(1745027079)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_blnListOfValues([In()] [Out()] ref bool p0);
        
        /// <summary>
        /// The getter returns a 16-bit short, so keep that width when storing or comparing it.
        /// </summary>
        [DispId(1745027078)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short get_intTypeOfData();
        
        [DispId(1745027078)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_intTypeOfData([In()] [Out()] ref short p0);
        
        /// <summary>
        /// The value is a 4-byte float, about seven significant digits, so it may not round-trip
        /// exactly: 0.1f widened to double reads 0.100000001490116.
        /// </summary>
        [DispId(1745027077)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float get_sngMaxValue();
        
        [DispId(1745027077)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_sngMaxValue([In()] [Out()] ref float p0);
        
        /// <summary>
        /// All three strings go as BSTRs by reference and can each be changed by the callee,
        /// separately from the int result.
        /// </summary>
        [DispId(1610809382)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int getBackUDAValueOID([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstr1, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstr2, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstr3);
        
        /// <summary>
        /// Shares the first two string arguments' shape with the previous method but returns a
        /// string and takes an int third argument by reference.
        /// </summary>
        [DispId(1610809383)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getBackUDAValue([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstr1, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstr2, [In()] [Out()] ref int plng);
        
        /// <summary>
        /// Returns a string while the int and bool arguments travel by reference, so the bool may
        /// come back changed.
        /// </summary>
        [DispId(1610809384)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getTypeString([In()] [Out()] ref int plngTypeCID, [In()] [Out()] ref bool pbln);
        
        /// <summary>
        /// Delete and Restore take no arguments, so they act on whatever the COM object currently
        /// holds.
        /// </summary>
        [DispId(1610809385)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Delete();
        
        [DispId(1610809386)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Restore();
        
        /// <summary>
        /// All three arguments are ints by reference, so swapping them still compiles; match each
        /// call site to the parameter names' order.
        /// </summary>
        [DispId(1610809387)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadUDAObjectValues([In()] [Out()] ref int plngTypeCID, [In()] [Out()] ref int plngObjectOID, [In()] [Out()] ref int plngUDAOid);
    }
    
    /// <summary>
    /// This single-object interface does not derive IEnumerable, so it has no enumerator slot.
    /// </summary>
    [Guid("58A3DF2D-A535-4559-9708-098679608E89")]
    [TypeLibType(((short)(4304)))]
    [ComImport()]
    public interface _clsSELTAVOUnit {
        
        /// <summary>
        /// Flag property pair sharing one DispId, read and written as VARIANT_BOOL.
        /// </summary>
        [DispId(1745027074)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool get_blnSoldByWeight();
        
        [DispId(1745027074)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_blnSoldByWeight([In()] [Out()] ref bool p0);
        
        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// The message object is passed by reference, so the callee may replace it; read the
        /// variable after the call instead of keeping the earlier reference.
        /// </summary>
        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnitValidation([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);
        
        /// <summary>
        /// Takes no arguments, so its result depends only on state inside the COM object.
        /// </summary>
        [DispId(1610809365)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnitUseful();
        
        /// <summary>
        /// The string goes as a BSTR by reference and may be rewritten by the callee.
        /// </summary>
        [DispId(1610809366)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UMAlphaNumeric([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstrUM);
        /// <summary>
        /// Declared as a C# property unlike the pairs above, but still fills a getter then setter
        /// slot after UMAlphaNumeric; Currency marshalling sends the decimal as a COM CY, a 64-bit
        /// integer scaled by 10,000, so 12.34567m cannot pass with its fifth decimal and values
        /// outside CY's range make the conversion fail.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        decimal curMSRP { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] set; }
    }
    
    /// <summary>
    /// Single surcharge object; its Guid and member order must match the type library like the
    /// others.
    /// </summary>
    [Guid("03DDAB29-CA0B-4417-98DE-35CAEE75E996")]
    [TypeLibType(((short)(4304)))]
    [ComImport()]
    public interface _clsSELTAVOUnitSurcharge {
        
        /// <summary>
        /// Loads by an int id passed by reference.
        /// </summary>
        [DispId(1610809361)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadObject([In()] [Out()] ref int plngObjId);
        
        /// <summary>
        /// Takes a pricing-group reference and two ints, all by reference, so every argument may be
        /// changed by the callee.
        /// </summary>
        [DispId(1610809362)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup, [In()] [Out()] ref int plngWhatCID, [In()] [Out()] ref int plngWhatOID);
        
        [DispId(1610809363)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        
        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        
        [DispId(1610809365)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        
        /// <summary>
        /// Returns a bool and also takes one by reference, giving two distinct outputs: the return
        /// value and whatever ends up in the argument.
        /// </summary>
        [DispId(1610809366)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Deleted([In()] [Out()] ref bool pblnDelete);
        
        /// <summary>
        /// LockObject and UnlockObject share no handle in their signatures, so any pairing is
        /// tracked inside the COM object; an exception between them in managed code skips the
        /// unlock unless the caller uses try/finally.
        /// </summary>
        [DispId(1610809367)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LockObject();
        
        [DispId(1610809368)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        
        [DispId(1610809369)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ObjectIsValid();
        
        [DispId(1610809370)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Four interface references all by reference, so the caller's variables may each point to
        /// different objects after the call.
        /// </summary>
        [DispId(1610809371)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetSurcharge(
                            [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, 
                            [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, 
                            [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCategory pobjCategory, 
                            [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup);
        
        /// <summary>
        /// State queries that take no arguments and return VARIANT_BOOL flags.
        /// </summary>
        [DispId(1610809372)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isChanged();
        
        [DispId(1610809373)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isDeleted();
        
        [DispId(1610809374)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isReadOnly();
        
        /// <summary>
        /// The only void method on this interface, so it gives no result to check.
        /// </summary>
        [DispId(1610809375)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
        
        /// <summary>
        /// The ADO Recordset is passed as a COM interface by reference, so the caller's variable
        /// may refer to a different Recordset after the call.
        /// </summary>
        [DispId(1610809376)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillAUnitSurcharge([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// The bool goes by reference and may come back changed.
        /// </summary>
        [DispId(1610809380)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveToBackup([In()] [Out()] ref bool pblnNewObject);
    }
    
    /// <summary>
    /// DefaultMember names Item, matching Item's DispId 0, so reflection and late-bound callers
    /// treat Item as the default member.
    /// </summary>
    [Guid("61C5E20A-66F5-44DE-B066-3B9702286741")]
    [TypeLibType(((short)(4304)))]
    [System.Reflection.DefaultMember("Item")]
    [ComImport()]
    public interface _clsSELTAVOUnitSurcharges : System.Collections.IEnumerable {
        
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        
        /// <summary>
        /// Same argument shape as the UDA collection's GetObjects, including the optional bool that
        /// defaults to false.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObjects([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In()] [Out()] [Optional()] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Returns an element reference that may differ from the one passed in, as in the UDA
        /// collection's Add.
        /// </summary>
        [DispId(1610809349)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOUnitSurcharge Add([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOUnitSurcharge pobjUnitSurcharge);
        
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        
        /// <summary>
        /// Returns a 16-bit short, not a bool, with the index by reference.
        /// </summary>
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Remove([In()] [Out()] ref int plngIndex);
        
        /// <summary>
        /// DispId 0 is the standard DISPID_VALUE, so late-bound callers reach Item by indexing the
        /// collection object itself.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOUnitSurcharge Item([In()] [Out()] ref int plngIndex);
        
        /// <summary>
        /// Enumerator slot marshalled from IEnumVARIANT the same way as in the UDA collection.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(((short)(0x0040)))]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarsh" +
            "aler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7" +
            "f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Vendor object; it shares the surcharge object's load, lock and save shape but adds a date
    /// result.
    /// </summary>
    [Guid("A5109DD1-F79D-428F-80B9-2C0594AA2A5B")]
    [TypeLibType(((short)(4304)))]
    [ComImport()]
    public interface _clsSELTAVOVendor {
        
        [DispId(1610809386)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadObject([In()] [Out()] ref int plngObjId);
        
        /// <summary>
        /// A second lookup path keyed by a BSTR string rather than LoadObject's int id.
        /// </summary>
        [DispId(1610809387)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        
        [DispId(1610809388)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        
        [DispId(1610809389)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        
        [DispId(1610809390)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        
        [DispId(1610809391)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Deleted([In()] [Out()] ref bool pblnDelete);
        
        [DispId(1610809392)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LockObject();
        
        [DispId(1610809393)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        
        [DispId(1610809394)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ObjectIsValid();
        
        [DispId(1610809395)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [DispId(1610809396)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isChanged();
        
        [DispId(1610809397)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isDeleted();
        
        [DispId(1610809398)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isReadOnly();
        
        [DispId(1610809399)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
        
        /// <summary>
        /// The ADO Recordset goes by reference and may be replaced by the callee.
        /// </summary>
        [DispId(1610809400)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillAVendor([In()] [Out()] [MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        [DispId(1610809404)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveToBackup([In()] [Out()] ref bool pblnNewObject);
        
        /// <summary>
        /// Takes no arguments, so the result comes only from the COM object's state; the COM DATE
        /// is a double counting days, so its fraction carries the time, .5 being noon.
        /// </summary>
        [DispId(1610809432)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        System.DateTime CalculateExpectedDate();
    }
}
