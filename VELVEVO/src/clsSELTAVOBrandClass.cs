/*
 * Declares a COM-imported coclass for a single brand record whose methods have no managed body.
 * Each extern call is routed by the runtime through COM to the server registered under the class
 * GUID. Parameters marked In and Out and passed by ref are copied to the server and copied back,
 * so callers see any value the server writes into them. Strings cross as BSTRs, and FillABrand
 * exchanges an ADODB Recordset interface pointer.
 */
namespace VELVEVO
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so callers reach these
    /// members through the two implemented interfaces. TypeLibType(2) marks the coclass as
    /// creatable, and the GUID is the CLSID the runtime uses when an instance is created with new.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("B0689857-4A3B-4B9F-B55A-8BEA97E457FA"), ComImport, TypeLibType(2)]
    public class clsSELTAVOBrandClass : _clsSELTAVOBrand, clsSELTAVOBrand
    {
        /// <summary>
        /// Each DispId fixes the dispatch number by which the member is called through IDispatch.
        /// It must match the server's type library, or late-bound calls reach the wrong member or
        /// fail.
        /// </summary>
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SaveObject();
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool RemoveObject();
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool RestoreObject();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        public virtual extern bool LockObject();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        public virtual extern bool ObjectIsValid();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The return is marshaled as a VARIANT (UnmanagedType.Struct), so the object received can
        /// be any Automation type, such as a boxed string or number, or null for an empty variant.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object AttributeValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern short NumAttributes([Optional, In, Out, MarshalAs(UnmanagedType.BStr), DefaultParameterValue("")] ref string pstrID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030017)]
        public virtual extern bool isDeleted();
        [DispId(0x60030018), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isReadOnly();
        [DispId(0x60030019), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ReferenceObject();
        [DispId(0x6003001a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool FillABrand([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001e)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
}
