/*
 * Declares the COM interface of a single tax-rate object that is loaded, edited, saved and deleted
 * through a COM component. LoadObject takes an object id. GetObject exchanges a tax authority, a
 * tax type and two grouping ids. SaveObject, RemoveObject, RestoreObject, Deleted, LockObject and
 * UnlockObject act on the object itself. The isChanged, isDeleted and isReadOnly queries report
 * its state, and FillATaxRate and SaveToBackup handle recordset and backup work.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((short) 0x10d0), Guid("621131AD-EC67-44B8-8927-DD9C5D176EFC")]
    public interface _clsSELTAVOTaxRate
    {
        /// <summary>
        /// plngObjId is marshaled both ways. The caller must pass an assignable int, which may hold
        /// a different value after the call.
        /// </summary>
        [DispId(0x60130011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// All four arguments go by reference, so afterwards the caller's authority, type and
        /// grouping variables may hold values the COM object assigned.
        /// </summary>
        [DispId(0x60130012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxAuthority pobjTaxAuthority, [MarshalAs(UnmanagedType.Interface), In, Out] ref clsSELTAVOTaxType pobjTaxType, [In, Out] ref int plngGroupingCID, [In, Out] ref int plngGroupingOID);
        [DispId(0x60130013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        [DispId(0x60130014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        [DispId(0x60130015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        /// <summary>
        /// Deleted takes its flag by reference, unlike isDeleted, which takes no argument and only
        /// returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130016)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x60130017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LockObject();
        [DispId(0x60130018), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        [DispId(0x60130019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ObjectIsValid();
        /// <summary>
        /// The string crosses as a COM BSTR, which the marshaler converts to a .NET string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6013001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        [DispId(0x6013001b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6013001c)]
        bool isDeleted();
        [DispId(0x6013001d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool isReadOnly();
        [DispId(0x6013001e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
        /// <summary>
        /// The recordset goes in and out by reference, so the COM object may fill it or hand back a
        /// different one.
        /// </summary>
        [DispId(0x6013001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool FillATaxRate([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// pblnNewObject is by reference, so its value may change after the call returns.
        /// </summary>
        [DispId(0x60130023), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
}
