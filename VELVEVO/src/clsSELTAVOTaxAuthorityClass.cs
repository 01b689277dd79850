/*
 * Wraps a COM class for .NET callers. Constructing it creates the COM class with the given Guid,
 * and each method is an extern call the runtime forwards to that object. A failing HRESULT arrives
 * as an exception. Most methods return a bool. DebugPrint returns a BSTR converted to a string,
 * and ReferenceObject returns nothing. Parameters are marshaled In and Out, so the COM side can
 * write back into the caller's variables.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("6EC893BC-EDE1-4729-86A9-064E3BE4B710"), ClassInterface(ClassInterfaceType.None), TypeLibType((short) 2)]
    public class clsSELTAVOTaxAuthorityClass : _clsSELTAVOTaxAuthority, clsSELTAVOTaxAuthority
    {
        // Methods
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// rstResult is an ADODB Recordset interface pointer passed by reference, so after the call
        /// the caller's variable may point to a different Recordset than the one passed in.
        /// </summary>
        [DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool FillATaxAuthority([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// pstrName crosses as a BSTR both ways. A null string goes as a null BSTR, and any string
        /// the COM side writes back replaces the caller's value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030009)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60030024), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool hasJurisdictionInIt();
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isChanged();
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isDeleted();
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isReadOnly();
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000e)]
        public virtual extern bool LockObject();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030015)]
        public virtual extern void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000b)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000c)]
        public virtual extern bool RestoreObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000a)]
        public virtual extern bool SaveObject();
        /// <summary>
        /// Bool arguments and results cross as COM booleans and are converted back to true or
        /// false. Because pblnNewObject is ref, its value after the call may differ from what was
        /// passed.
        /// </summary>
        [DispId(0x6003001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool UnlockObject();
    }
}
