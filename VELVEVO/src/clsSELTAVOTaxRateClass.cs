/*
 * Binds a creatable COM coclass whose members the runtime forwards to the COM object named by the
 * Guid. None of the extern stubs has a managed body. GetObject differs from its jurisdiction-type
 * counterpart: it passes a tax authority, a tax type and two integers, all by reference. State,
 * locking and any required call order live inside the COM object, since the managed class declares
 * no fields.
 */
namespace VELVEVO {
    /// <summary>
    /// `new` on this class runs COM activation with the Guid below. No class interface is
    /// generated, so the implemented interfaces carry the members.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.Guid("2075B60B-3594-47D9-B4B8-82ED46B9ADB1")]
    public class clsSELTAVOTaxRateClass : _clsSELTAVOTaxRate, clsSELTAVOTaxRate {
        
        /// <summary>
        /// The id is passed by reference. A failing HRESULT becomes a .NET exception, and otherwise
        /// the bool is the COM return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public virtual extern bool LoadObject(ref int plngObjId);
        
        /// <summary>
        /// Both objects cross as COM interface pointers by reference. The two integers also go by
        /// reference, so the COM side may write any of the four back into the caller's variables.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxAuthority pobjTaxAuthority, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxType pobjTaxType, ref int plngGroupingCID, ref int plngGroupingOID);
        
        /// <summary>
        /// No arguments, so it acts on state the COM object already holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        public virtual extern bool SaveObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        public virtual extern bool RemoveObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// The bool argument is by reference, so the callee may alter the caller's variable in
        /// addition to the result it returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        
        /// <summary>
        /// Locking and unlocking are independent COM calls. Keeping them paired, for example in
        /// try/finally, is up to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        public virtual extern bool LockObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809368)]
        public virtual extern bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809369)]
        public virtual extern bool ObjectIsValid();

        /// <summary>
        /// The BSTR result is converted into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// The is* members are argument-free queries whose bool comes from the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809371)]
        public virtual extern bool isChanged();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809372)]
        public virtual extern bool isDeleted();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809373)]
        public virtual extern bool isReadOnly();

        /// <summary>
        /// A void call, so its effect shows only inside the COM object or as an exception from a
        /// failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809374)]
        public virtual extern void ReferenceObject();

        /// <summary>
        /// The ADODB Recordset crosses as a COM interface by reference, so the callee can read it
        /// or replace the caller's recordset variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809375)]
        public virtual extern bool FillATaxRate(ref ADODB.Recordset rstResult);

        /// <summary>
        /// The bool flag is by reference and may be updated by the callee.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809379)]
        public virtual extern bool SaveToBackup(ref bool pblnNewObject);
    }
}
