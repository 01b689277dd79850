/*
 * Declares five COM interfaces that let .NET code call methods on COM objects through
 * runtime-callable wrappers. Each member is marked InternalCall and has no body, so a call goes
 * straight to the wrapped COM object. Most arguments are [In, Out] ref, so the COM side can write
 * new values back into the caller's variables. Most members return a bool. ADODB Recordsets, BSTR
 * strings, OLE CURRENCY amounts and VARIANTs are converted at the boundary according to each
 * MarshalAs setting. One interface also exposes COM enumeration, so `foreach` works on it.
 */
namespace VELVEVO {
    using System.Runtime.InteropServices;
    using ADODB;
    using System.Runtime.CompilerServices;
    using System.Collections;
    
    
    /// <summary>
    /// The Guid is the interface id the runtime asks for (QueryInterface) when a COM object is cast
    /// to this type. There is no InterfaceType attribute, so the interface is treated as dual and
    /// bound early through the vtable in declared member order. Reordering, inserting or removing
    /// members would send calls to the wrong COM slot. The DispIds matter only for late-bound
    /// IDispatch calls.
    /// </summary>
    [ComImport()]
    [Guid("E5D36111-AB59-4AEB-8721-2E0E86B47054")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOShift {
        
        /// <summary>
        /// With [In, Out] ref, the id is sent in and whatever the COM method writes back replaces
        /// the caller's value. PreserveSig is not set, so a failing HRESULT raises a COMException
        /// rather than returning false. Callers therefore have to handle both outcomes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809379)]
        bool LoadObject([In, Out] ref int plngObjId);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809380)]
        bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809381)]
        bool RemoveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809382)]
        bool RestoreObject();
        
        /// <summary>
        /// In COM interop a bool is marshaled as a VARIANT_BOOL, where true travels as -1 and false
        /// as 0, both inbound and when written back through the ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809383)]
        bool Deleted([In, Out] ref bool pblnDelete);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809384)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809385)]
        bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809386)]
        bool ObjectIsValid();
        
        /// <summary>
        /// The returned BSTR is copied into a managed string and then released by the marshaler, so
        /// the caller owns only the managed copy.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809387)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809388)]
        int NextTransaction();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809389)]
        bool CloseShift();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809391)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809392)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809393)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809394)]
        void ReferenceObject();
        
        /// <summary>
        /// The Recordset crosses the boundary as an ADODB interface pointer. Because it is passed
        /// by ref, the COM side may hand back a different recordset in the same variable, so read
        /// rstResult after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809395)]
        bool FillAShift([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809398)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
        
        /// <summary>
        /// Currency marshaling turns the decimal into an OLE CURRENCY, a 64-bit integer scaled by
        /// 10,000. For example, 12.3456 travels as 123456, while 12.34567 is rounded to four places
        /// first. Values outside about ±922,337,203,685,477 raise an OverflowException during
        /// conversion, and the amount written back arrives as a decimal with at most four decimal
        /// places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809414)]
        bool CalculateShiftSales([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurSales);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809415)]
        bool CalculateShiftCredits([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCredits);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809416)]
        bool CalculateShiftOnAccount([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurOnAccount);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809417)]
        bool CalculateShiftPayForPrev([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurPaidForPrev);
        
        /// <summary>
        /// Three separate CURRENCY values are converted and written back in one call, and each
        /// follows the four-place rule. They are bound by position, so swapping arguments silently
        /// mixes up the amounts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809418)]
        bool CalculateShiftDiscountChangeOA([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTermDisc, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurChange, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurOnAccount);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809419)]
        bool CalculateShiftOverrides([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurOverrides);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809420)]
        bool CalculateShiftChange([In, Out] ref int plngObjId, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurChange);
    }
    
    /// <summary>
    /// This interface has its own interface id and DispId range. The same rule holds: member order
    /// here must match the COM vtable.
    /// </summary>
    [ComImport()]
    [Guid("AFCF6161-A053-4974-9CAD-AEDE44418D53")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOState {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        bool LoadObject([In, Out] ref int plngObjId);
        
        /// <summary>
        /// The code travels as a BSTR by reference. A null string is sent as a null BSTR, and the
        /// callee can replace the caller's string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        bool RemoveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        bool RestoreObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        bool Deleted([In, Out] ref bool pblnDelete);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        void ReferenceObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        bool FillAState([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
    
    /// <summary>
    /// Extending IEnumerable lets `foreach` run directly over the COM collection. The
    /// IEnumerable.GetEnumerator contract is met by the member below carrying DispId -4.
    /// </summary>
    [ComImport()]
    [Guid("9D239D1C-AE82-4A03-9CA1-24761A4B390F")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOStates : System.Collections.IEnumerable {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// Both collection objects go by ref as interface pointers, so either variable may come
        /// back pointing at a different object. The last argument is optional with a default of
        /// false. For COM interop methods C# lets it be omitted, in which case the callee receives
        /// false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOState Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOState pobjState);
        
        /// <summary>
        /// Count returns a 32-bit int while Remove returns a 16-bit short. Item and Remove take the
        /// index by ref int, so the callee could change the caller's index variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        int Count();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        short Remove([In, Out] ref int plngIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOState Item([In, Out] ref int plngIndex);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT that the COM
        /// object returns as a .NET IEnumerator. Each element arrives as an object converted from a
        /// VARIANT and has to be cast before use. The CustomMarshalers assembly named in the
        /// attribute must load at run time or enumeration fails.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Unlike the other object interfaces, LoadObject here takes no id and CancelSave appears. Some
    /// DispId values repeat ones used in the shift interface. That causes no clash, because a
    /// DispId only has meaning within its own interface.
    /// </summary>
    [ComImport()]
    [Guid("29F76BC1-5DDA-45C7-A0A4-4AFB290621F2")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSystemOptions {
        
        /// <summary>
        /// The result is marshaled as a VARIANT and converted to the matching .NET type, for
        /// example VT_I4 to int or VT_BSTR to string. Callers must test the runtime type of the
        /// object they receive.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809415)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Globing();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809416)]
        bool LoadObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809417)]
        bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809418)]
        bool CancelSave();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809419)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809420)]
        bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809421)]
        bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809422)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809423)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809424)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809425)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809426)]
        void ReferenceObject();
        
        /// <summary>
        /// Both recordsets are passed by ref as interface pointers, so either may be replaced by
        /// the callee. Read both variables after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809427)]
        bool FillASystemOptions([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstObject, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809428)]
        bool FillObjectPart([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstObject);
        
        /// <summary>
        /// The string goes in and comes back as a BSTR by reference, and a separate BSTR is
        /// returned. After the call the caller's variable and the return value are distinct strings
        /// and may differ.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809467)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string AddZeroIfNeeded([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrTime);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809468)]
        bool SetDefaultTaxJurisdiction();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809469)]
        bool SetDefaultPricingGroup();
    }
    
    /// <summary>
    /// This interface has the same shape as the state interface, with its own interface id. It adds
    /// a second way of locating an object that takes a name and a password, besides loading by
    /// numeric id.
    /// </summary>
    [ComImport()]
    [Guid("15883818-23A6-4E07-AA5B-A391FF53A8CF")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSystemUser {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        bool LoadObject([In, Out] ref int plngObjId);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrUserName);
        
        /// <summary>
        /// Both strings are sent as BSTR copies by reference, so the callee can overwrite either of
        /// the caller's variables. A failing HRESULT surfaces as a COMException, not as a false
        /// return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        bool LoginObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrUserName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrPassword);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        bool RemoveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        bool RestoreObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        bool Deleted([In, Out] ref bool pblnDelete);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809371)]
        bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        void ReferenceObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809373)]
        bool FillASystemUser([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        
        /// <summary>
        /// The flag is sent in as a VARIANT_BOOL and whatever the COM method writes back replaces
        /// the caller's value, so inspect pblnNewObject after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809378)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
}
