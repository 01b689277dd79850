/*
 * Declares COM import interfaces through which managed code calls into COM objects that track
 * load, lock, change and delete state, load and save records by id or code, fill ADO recordsets,
 * manage tax and payment collections, and compute a price from settable inputs. None of the
 * members has a managed body. Each interface carries ComImport and a Guid, so the runtime obtains
 * the interface from the COM object by that identifier and forwards every call to it. Each
 * member's MarshalAs and In/Out attributes decide how values cross the boundary. Nearly every
 * parameter is passed by reference, so the COM side receives the caller's own variable and may
 * write back into it. Two of the interfaces are collections that return a COM enumerator, so
 * foreach works over them.
 */
namespace VELVEVO {
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The Guid is the interface identifier used when the runtime queries the COM object, so it
    /// must match the registered interface exactly; otherwise casting a COM object to this type
    /// fails at run time. TypeLibTypeAttribute 4304 is the sum of the Hidden, Dual, NonExtensible
    /// and Dispatchable flags, so the interface is reachable both through its vtable and through
    /// IDispatch. With no InterfaceType attribute, a ComImport interface is treated as dual, and
    /// its methods map to vtable slots in declaration order. Inserting, removing or reordering a
    /// member therefore sends every later call to the wrong slot.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("08EDF8DF-2672-407A-8248-6B7C87FD5B14")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsSELTAVOObject {
        
        /// <summary>
        /// SpecialName and the DispId that this method shares with set_msgLoadError mark the pair
        /// as the get and put halves of one COM property, exposed as two plain methods rather than
        /// a C# property. The getter's result arrives as an interface pointer and is wrapped as the
        /// clsSELTAVOMessage type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1745027075)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsSELTAVOMessage get_msgLoadError();
        
        /// <summary>
        /// UnmanagedType.Struct on an object parameter means a VARIANT, so whatever the caller
        /// passes is packed into a VARIANT. Because the parameter is In/Out by reference, the
        /// caller's variable afterwards holds whatever VARIANT the COM side left in it, converted
        /// back to a managed object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1745027075)]
        void set_msgLoadError([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object p0);
        
        /// <summary>
        /// The string comes back as a BSTR; the marshaler copies it into a managed string and frees
        /// the BSTR, and a null BSTR arrives as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// With no MarshalAs, a bool on a COM interface crosses as a VARIANT_BOOL: on return, 0
        /// becomes false and any other value becomes true.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        bool isLoaded();
        
        /// <summary>
        /// These predicates take no arguments, so each answer depends only on state held inside the
        /// COM object, as set by earlier calls such as Changed, Saved, Locked or Deleted below.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        bool isKeysLoaded();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        bool isLocked();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        bool isReadOnly();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809368)]
        bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809369)]
        bool isValid();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        bool isNewObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809371)]
        bool isReferenceObject();
        
        /// <summary>
        /// Changed, Saved, Locked, Unlocked and ReferenceObject return nothing. Because these
        /// methods do not preserve the HRESULT signature, a failing HRESULT from any of them
        /// reaches the caller as a COMException rather than as a result value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809372)]
        void Changed();
        
        /// <summary>
        /// Here Deleted is void and takes its flag by reference, so callers must pass an assignable
        /// bool variable, not a literal, and may find it changed after the call. Other interfaces
        /// in this file declare a Deleted that returns bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809373)]
        void Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pbln);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809374)]
        void Saved();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809375)]
        void Locked();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809376)]
        void Unlocked();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809377)]
        void ReferenceObject();
    }
    
    /// <summary>
    /// Same flags and slot-order rule as the first interface, but the Guid is different. Dispatch
    /// IDs are scoped to each interface, so equal numbers name unrelated members. For example,
    /// 1610809362 is isChanged here but DebugPrint on _clsSELTAVOObject, so a DispId must never be
    /// copied from one interface to another.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("CEDA05C6-0A8C-4389-B853-543E34107346")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsCDRPOAdjustmentReason {
        
        /// <summary>
        /// get_lngObjectID and set_lngObjectID share DispId 1745027074 and form one COM property.
        /// The value is a 32-bit COM long, so it ranges from -2,147,483,648 to 2,147,483,647.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        int get_lngObjectID();
        
        /// <summary>
        /// The setter takes the new id by reference, so in C# it must be called with an int
        /// variable, as in set_lngObjectID(ref id), and the COM side may write into that variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        void set_lngObjectID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int p0);
        
        /// <summary>
        /// The object id goes in by reference. A call therefore needs a variable, and any value the
        /// COM side writes back replaces the caller's id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);
        
        /// <summary>
        /// For a ref string marked BStr, the marshaler builds a BSTR from the caller's string. On
        /// return, it turns whatever BSTR the callee left into a new managed string and assigns it
        /// back to the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809353)]
        bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrDesc);
        
        /// <summary>
        /// SaveObject, RemoveObject, RestoreObject, LockObject, UnlockObject and ObjectIsValid
        /// report an outcome two ways: through their bool result and, for a COM-level failure,
        /// through a COMException. Callers need to handle both.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809354)]
        bool SaveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809355)]
        bool RemoveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809356)]
        bool RestoreObject();
        
        /// <summary>
        /// Unlike the void Deleted on _clsSELTAVOObject, this one also returns a bool, while still
        /// taking its flag by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809357)]
        bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        bool LockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        bool ObjectIsValid();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        bool isReadOnly();
        
        /// <summary>
        /// ReferenceObject has no result, so the only failure signal is a COMException.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        void ReferenceObject();
        
        /// <summary>
        /// The ADO Recordset crosses as an interface pointer passed by reference. The COM side can
        /// replace the object in the caller's variable, so read the recordset from that variable
        /// after the call, not from a copy taken before it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        bool FillAPOAdjustmentReason([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// The flag is passed by reference as a VARIANT_BOOL, so a literal cannot be passed and the
        /// variable may come back changed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        bool SaveToBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnNewObject);
    }
    
    /// <summary>
    /// Same flags and slot-order rule as above. This interface has no lngObjectID accessor, and its
    /// dispatch IDs run one higher than on _clsCDRPOAdjustmentReason: LoadObject is 1610809353 here
    /// but 1610809352 there. Similar-looking interfaces in this file therefore cannot share
    /// dispatch IDs.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("E862D05D-9D28-4E70-AFFB-1BA46DA81579")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsCDRPOExpense {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809353)]
        bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);
        
        /// <summary>
        /// The lookup string goes in and may come back changed through the same by-reference BSTR
        /// round trip described for the adjustment-reason interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809354)]
        bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809355)]
        bool SaveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809356)]
        bool RemoveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809357)]
        bool RestoreObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        bool LockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        bool ObjectIsValid();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// The isChanged, isDeleted and isReadOnly predicates take no arguments and return
        /// VARIANT_BOOL values mapped to bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        bool isReadOnly();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        void ReferenceObject();
        
        /// <summary>
        /// As with FillAPOAdjustmentReason, the Recordset reference in the caller's variable may be
        /// replaced by the COM side during the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        bool FillAPOExpense([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
    }
    
    /// <summary>
    /// The interface exposes just two members, and their vtable slots follow this declaration
    /// order.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A9E473C4-14FF-447B-91E4-501EDE8F26FB")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsCDRPOSalesTax {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        bool isChanged();
        
        /// <summary>
        /// Unlike the parameterless SaveObject methods elsewhere in this file, this one receives an
        /// ADO Connection from the caller. It crosses as an interface pointer by reference, so the
        /// caller's variable may hold a different Connection afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809353)]
        bool SaveObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Connection pcnn);
    }
    
    /// <summary>
    /// Inheriting IEnumerable is satisfied by the GetEnumerator declared below, so foreach compiles
    /// over this collection. Each element arrives typed as object and needs a cast before its
    /// members can be used.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B89D5BF2-94C0-4B0A-BAC4-F3326B16B1A4")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsCDRPOSalesTaxes : System.Collections.IEnumerable {
        
        /// <summary>
        /// LoadTaxBuckets, DeleteTaxBuckets and SaveTaxBuckets each take the same 32-bit id by
        /// reference, so a variable is required and may be overwritten by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        bool LoadTaxBuckets([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngPurchaseOrderOID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        bool DeleteTaxBuckets([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngPurchaseOrderOID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        bool SaveTaxBuckets([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngPurchaseOrderOID);
        
        /// <summary>
        /// The argument and the return value both cross as interface pointers wrapped as
        /// clsCDRPOSalesTax. The return value is separate from the by-reference argument, and
        /// either may hold the object the caller works with next.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsCDRPOSalesTax Add([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRPOSalesTax pobjPOSalesTax);
        
        /// <summary>
        /// UnmanagedType.Currency sends each decimal as a COM CURRENCY, a 64-bit integer scaled by
        /// 10,000. For example, 19.99 travels as 199900. A value with more than four decimal places
        /// cannot pass unchanged, and magnitudes beyond roughly 922 trillion cannot be represented.
        /// ptype is a 16-bit short, so it holds -32768 to 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        bool UpdateTax([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngAuthOID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short ptype, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurPrice);
        
        /// <summary>
        /// Count is a method here, not a property, so callers write Count() and get a 32-bit int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809352)]
        int Count();
        
        /// <summary>
        /// Remove takes its index by reference and returns a 16-bit short rather than a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809353)]
        short Remove([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        
        /// <summary>
        /// The index is passed by reference, so an int variable is needed even for a read, and the
        /// COM side may write into it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsCDRPOSalesTax Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        
        /// <summary>
        /// All three arguments are by reference. The last is an interface slot, which lets the COM
        /// side place a clsCDRPOSalesTax object into the caller's variable, and both the id and the
        /// CURRENCY amount may be written back as well.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809355)]
        bool FindTax([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngAuthOID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRPOSalesTax pobj);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM and TypeLibFunc 64 is the Hidden flag. The COM object
        /// returns an IEnumVARIANT, and EnumeratorToEnumVariantMarshaler wraps it as an
        /// IEnumerator. The marshaler is located by the assembly-qualified name in this string,
        /// which is split across two literals joined by +. The joined text must stay identical to
        /// the assembly's full name, or the type cannot be loaded when the method is called.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMa" +
            "rshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// The purchase order is In only and not by reference, so the COM side gets the pointer but
        /// cannot replace the caller's variable. The CURRENCY amount, however, is by reference and
        /// may be written back, with the four-decimal limit described at UpdateTax.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809356)]
        bool CalculateSalesTax([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] VELVEVO.clsSELTAVOPurchaseOrder pPurchaseOrder, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur);
    }
    
    /// <summary>
    /// Same flags and slot-order rule as above. The load, get, save, remove, restore, delete, lock
    /// and validate members repeat the pattern of the earlier interfaces, but their dispatch IDs
    /// begin at 1610809364.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("284EEE58-4A02-4B76-8896-7C72ABE9E1FF")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsSELTAVOPaymentTerm {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);
        
        /// <summary>
        /// The code goes in as a by-reference BSTR and may be replaced by a new string on return.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        bool SaveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        bool RemoveObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809368)]
        bool RestoreObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809369)]
        bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        bool LockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809371)]
        bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809372)]
        bool ObjectIsValid();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809373)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809374)]
        bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809375)]
        bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809376)]
        bool isReadOnly();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809377)]
        void ReferenceObject();
        
        /// <summary>
        /// As with the other Fill methods, the Recordset in the caller's variable may be a
        /// different object after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809378)]
        bool FillAPaymentTerm([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// HasCustomerInIt takes no arguments, so its answer comes only from state held inside the
        /// COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809382)]
        bool HasCustomerInIt();
    }
    
    /// <summary>
    /// Like _clsCDRPOSalesTaxes, this collection is enumerable through the GetEnumerator below, and
    /// its elements arrive typed as object. Items are added through AddPayment rather than an Add
    /// that takes an object.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A438B8A8-1101-454A-A7FB-F4DCFB88181C")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsSELTAVOPosPayments : System.Collections.IEnumerable {
        
        /// <summary>
        /// Count is a method returning a 32-bit int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        int Count();
        
        /// <summary>
        /// The index goes in by reference, and the element comes back as an interface pointer
        /// wrapped as clsSELTAVOPosPayment.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsSELTAVOPosPayment Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        
        /// <summary>
        /// Same DISPID_NEWENUM enumerator and assembly-qualified marshaler name as on
        /// _clsCDRPOSalesTaxes; the split string must likewise stay identical.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMa" +
            "rshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// All seven parameters are by reference, so every argument must be an assignable variable
        /// of the exact type. intLine and inttype are 16-bit shorts, and curAmount travels as a
        /// CURRENCY with four decimal places. The Optional attribute marks only lngRef and strRef
        /// as optional in the interface metadata.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        bool AddPayment([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int lngOrderOID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int lngCustomerOID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short intLine, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short inttype, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal curAmount, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] ref int lngRef, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strRef);
    }
    
    /// <summary>
    /// Same flags and slot-order rule as above. The interface mixes methods with C# properties.
    /// Each property accessor takes its own vtable slot, getter before setter, in declaration
    /// order, so moving a property shifts the slots just as moving a method would.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("48C0A347-F908-43B5-A5B1-A59A23B858AA")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(4304)]
    public interface _clsSELTAVOPrice {
        
        /// <summary>
        /// ObjectIsValid returns a VARIANT_BOOL mapped to bool, and a COM failure surfaces as a
        /// COMException.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809389)]
        bool ObjectIsValid();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809391)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// GetPrice takes no arguments. Through this interface, the caller's only way to supply its
        /// inputs is to set the properties declared below before calling it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809392)]
        bool GetPrice();
        
        /// <summary>
        /// The DateTime is passed by reference and crosses as a COM DATE, an OLE Automation date
        /// stored as a double day count, so it keeps only what that format can hold. The item and
        /// the 16-bit unit are also by reference, and the result is wrapped as
        /// clsSELTAVOSellingAllowance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809394)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsSELTAVOSellingAllowance GetAllowanceForAll([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pintUnit, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.DateTime pdateOfSale);
        /// <summary>
        /// Each interface-typed property has a getter returning an interface pointer and an In-only
        /// setter. A set passes the object's pointer without any by-reference round trip.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        VELVEVO.clsSELTAVOCustomer objCustomer { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        [System.Runtime.InteropServices.DispId(1745027302)]
        VELVEVO.clsSELTAVOPricingGroup objPricingGroup { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        [System.Runtime.InteropServices.DispId(1745027303)]
        VELVEVO.clsSELTAVOTaxJurisdiction objTaxJurisdiction { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        [System.Runtime.InteropServices.DispId(1745027304)]
        VELVEVO.clsSELTAVOItem objItem { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// The flag crosses as a VARIANT_BOOL in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027305)]
        bool blnNoTaxStamp { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// intUnit is a 16-bit short, so values outside -32768 to 32767 cannot be assigned without
        /// an explicit narrowing conversion in C#.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027306)]
        short intUnit { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027306)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027306)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// lngQuantity is a 32-bit COM long.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027307)]
        int lngQuantity { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027307)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027307)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// Unlike the DateTime parameter of GetAllowanceForAll, this property is a VARIANT typed as
        /// object. An assigned DateTime travels as a date VARIANT, and an assigned null travels as
        /// an empty VARIANT. A read returns whatever type the COM side stored, so check the type
        /// before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027308)]
        object dateOfSale { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027308)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027308)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] set; }
        /// <summary>
        /// The total is a CURRENCY in both directions, so an assigned decimal with more than four
        /// decimal places cannot be stored unchanged. For example, 12.34567 does not survive a set
        /// and get round trip.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027309)]
        decimal curFinalTotalPrice { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027309)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027309)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] set; }
    }
}
