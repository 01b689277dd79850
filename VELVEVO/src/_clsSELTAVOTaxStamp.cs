/*
 * Declares the COM interface of a single tax-stamp object. Its object id is exposed as a get/set
 * pair, and GetObject exchanges a description string. The object has the same load, save, remove,
 * restore, lock and state-query members as the tax-rate object, but under different DispIds. Every
 * method has no C# body, and the runtime forwards each call to the COM object.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("35C7C352-94AD-4D31-B5FF-715BA51E9123"), TypeLibType((short) 0x10d0)]
    public interface _clsSELTAVOTaxStamp
    {
        /// <summary>
        /// get_lngObjectID and set_lngObjectID share DispId 0x68030003, which makes them the read
        /// and write accessors of one COM property. C# code calls them as methods, because no
        /// property is declared here.
        /// </summary>
        [DispId(0x68030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        int get_lngObjectID();
        /// <summary>
        /// The setter takes its value by reference, so it must be given an assignable int.
        /// </summary>
        [DispId(0x68030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_lngObjectID([In, Out] ref int p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6013000b)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The description goes in and out as a BSTR by reference, so the caller's string may be
        /// replaced after the call.
        /// </summary>
        [DispId(0x6013000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x6013000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SaveObject();
        [DispId(0x6013000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveObject();
        [DispId(0x60130010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RestoreObject();
        /// <summary>
        /// Deleted takes a by-reference flag, while isDeleted takes nothing and only reports state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130011)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130012)]
        bool LockObject();
        [DispId(0x60130013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130014)]
        bool ObjectIsValid();
        /// <summary>
        /// The returned text is marshaled from a COM BSTR into a .NET string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60130015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130016)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130017)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60130018)]
        bool isReadOnly();
        [DispId(0x60130019), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReferenceObject();
    }
}
