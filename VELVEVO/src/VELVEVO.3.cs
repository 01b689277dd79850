/*
 * Declares managed views of six COM classes: three collections (sales-order taxes, sales reps,
 * selections) and three single objects (sales rep, selection, selling allowance). Each one is a
 * pair. An empty interface carries the CoClass attribute so that `new` works on it, and a
 * ComImport class with extern members stands in for the COM object. The collection classes add
 * Add, Count, Remove, Item and a hidden enumerator, so `foreach` works over them. Most arguments
 * are In/Out by ref, so the COM side can write back into the caller's variables; money crosses as
 * Currency, text as BSTR and objects as interface pointers.
 */
namespace VELVEVO {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The CoClass attribute lets callers write "new clsSELTAVOSalesOrderTaxes()" against this
    /// interface; the runtime then creates clsSELTAVOSalesOrderTaxesClass through COM. The interface
    /// declares no members of its own. Every call goes to the extern methods on the class, and
    /// those are dispatched by DispId.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSalesOrderTaxesClass))]
    [System.Runtime.InteropServices.GuidAttribute("EE61A15A-9530-4E3B-9731-73B096C9B9E6")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSalesOrderTaxes : _clsSELTAVOSalesOrderTaxes, System.Collections.IEnumerable {
    }
    
    /// <summary>
    /// Because of ComImport and ClassInterfaceType.None, this class has no managed body.
    /// Constructing it asks COM for the object registered under the class Guid. If that fails, for
    /// example because the class is not registered, a COMException is thrown at construction rather
    /// than at the first call. The Guids here must match the COM type library, because the runtime
    /// identifies these types by Guid, not by name.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("C92DD4EB-5DC4-40C0-BD44-EB6F81F99C05")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSalesOrderTaxesClass : _clsSELTAVOSalesOrderTaxes, clsSELTAVOSalesOrderTaxes, System.Collections.IEnumerable {
        
        /// <summary>
        /// plngSalesOrderOID is marked In and Out on a ref int. The value goes to the COM object,
        /// and whatever the object leaves there is written back into the caller's variable. Pass a
        /// copy if the original must stay unchanged. The bool result crosses as a VARIANT_BOOL,
        /// where true is -1. A failing HRESULT surfaces as an exception, not as false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        public virtual extern bool LoadTaxBuckets([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngSalesOrderOID);
        
        /// <summary>
        /// DeleteTaxBuckets has the same shape as LoadTaxBuckets. A caller may hold one order-id
        /// variable and pass it to each, but must remember that any of these calls may overwrite
        /// it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern bool DeleteTaxBuckets([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngSalesOrderOID);
        
        /// <summary>
        /// SaveTaxBuckets also takes the order id as an In/Out int. Nothing in these declarations
        /// orders the calls, so any required sequence of load, change and save is set by the COM
        /// object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        public virtual extern bool SaveTaxBuckets([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngSalesOrderOID);
        
        /// <summary>
        /// Add passes the tax object as an In/Out interface pointer and also returns an interface.
        /// Nothing in this declaration ties the returned reference to the one left in
        /// pobjSalesOrderTax after the call. Use the return value rather than assuming the argument
        /// is the object that was stored.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderTax Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSalesOrderTax pobjSalesOrderTax);
        
        /// <summary>
        /// pcur and pcurPrice cross as COM Currency: a 64-bit integer holding the value times
        /// 10,000. For example, 19.99m travels as 199900. Only four decimal places survive, and
        /// values beyond about ±922,337,203,685,477 overflow the conversion. ptype is a 16-bit
        /// short, so it holds only -32768 to 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        public virtual extern bool UpdateTax([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngAuthOID, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short ptype, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurPrice);
        
        /// <summary>
        /// Count is declared as a method, so C# callers must write Count(), not Count. Whether the
        /// indices taken by Item and Remove start at 0 or at 1 is decided by the COM object, not
        /// here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        public virtual extern int Count();
        
        /// <summary>
        /// Remove returns a 16-bit short rather than the bool that the bucket methods return. Its
        /// meaning is set by the COM object. plngIndex is In/Out, so the caller's index variable
        /// can change across the call, which matters when removing inside an index loop.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        public virtual extern short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// Item is an ordinary method, not a C# indexer, so bracket syntax does not reach it. The
        /// interface that comes back is a managed wrapper around the COM object. Its index goes by
        /// In/Out ref like Remove's.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderTax Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// All three arguments of FindTax are In/Out. C# requires each to be assigned before the
        /// call, even one used only for output. Null is a valid starting value for pobj, since a
        /// null interface pointer marshals as null. On return, pobj and pcur may hold values
        /// supplied by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        public virtual extern bool FindTax([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngAuthOID, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSalesOrderTax pobj);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, the standard id COM clients use to fetch an IEnumVARIANT.
        /// The custom marshaler wraps that enumerator as an IEnumerator, so `foreach` works on the
        /// collection. Each Current is typed object, so code expecting tax objects must cast it.
        /// FHidden only hides the member from type-library browsers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// pSalesOrder is passed In and by value, so the caller's reference to the order cannot be
        /// replaced. pcur is In/Out Currency, so a figure can come back through it as well as the
        /// bool. Its range and four-place precision are the same as in UpdateTax.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        public virtual extern bool CalculateSalesTax([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] clsSELTAVOSalesOrder pSalesOrder, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur);
    }
    
    /// <summary>
    /// The CoClass attribute maps "new clsSELTAVOSalesRep()" to creating clsSELTAVOSalesRepClass through
    /// COM.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSalesRepClass))]
    [System.Runtime.InteropServices.GuidAttribute("7988C682-00AF-4997-B34C-583F5BBF6E99")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSalesRep : _clsSELTAVOSalesRep {
    }
    
    /// <summary>
    /// This class follows a single-record pattern and does not implement IEnumerable.
    /// clsSELTAVOSellingAllowanceClass uses the same member names (LoadObject, SaveObject,
    /// LockObject, isChanged and others) but with different DispIds. A late-bound caller must
    /// therefore look up ids per class rather than reuse one class's numbers for the other.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("953ACFC1-20FE-4A42-9E0C-155DF11B3ECC")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSalesRepClass : _clsSELTAVOSalesRep, clsSELTAVOSalesRep {
        
        /// <summary>
        /// LoadObject takes a 32-bit object id In/Out, while GetObject takes a string. These are
        /// two separate entry points, and the caller picks one based on the key it holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        public virtual extern bool LoadObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngObjId);
        
        /// <summary>
        /// pstrCode goes to the COM side as a BSTR and comes back as a newly built managed string.
        /// After the call, the caller's variable may refer to a different string instance even when
        /// the text is the same.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);
        
        /// <summary>
        /// SaveObject takes no arguments, so it can act only on state the COM object already holds
        /// from LoadObject, GetObject or the strCode setter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        public virtual extern bool SaveObject();
        
        /// <summary>
        /// RemoveObject is parameterless like SaveObject, so the COM object's current state decides
        /// what it acts on.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        public virtual extern bool RemoveObject();
        
        /// <summary>
        /// RestoreObject likewise has no arguments. Its outcome is reported only through the bool
        /// result, or through an exception when the COM side returns a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// Deleted is distinct from isDeleted. It takes a flag In/Out as a VARIANT_BOOL, where true
        /// crosses as -1, and also returns a bool. The caller's pblnDelete may be rewritten by the
        /// call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        public virtual extern bool Deleted([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnDelete);
        
        /// <summary>
        /// LockObject and UnlockObject take no arguments, and nothing in these declarations pairs
        /// them. A caller that locks must make sure UnlockObject runs itself, for example in a
        /// finally block, including when a call in between throws.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809369)]
        public virtual extern bool LockObject();
        
        /// <summary>
        /// UnlockObject returns bool like LockObject. A false result and a thrown COMException are
        /// two different failure paths that callers need to handle separately.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        public virtual extern bool UnlockObject();
        
        /// <summary>
        /// ObjectIsValid has no parameters, so any check it makes is against state the COM object
        /// holds at the time of the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809371)]
        public virtual extern bool ObjectIsValid();
        
        /// <summary>
        /// The BSTR the COM side returns is copied into a managed string, and the marshaler
        /// releases the native one, so the caller has nothing to free.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809372)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly start with a lowercase "is" but are methods, not
        /// properties, so they must be called with parentheses.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        public virtual extern bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        public virtual extern bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809375)]
        public virtual extern bool isReadOnly();
        
        /// <summary>
        /// ReferenceObject returns void and gives no success flag. If the COM side fails, the only
        /// signal is an exception raised from its HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        public virtual extern void ReferenceObject();
        
        /// <summary>
        /// rstResult is an ADO Recordset interface passed In/Out by ref. The COM side may replace
        /// the caller's recordset reference. Callers need the ADODB types referenced to compile
        /// against this member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809377)]
        public virtual extern bool FillASalesRep([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// pblnNewObject is an In/Out VARIANT_BOOL, so the flag the caller passes can be changed on
        /// return. Its DispId does not follow on directly from FillASalesRep's, so ids cannot be
        /// inferred by counting.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809381)]
        public virtual extern bool SaveToBackup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnNewObject);
        /// <summary>
        /// The getter and setter share one DispId, as IDispatch property-get and property-put do;
        /// the invoke kind tells them apart. The setter's value goes In only as a BSTR, so setting
        /// strCode never writes back into the caller's string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern string strCode { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }
    
    /// <summary>
    /// The CoClass attribute maps "new clsSELTAVOSalesReps()" to clsSELTAVOSalesRepsClass.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSalesRepsClass))]
    [System.Runtime.InteropServices.GuidAttribute("87FEE541-51D7-49B4-AA34-C3A2FA51D075")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSalesReps : _clsSELTAVOSalesReps, System.Collections.IEnumerable {
    }
    
    /// <summary>
    /// This is a sales-rep collection that, like the tax collection, implements IEnumerable. Its
    /// DispIds reuse numbers that appear on other classes in this namespace. That is allowed
    /// because DispIds only need to be unique within one interface.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("F3D956CB-8ABC-43E3-A212-1A7E87926647")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSalesRepsClass : _clsSELTAVOSalesReps, clsSELTAVOSalesReps, System.Collections.IEnumerable {
        
        /// <summary>
        /// DebugPrint here has the same DispId as DebugPrint on clsSELTAVOSelectionsClass. The two
        /// do not clash, because each call goes through its own object's interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// pblnLoadReferenceKeys is optional, with a default of false, so callers may leave it out.
        /// pcolSelections and pcolSequences are In/Out interface pointers, so after the call the
        /// caller's variables may refer to different collection objects.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// ListProperties takes no arguments and returns a clsSELTAVOProperties interface wrapped
        /// for managed use. A failing HRESULT becomes an exception rather than a null result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// As with the tax collection's Add, the returned clsSELTAVOSalesRep and the value left in
        /// pobjSalesRep are separate outputs. Nothing here says they are the same object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesRep Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSalesRep pobjSalesRep);
        
        /// <summary>
        /// Count() is the loop bound for index-based walks over Item. The base of the index range
        /// comes from the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        public virtual extern int Count();
        
        /// <summary>
        /// Remove returns a short status, not a bool. Its index argument is In/Out, so a loop
        /// counter passed directly can be changed by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        public virtual extern short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// Item returns the rep at plngIndex as an interface pointer. An index outside the
        /// collection's range is handled by the COM side, typically reported as an exception
        /// through its HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesRep Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// This is the same DISPID_NEWENUM and enumerator-wrapping arrangement as on the tax
        /// collection. Current yields object, so cast each element to clsSELTAVOSalesRep.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// The CoClass attribute maps "new clsSELTAVOSelection()" to clsSELTAVOSelectionClass.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSelectionClass))]
    [System.Runtime.InteropServices.GuidAttribute("6B6F4F7E-F16F-4B45-9F71-9851E5BEC973")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSelection : _clsSELTAVOSelection {
    }
    
    /// <summary>
    /// The selection object exposes only two members, both returning strings. It has no load, save
    /// or lock methods, so its content is set through whichever collection or code builds it.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("0805FAA8-D53B-460C-8CBF-945CE870FA6C")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSelectionClass : _clsSELTAVOSelection, clsSELTAVOSelection {
        
        /// <summary>
        /// DebugPrint returns a BSTR copied into a managed string, with the native copy freed by
        /// the marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// strSelection is a method, not a property, despite its name, so it is called as
        /// strSelection(). The text comes back as a BSTR converted to a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string strSelection();
    }
    
    /// <summary>
    /// The CoClass attribute maps "new clsSELTAVOSelections()" to clsSELTAVOSelectionsClass.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSelectionsClass))]
    [System.Runtime.InteropServices.GuidAttribute("985D892A-A3C3-4C63-81AA-17DA445989B7")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSelections : _clsSELTAVOSelections, System.Collections.IEnumerable {
    }
    
    /// <summary>
    /// This selection collection is enumerable like the others. It also has its own strSelection
    /// method, under a DispId different from the one on the single selection.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("FBEE8977-714E-44B0-813C-07392EEF740A")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSelectionsClass : _clsSELTAVOSelections, clsSELTAVOSelections, System.Collections.IEnumerable {
        
        /// <summary>
        /// DebugPrint here uses the same DispId as the sales-rep collection's DebugPrint. That is
        /// allowed because ids are scoped to one interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Add passes pobjSelection In/Out and returns a selection interface. Keep the return value
        /// rather than assuming the argument was stored as-is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSelection Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelection pobjSelection);
        
        /// <summary>
        /// Count() gives the number of selections and is the bound for index loops over Item.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern int Count();
        
        /// <summary>
        /// Remove takes the index In/Out and returns a 16-bit short whose meaning the COM object
        /// defines.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        public virtual extern short Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// Item returns the selection at plngIndex, using the collection's own index base.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSelection Item([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngIndex);
        
        /// <summary>
        /// This enumerator is declared like the other two; only the attribute order differs, which
        /// changes nothing at run time. Elements come back as object and need a cast to
        /// clsSELTAVOSelection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// The collection's strSelection returns a single string for the whole collection, separate
        /// from each item's strSelection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string strSelection();
    }
    
    /// <summary>
    /// The CoClass attribute maps "new clsSELTAVOSellingAllowance()" to clsSELTAVOSellingAllowanceClass.
    /// </summary>
    [System.Runtime.InteropServices.CoClassAttribute(typeof(clsSELTAVOSellingAllowanceClass))]
    [System.Runtime.InteropServices.GuidAttribute("8055C27C-609F-4BA6-A35F-87117DA863B9")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible)]
    public interface clsSELTAVOSellingAllowance : _clsSELTAVOSellingAllowance {
    }
    
    /// <summary>
    /// The selling-allowance object has the same load, save, lock and state-check members as the
    /// sales-rep class, plus pricing members. GetAllowance, GetUnitPrice and GetFreeItem exchange
    /// several values through In/Out arguments rather than return values.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2BEE3C16-52C5-44E3-82D0-FDC435234281")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOSellingAllowanceClass : _clsSELTAVOSellingAllowance, clsSELTAVOSellingAllowance {
        
        /// <summary>
        /// LoadObject takes the allowance id as an In/Out 32-bit int. Pass a copy if the caller's
        /// id must not change.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        public virtual extern bool LoadObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngObjId);
        
        /// <summary>
        /// GetObject looks up by a BSTR, named pstrDescription here rather than a code, and may
        /// return a new string instance in that variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809385)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrDescription);
        
        /// <summary>
        /// SaveObject has no parameters, so it saves whatever state the COM object holds after
        /// loading and any changes made through the other calls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809386)]
        public virtual extern bool SaveObject();
        
        /// <summary>
        /// RemoveObject acts on the currently held allowance, and its result comes back as a
        /// VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809387)]
        public virtual extern bool RemoveObject();
        
        /// <summary>
        /// RestoreObject has no arguments. A false result and a COMException are distinct outcomes
        /// for the caller to handle.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// pblnDelete crosses as an In/Out VARIANT_BOOL and may be rewritten. This is separate from
        /// the parameterless isDeleted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809389)]
        public virtual extern bool Deleted([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnDelete);
        
        /// <summary>
        /// As with the sales rep, nothing pairs LockObject with UnlockObject. Callers must make
        /// sure the unlock runs on every path, including when exceptions are thrown.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809390)]
        public virtual extern bool LockObject();
        
        /// <summary>
        /// UnlockObject returns bool. It is a separate call, and the COM object decides what
        /// happens if it runs without a prior lock.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809391)]
        public virtual extern bool UnlockObject();
        
        /// <summary>
        /// ObjectIsValid reports on the COM object's current state. It takes no input that could be
        /// checked on the managed side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        public virtual extern bool ObjectIsValid();
        
        /// <summary>
        /// The returned BSTR becomes a managed string, and the native copy is released by the
        /// marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809393)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// All six arguments are In/Out and must be assigned before the call, because C# ref
        /// requires it; null is accepted for the interface ones. pdateOfSale crosses as an OLE
        /// Automation date, where the time of day is the fractional part: 06:00 is .25 and noon is
        /// .5. pintUnit is a 16-bit short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809394)]
        public virtual extern bool GetAllowance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOCustomer pobjCustomer, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.DateTime pdateOfSale);
        
        /// <summary>
        /// All nine arguments are In/Out, so output-only slots such as pcurDiscount, pobjFreeItem
        /// or pstrComment still need a starting value. The four Currency values keep only four
        /// decimal places: 3.5m travels as 35000. The quantities are 32-bit ints, while
        /// pintFreeUnit is a 16-bit short, so passing an int there needs an explicit cast.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809395)]
        public virtual extern bool GetUnitPrice([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitPrice, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurDiscount, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngFreeQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintFreeUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrComment);
        
        /// <summary>
        /// GetFreeItem returns void, so results come back only through its five In/Out arguments.
        /// Failure shows up as an exception rather than a flag. pintUnit and pintFreeUnit are
        /// shorts; plngQuantity and plngFreeQuantity are ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        public virtual extern void GetFreeItem([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int plngFreeQuantity, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short pintFreeUnit);
        
        /// <summary>
        /// isChanged is a parameterless method returning VARIANT_BOOL. It reports the COM object's
        /// own change state, not anything tracked on the managed side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809397)]
        public virtual extern bool isChanged();
        
        /// <summary>
        /// isDeleted takes no arguments, unlike Deleted, which takes an In/Out flag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809398)]
        public virtual extern bool isDeleted();
        
        /// <summary>
        /// isReadOnly is called with parentheses; its answer comes from the COM object's state at
        /// the time of the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809399)]
        public virtual extern bool isReadOnly();
        
        /// <summary>
        /// ReferenceObject is void, so it offers no success flag. Errors arrive only as exceptions
        /// built from the COM HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        public virtual extern void ReferenceObject();
        
        /// <summary>
        /// FillASellingAllowance takes an ADO Recordset In/Out by ref, so the caller's recordset
        /// reference may be replaced on return.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809401)]
        public virtual extern bool FillASellingAllowance([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// FillAGridRow has the same signature as FillASellingAllowance but a separate DispId. The
        /// two are distinct members and are not interchangeable for late-bound callers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809402)]
        public virtual extern bool FillAGridRow([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// pblnNewObject is an In/Out VARIANT_BOOL. Its DispId skips past the ids that follow
        /// FillAGridRow, so ids here cannot be worked out by counting.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809406)]
        public virtual extern bool SaveToBackup([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool pblnNewObject);
    }
}
