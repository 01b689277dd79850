/*
 * Declares a creatable COM class whose members are all extern, so each call is forwarded through
 * runtime COM interop to the registered component and no state lives on the managed side. It
 * implements two interfaces; its methods carry consecutive DispIds from 0x60030012 to 0x60030020,
 * while its two properties use decimal ids in a separate range. Ref arguments cross in both
 * directions, so callers pass variables, and any component object handed back, such as the
 * messages object, arrives as an interface pointer.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using ADODB;

    /// <summary>
    /// COM coclass with no body. The GUID and each DispId must match the registered type library,
    /// or calls reach the wrong member.
    /// </summary>
    [Guid("B31483AB-02F9-4C27-942F-D280063D664D"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOCompanyClass : _clsSELTAVOCompany, clsSELTAVOCompany
    {
        /// <summary>
        /// Numbering begins at 0x60030012 because the interface declares earlier members. Keep
        /// these values as they are.
        /// </summary>
        [DispId(0x60030012), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool LoadObject(ref int plngObjId);
        /// <summary>
        /// The name crosses as a BSTR by reference; a plain ref parameter marshals both in and out,
        /// so the component may overwrite the caller's string.
        /// </summary>
        [DispId(0x60030013), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetObject([MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60030014), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SaveObject();
        [DispId(0x60030015), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RemoveObject();
        [DispId(0x60030016), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// The flag crosses by reference as a COM boolean, so pass a bool variable; isDeleted
        /// further down reads the state without any argument.
        /// </summary>
        [DispId(0x60030017), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        [DispId(0x60030018), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool LockObject();
        [DispId(0x60030019), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool UnlockObject();
        [DispId(0x6003001a), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// The string result carries no explicit MarshalAs here, so it uses the interop default for
        /// COM return strings, which is a BSTR.
        /// </summary>
        [DispId(0x6003001b), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string DebugPrint();
        [DispId(0x6003001c), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isChanged();
        [DispId(0x6003001d), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isDeleted();
        [DispId(0x6003001e), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isReadOnly();
        [DispId(0x6003001f), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The ADODB Recordset travels as an interface pointer by reference, so the variable passed
        /// in may refer to a different recordset after the call.
        /// </summary>
        [DispId(0x60030020), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool FillACompany([MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// Getter and setter share DispId 1745027301 with the property itself; the same number
        /// labels members on other interfaces without conflict, because DispIds are scoped per
        /// interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern VELVEVO.clsSELTAVOMessages mcdrMessages { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// The setter marks its value In only, so assigning the object id sends the value one way
        /// and never writes back into the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027302)]
        public virtual extern int lngObjectID { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In] set; }
    }
}
