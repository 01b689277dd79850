/*
 * Wraps a COM persistent object, with every member an extern InternalCall stub forwarded to the
 * coclass named by the Guid. It has the same set of load, save, remove, restore, lock and
 * state-query methods as the delivery route stop class. It also adds an lngObjectID property and a
 * lookup by a string code instead of by route. Property access goes through a get/set accessor
 * pair sharing one DispId, while the methods return bool or string results from the COM object.
 * Every parameter is passed by reference with In and Out marshaling.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Creatable COM coclass with no class interface. Members are reached through the two listed
    /// interfaces or by DispId.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("05C555DC-6A48-4E79-AD86-9807644AAF89")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOInvTranReasonClass : _clsSELTAVOInvTranReason, clsSELTAVOInvTranReason
    {
        #region Properties
        /// <summary>
        /// SpecialName marks this and set_lngObjectID as property accessors, and they share one
        /// DispId, so late-bound callers see a single lngObjectID property with get and put.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        virtual public extern int get_lngObjectID();
        /// <summary>
        /// The setter takes its value by reference with In/Out marshaling, so even assigning the
        /// property can change the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027074)]
        virtual public extern void set_lngObjectID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int p0);
        #endregion
        #region Methods
        /// <summary>
        /// plngObjId is passed in and may be written back, so the caller's variable can hold a
        /// different value afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        virtual public extern bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);
        #endregion
        #region Methods
        /// <summary>
        /// The code is a BSTR passed by reference. The COM side may replace the caller's string as
        /// well as return the bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        virtual public extern bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);
        #endregion
        #region Methods
        /// <summary>
        /// Takes no arguments and acts on whatever the COM object currently holds. Any failure
        /// other than a false result comes back as an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        virtual public extern bool SaveObject();
        #endregion
        #region Methods
        /// <summary>
        /// No managed checks precede the call. Whether the object must be loaded or locked first is
        /// decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        virtual public extern bool RemoveObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        virtual public extern bool RestoreObject();
        #endregion
        #region Methods
        /// <summary>
        /// The flag is In/Out, so its value after the call may differ from the one passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        virtual public extern bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        #endregion
        #region Methods
        /// <summary>
        /// Lock state is not tracked on the managed side. Pairing this with UnlockObject is up to
        /// the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        virtual public extern bool LockObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        virtual public extern bool UnlockObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        virtual public extern bool ObjectIsValid();
        #endregion
        #region Methods
        /// <summary>
        /// The returned BSTR is copied into a managed string and the native string is freed by the
        /// marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string DebugPrint();
        #endregion
        #region Methods
        /// <summary>
        /// Each is* query reads the COM object's current state on every call. Nothing is cached in
        /// this class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        virtual public extern bool isChanged();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        virtual public extern bool isDeleted();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        virtual public extern bool isReadOnly();
        #endregion
        #region Methods
        /// <summary>
        /// Returns void, so only an exception can signal failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        virtual public extern void ReferenceObject();
        #endregion
        #region Methods
        /// <summary>
        /// The ADODB.Recordset travels as an interface pointer by reference, so the caller's
        /// recordset variable may be replaced by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        virtual public extern bool FillAInvTranReason([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        #endregion
        #region Methods
        /// <summary>
        /// pblnNewObject is In/Out, so the caller's flag may be rewritten when the call returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        virtual public extern bool SaveToBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnNewObject);
        #endregion
    }
}

#pragma warning restore 1591
