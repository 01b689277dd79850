/*
 * Binds a COM coclass so managed code can create it and call its members. Every method here is an
 * extern stub with no managed body, and the runtime forwards each call to the COM object named by
 * the Guid attribute. Callers normally reach these members through the two implemented interfaces,
 * and the DispId on each member keeps late-bound IDispatch calls resolving to the same slot. Any
 * state, validation or required call order belongs to the COM object, because this declaration
 * holds no fields.
 */
namespace VELVEVO {
    /// <summary>
    /// ComImport makes `new` on this class perform COM activation with the Guid below instead of
    /// running a managed constructor. ClassInterface None means no extra class interface is
    /// generated. The TypeLibType flag marks the coclass as creatable.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    [System.Runtime.InteropServices.Guid("2C4C8A3B-E340-4ACE-BB82-3FBFD4C4E571")]
    public class clsSELTAVOTaxJurisdictionTypeClass : _clsSELTAVOTaxJurisdictionType, clsSELTAVOTaxJurisdictionType {
        
        /// <summary>
        /// The object id goes by reference, so the COM side may write back into the caller's
        /// variable. The bool is the COM method's own return value, while a failing HRESULT arrives
        /// as a .NET exception rather than as false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809356)]
        public virtual extern bool LoadObject(ref int plngObjId);
        
        /// <summary>
        /// Both arguments are marshaled as COM interface pointers and passed by reference, so the
        /// COM side can hand back different objects in the caller's variables. A null reference
        /// crosses as a null interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809357)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxType pobjTaxType);
        
        /// <summary>
        /// Takes no arguments, so whatever it works on comes from state the COM object already
        /// holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        public virtual extern bool SaveObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        public virtual extern bool RemoveObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// The flag is passed by reference, so besides the bool result the callee may change the
        /// caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        
        /// <summary>
        /// LockObject and UnlockObject are separate COM calls with no managed link between them, so
        /// any pairing, such as unlocking in a finally block, has to be kept by the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public virtual extern bool LockObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        public virtual extern bool UnlockObject();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        public virtual extern bool ObjectIsValid();

        /// <summary>
        /// The BStr return marshaling converts the COM string into an ordinary managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// The three is* queries take no arguments and report a bool from the COM object's state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        public virtual extern bool isChanged();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        public virtual extern bool isDeleted();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809368)]
        public virtual extern bool isReadOnly();

        /// <summary>
        /// Returns void, so its only visible outcome is a change inside the COM object or an
        /// exception raised from a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809369)]
        public virtual extern void ReferenceObject();

        /// <summary>
        /// The ADODB Recordset travels as a COM interface by reference, so the callee can use the
        /// caller's recordset or replace it in the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        public virtual extern bool FillATaxJurisdictionType(ref ADODB.Recordset rstResult);

        /// <summary>
        /// The bool goes by reference, so the callee may update it in the caller's variable as well
        /// as returning its own result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809374)]
        public virtual extern bool SaveToBackup(ref bool pblnNewObject);
    }
}
