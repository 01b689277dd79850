/*
 * Declares COM interfaces through which managed code calls into objects implemented in unmanaged
 * code: a single UDA record (_clsCDRUDA), object-value and value records, and the collections that
 * hold them. Every interface is ComImport with no InterfaceType attribute, so it is treated as
 * dual and early-bound calls go through the vtable in declaration order, while the DispId values
 * serve late-bound IDispatch callers. Records are loaded, changed and saved through LoadObject,
 * GetObject and SaveObject, and their state is read through isChanged, isDeleted and isReadOnly.
 * The collections are filled by the GetObjects family and walked through Item, Count or foreach.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using ADODB;

    /// <summary>
    /// Interface for a single UDA record. The Guid must match the interface ID in the type library,
    /// or the cast from the COM object fails with InvalidCastException. Members must stay in this
    /// order, because reordering shifts vtable slots and makes calls reach the wrong native method.
    /// A failing HRESULT from any member is thrown as an exception, because none uses PreserveSig.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("398F1E19-9F24-4BBD-B76A-174CF8F627BD")]
    public interface _clsCDRUDA
    {
        /// <summary>
        /// The three ints are [In, Out] ref, so the native side may overwrite them. Callers should
        /// pass copies if they need the original values afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020017)]
        bool LoadUDAObjectValuesByUDAOID([In, Out] ref int plngTypeCID, [In, Out] ref int plngObjectOID, [In, Out] ref int plngUDAOid);
        /// <summary>
        /// The int arguments here come in the order type, UDA, object, unlike the method above. All
        /// three are ints, so a swapped argument compiles and fails silently.
        /// </summary>
        [DispId(0x60020018), MethodImpl(MethodImplOptions.InternalCall)]
        bool AddNewUDAObjectValue([In, Out] ref int plngTypeCID, [In, Out] ref int plngUDAOid, [In, Out] ref int plngObjectOID);
        /// <summary>
        /// The BStr return is converted to a managed string, and the native BSTR is freed by the
        /// marshaler.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x6002001a), MethodImpl(MethodImplOptions.InternalCall)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002001b)]
        bool RestoreObject();
        /// <summary>
        /// The flag is passed by reference, so its value after the call is whatever the native side
        /// leaves in it.
        /// </summary>
        [DispId(0x6002001c), MethodImpl(MethodImplOptions.InternalCall)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x6002001d), MethodImpl(MethodImplOptions.InternalCall)]
        bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x6002001e), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x6002001f), MethodImpl(MethodImplOptions.InternalCall)]
        bool SaveObject();
        [DispId(0x60020020), MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        [DispId(0x60020021), MethodImpl(MethodImplOptions.InternalCall)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020022)]
        bool isReadOnly();
        /// <summary>
        /// Takes an ADODB Recordset by reference, so the native side may replace the caller's
        /// Recordset with another instance.
        /// </summary>
        [DispId(0x60020023), MethodImpl(MethodImplOptions.InternalCall)]
        bool FillAUDA([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020037)]
        short getSequence();
        [DispId(0x60020038), MethodImpl(MethodImplOptions.InternalCall)]
        bool NameExists([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstr);
        [DispId(0x60020039), MethodImpl(MethodImplOptions.InternalCall)]
        bool HasObjectValue();
        [DispId(0x6002003a), MethodImpl(MethodImplOptions.InternalCall)]
        bool DeleteObjectValue();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002003b)]
        bool AnySingleNonAssigned();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002003c)]
        bool hasUDAValue();
        /// <summary>
        /// Callers from C# may omit pbln, which then defaults to true, or omit ref and pass plain
        /// values, as C# allows for ComImport interfaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020041)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getTypeString([In, Out] ref int plngTypeCID, [In, Out, Optional, DefaultParameterValue(true)] ref bool pbln);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020042)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getUDAValues();
        /// <summary>
        /// When plngTypeCID is omitted, -1 is passed.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020043)]
        string getUDAObjectValue([In, Out] ref int plngOID, [In, Out, Optional, DefaultParameterValue(-1)] ref int plngTypeCID);
        /// <summary>
        /// All three strings travel as BSTRs in both directions, so each variable may hold a
        /// different string after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020044)]
        int getBackUDAValueOID([In, Out, MarshalAs(UnmanagedType.BStr)] ref string str1, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string str2, [Out, MarshalAs(UnmanagedType.BStr), In] ref string str3);
        /// <summary>
        /// The string parameters have the same names as the strValues and strValueOIDs results of
        /// _clsCDRUDAValues. The int parameter is passed by reference and may be changed.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60020045), MethodImpl(MethodImplOptions.InternalCall)]
        string getBackUDAValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string strValues, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string strOIDs, [In, Out] ref int lngOID);
    }

    /// <summary>
    /// Interface for one object-value record. Its DispIds start at 0x60020009, but only the member
    /// order and the Guid fix how calls bind.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("448882F8-75FE-4383-A7F2-AC53FFB4B5D0")]
    public interface _clsCDRUDAObjectValue
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020009)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// Parameter order here is object, UDA, type, not the type-first order used by the
        /// collection methods below.
        /// </summary>
        [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObject([In, Out] ref int plngObjectOID, [In, Out] ref int plngUDAOid, [In, Out] ref int plngTypeCID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000c)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000d)]
        bool isChanged();
        [DispId(0x6002000e), MethodImpl(MethodImplOptions.InternalCall)]
        bool isDeleted();
        [DispId(0x6002000f), MethodImpl(MethodImplOptions.InternalCall)]
        bool isReadOnly();
        [DispId(0x60020010), MethodImpl(MethodImplOptions.InternalCall)]
        bool FillAUDAObjectValue([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }

    /// <summary>
    /// Collection of object-value records. It inherits IEnumerable, so C# foreach binds to the
    /// GetEnumerator declared below.
    /// </summary>
    [ComImport, Guid("C2736D16-EA7F-412F-8F03-DA24A3CB1131"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsCDRUDAObjectValues : IEnumerable
    {
        /// <summary>
        /// The optional flag defaults to false when omitted. The selection and sequence collections
        /// are passed by reference and may be replaced.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020004)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020005)]
        bool GetObjectsByItemOID([In, Out] ref int plngTypeCID, [In, Out] ref int plngObjectOID);
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjectsByUDAOID([In, Out] ref int plngTypeCID, [In, Out] ref int plngObjectOID, [In, Out] ref int plngUDAOid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Takes the item by reference and also returns a clsCDRUDAObjectValue reference. The
        /// returned reference should be used, since the native side may return a different object.
        /// </summary>
        [DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDAObjectValue Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRUDAObjectValue pobjUDAObjectValue);
        [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        /// <summary>
        /// Removes by the index passed and returns a short, not a bool like most members here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000b)]
        short Remove([In, Out] ref int plngIndex);
        [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)]
        bool RemoveAll();
        [DispId(0x6002000d), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDAObjectValue Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the native
        /// IEnumVARIANT as a managed IEnumerator, which makes foreach work. TypeLibFunc 0x40 marks
        /// the member hidden in the type library. `new` is needed because IEnumerable already
        /// declares GetEnumerator.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        new IEnumerator GetEnumerator();
        [DispId(0x6002000e), MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000f)]
        bool ItemSet([In, Out] ref int plngTypeCID, [In, Out] ref int plngObjectOID, [In, Out] ref int plngUDAOid);
        /// <summary>
        /// These SpecialName accessors form two properties: lngUDAValueOID (DispId 0x68030001) and
        /// strUDAValue (DispId 0x68030000). A getter and its setter share one DispId. The getters
        /// come before the setters, and that interleaving is part of the vtable order.
        /// </summary>
        [SpecialName, DispId(0x68030001), MethodImpl(MethodImplOptions.InternalCall)]
        int get_lngUDAValueOID();
        [DispId(0x68030000), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strUDAValue();
        /// <summary>
        /// The setter takes its value by reference, as COM property-put methods here are declared,
        /// so C# calls it as a method with a variable.
        /// </summary>
        [SpecialName, DispId(0x68030001), MethodImpl(MethodImplOptions.InternalCall)]
        void set_lngUDAValueOID([In, Out] ref int p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030000), SpecialName]
        void set_strUDAValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
    }

    /// <summary>
    /// Interface for one value record. It adds MarkForDelete alongside Deleted, and both take a
    /// bool by reference.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("3EB27E34-C067-462C-A97F-61801B463F35")]
    public interface _clsCDRUDAValue
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020005)]
        bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x60020006), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObject([In, Out] ref int plngUDAOid, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjectByUDAOID([In, Out] ref int plngUDAOid);
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)]
        bool SaveObject();
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall)]
        string DebugPrint();
        [DispId(0x6002000a), MethodImpl(MethodImplOptions.InternalCall)]
        bool RestoreObject();
        [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall)]
        bool Deleted([In, Out] ref bool pblnDelete);
        /// <summary>
        /// Declared separately from Deleted and holding its own vtable slot. The pair must not be
        /// merged or reordered.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000c)]
        bool MarkForDelete([In, Out] ref bool pblnDelete);
        [DispId(0x6002000d), MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000e)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000f)]
        bool isReadOnly();
        [DispId(0x60020010), MethodImpl(MethodImplOptions.InternalCall)]
        bool FillAUDAValue([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }

    /// <summary>
    /// Collection of value records, enumerable like _clsCDRUDAObjectValues, with extra members
    /// AddYesNo, CountNotDeleted and the string-producing methods.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("92FA2D68-199F-4F31-9043-8D4240BB03B1")]
    public interface _clsCDRUDAValues : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020004)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetObjectsByUDAOID([In, Out] ref int plngUDAOid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020006)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsCDRUDAValue Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRUDAValue pobjUDAValue);
        /// <summary>
        /// Takes a UDA object ID by reference and returns only a bool.
        /// </summary>
        [DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall)]
        bool AddYesNo([In, Out] ref int plngUDAOid);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000a)]
        int Count();
        /// <summary>
        /// Declared next to Count and returns an int. What it leaves out is decided on the native
        /// side.
        /// </summary>
        [DispId(0x6002000b), MethodImpl(MethodImplOptions.InternalCall)]
        int CountNotDeleted();
        [DispId(0x6002000c), MethodImpl(MethodImplOptions.InternalCall)]
        short Remove([In, Out] ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000d)]
        bool RemoveAll();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000e)]
        clsCDRUDAValue Item([In, Out] ref int plngIndex);
        /// <summary>
        /// Same DISPID_NEWENUM and custom marshaler as the other collection, but without the hidden
        /// TypeLibFunc flag.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Declared as a method rather than a property, so it is called with parentheses and holds
        /// a single vtable slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002000f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string strValues();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020010)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string strValueOIDs();
        [DispId(0x60020011), MethodImpl(MethodImplOptions.InternalCall)]
        bool isChanged();
        /// <summary>
        /// Parameter order is UDA ID, then name, matching _clsCDRUDAValue.GetObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020012)]
        bool ItemSet([In, Out] ref int plngUDAOid, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60020013), MethodImpl(MethodImplOptions.InternalCall)]
        bool UDAValueMarkForDelete([In, Out] ref bool pblnDelete);
        /// <summary>
        /// get_strName and set_strName share DispId 0x68030000 and together form the strName
        /// property. The setter takes its string by reference.
        /// </summary>
        [SpecialName, DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strName();
        [SpecialName, DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall)]
        void set_strName([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
    }
}
