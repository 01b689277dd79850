/*
 * Declares a managed class whose members are all extern InternalCall stubs, so each call is passed
 * by the runtime to the COM coclass named by the Guid attribute and none of them runs C# code. The
 * class exposes no class interface of its own: callers reach its methods through the two
 * interfaces it lists, or late-bound through the DispId on each member. Most methods return a
 * bool, and every parameter is passed by reference with In and Out marshaling, so the COM side
 * gets the caller's value and may write a new one back. The class declares no fields, so any state
 * or call order lives in the COM object.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with this Guid makes `new` on this class create the registered COM object.
    /// FCanCreate marks the coclass as creatable, and ClassInterfaceType.None leaves its members
    /// reachable only through the listed interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("CFD28DFC-0BB9-46B0-9D7F-DC50A1F180DE")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVODeliveryRouteStopClass : _clsSELTAVODeliveryRouteStop, clsSELTAVODeliveryRouteStop
    {
        #region Methods
        /// <summary>
        /// plngObjId travels in and back out, so after the call the caller's variable holds
        /// whatever the COM method left in it. As with every method here, a failing HRESULT
        /// surfaces as an exception rather than as a false result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        virtual public extern bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);
        #endregion
        #region Methods
        /// <summary>
        /// The route is marshaled as a COM interface pointer, and both arguments are In/Out. The
        /// caller's route reference and stop number can therefore both be replaced when the call
        /// returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        virtual public extern bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVODeliveryRoute pobjDeliveryRoute, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngStopNumber);
        #endregion
        #region Methods
        /// <summary>
        /// Same parameter shape as GetObject: a route interface and an int, both passed in and
        /// written back. Only the meaning of the int differs by name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        virtual public extern bool LoadObjectByRouteCustomer([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVODeliveryRoute pobjDeliveryRoute, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngCustomerNumber);
        #endregion
        #region Methods
        /// <summary>
        /// Takes no arguments, so it works only on state already inside the COM object. Whatever
        /// must have been loaded first is decided there, not by this stub.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        virtual public extern bool SaveObject();
        #endregion
        #region Methods
        /// <summary>
        /// No managed-side checks run before the call. Calling it on an object that was never
        /// loaded is handled, or not, entirely by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        virtual public extern bool RemoveObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        virtual public extern bool RestoreObject();
        #endregion
        #region Methods
        /// <summary>
        /// pblnDelete is In/Out, so the flag the caller passes may be overwritten before the bool
        /// result comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        virtual public extern bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        #endregion
        #region Methods
        /// <summary>
        /// Nothing on the managed side tracks lock state. Any balance between this call and
        /// UnlockObject is left to the caller and the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        virtual public extern bool LockObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        virtual public extern bool UnlockObject();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        virtual public extern bool ObjectIsValid();
        #endregion
        #region Methods
        /// <summary>
        /// The returned BSTR is copied into a .NET string by the marshaler, which also frees the
        /// native string, so the caller owns only the managed copy.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string DebugPrint();
        #endregion
        #region Methods
        /// <summary>
        /// The three is* queries take no arguments and return a bool read from the COM object at
        /// the moment of the call. Nothing is cached here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        virtual public extern bool isChanged();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        virtual public extern bool isDeleted();
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        virtual public extern bool isReadOnly();
        #endregion
        #region Methods
        /// <summary>
        /// Returns void, so the only sign of failure a caller can see is an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        virtual public extern void ReferenceObject();
        #endregion
        #region Methods
        /// <summary>
        /// The ADODB.Recordset is passed as an interface pointer by reference. The COM side reads
        /// it and may hand back a different recordset in the same variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        virtual public extern bool FillADeliveryRouteStop([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        #endregion
        #region Methods
        /// <summary>
        /// pblnNewObject is In/Out like every flag here, so the caller's variable may change after
        /// the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        virtual public extern bool SaveToBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnNewObject);
        #endregion
    }
}

#pragma warning restore 1591
