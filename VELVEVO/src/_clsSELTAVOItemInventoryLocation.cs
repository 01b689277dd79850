/*
 * Gives .NET access to a single COM item inventory location object: loading by id, saving,
 * removing, restoring, locking and unlocking, state queries, attribute metadata and filling from
 * an ADO recordset. Every member is forwarded to the COM instance behind the reference, and that
 * instance keeps the object's state between calls. Declaration order fixes vtable slots, so
 * members must not be reordered.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("03CF28F4-F36D-4DE2-B2A1-75D5C78D9FA9"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOItemInventoryLocation
    {
        /// <summary>
        /// pstrID is an optional BSTR passed by reference. If it is omitted, the declared default
        /// is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        short NumAttributes([In, Out, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// plngObjId is an in/out ref, so pass a variable; the COM side may write back to it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        bool LoadObject([In, Out] ref int plngObjId);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        bool RestoreObject();
        /// <summary>
        /// Takes the flag by reference, marshaled as a VARIANT_BOOL. isDeleted, by contrast, takes
        /// no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)]
        bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030016)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030017)]
        void ReferenceObject();
        /// <summary>
        /// rstResult is an ADODB Recordset passed as an in/out interface pointer.
        /// pblnLoadReferenceKeys defaults to false when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030018)]
        bool FillAItemInventoryLocation([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
    }
}
