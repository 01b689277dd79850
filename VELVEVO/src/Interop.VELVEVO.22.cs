/*
 * Declares the .NET side of four COM classes so managed code can create them with new and call
 * them directly. Every method is extern with InternalCall and has no C# body: the runtime forwards
 * each call to the COM object and marshals arguments as the attributes direct. No fields exist
 * here, so all object state lives in the COM objects. Three of the classes expose load, get, save,
 * delete-flag and change-flag calls, and each has a Fill method that takes an ADODB recordset. The
 * fourth is a collection with Add, Count, Remove, Item and a COM enumerator, so foreach can walk
 * it.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    using ADODB;
    
    
    /// <summary>
    /// ComImport with this Guid makes new clsCDRUDAClass() ask COM for the class registered under
    /// that GUID, and a COMException comes back if none is registered. ClassInterfaceType.None
    /// means members are reached through the implemented interfaces. The ComSourceInterfaces string
    /// names the event source interfaces, separated by null characters and closed by a double null,
    /// so editing it changes which events can be hooked.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("6D70F254-2586-4541-BEDA-888C6B827251")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRUDA\0\0")]
    public class clsCDRUDAClass : _clsCDRUDA, clsCDRUDA, __clsCDRUDA_Event {
        
        /// <summary>
        /// Each DispId must equal the id in the COM type library, or late-bound calls reach the
        /// wrong member. All three ints go by reference, so the COM side can write back into the
        /// caller's variables. The order here is type, object, then UDA id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        public virtual extern bool LoadUDAObjectValuesByUDAOID(ref int plngTypeCID, ref int plngObjectOID, ref int plngUDAOid);
        
        /// <summary>
        /// The arguments come in a different order from LoadUDAObjectValuesByUDAOID: type, UDA id,
        /// then object. Passing (type, obj, uda) as in that method swaps the two ids without any
        /// compile error, because all three are int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        public virtual extern bool AddNewUDAObjectValue(ref int plngTypeCID, ref int plngUDAOid, ref int plngObjectOID);
        
        /// <summary>
        /// The BSTR that comes back is copied into a managed string, and the marshaler frees the
        /// native BSTR, so the caller has nothing to release.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Takes no arguments, so it acts only on state already held inside the COM object, such as
        /// state set by an earlier LoadObject or GetObject.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809371)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// With no MarshalAs, a bool crosses as the COM VARIANT_BOOL, where true is -1 and false is
        /// 0. Because it is passed by reference, the COM side can also change the caller's
        /// variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809372)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        
        /// <summary>
        /// The id is passed by reference as a 32-bit int, the same width as a COM long.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        public virtual extern bool LoadObject(ref int plngObjId);
        
        /// <summary>
        /// The description goes in and out as a BSTR, so after the call the caller's string
        /// variable may refer to a different string set by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrDescription);
        
        /// <summary>
        /// Persists whatever state the COM object holds. The bool result is produced entirely on
        /// the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809375)]
        public virtual extern bool SaveObject();
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly take no input and report flags kept inside the COM
        /// object. Between them sit only DispIds 1610809376 to 1610809378.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809376)]
        public virtual extern bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809377)]
        public virtual extern bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809378)]
        public virtual extern bool isReadOnly();
        
        /// <summary>
        /// The recordset crosses as an interface pointer. Because it is by reference, the COM side
        /// can hand back a different recordset object in the caller's variable. Callers need the
        /// ADODB interop types to build one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809379)]
        public virtual extern bool FillAUDA([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        
        /// <summary>
        /// Returns a short, a 16-bit value limited to -32768 through 32767, not an int like the id
        /// parameters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809399)]
        public virtual extern short getSequence();
        
        /// <summary>
        /// The name goes by reference as a BSTR, so the COM side may also rewrite the caller's
        /// string during the check.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        public virtual extern bool NameExists([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstr);
        
        /// <summary>
        /// HasObjectValue and DeleteObjectValue take no arguments. They work on the object values
        /// held by this COM instance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809401)]
        public virtual extern bool HasObjectValue();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809402)]
        public virtual extern bool DeleteObjectValue();
        
        /// <summary>
        /// Parameterless query. Its bool result, like every bool here, arrives as a VARIANT_BOOL
        /// and is converted to a .NET bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809403)]
        public virtual extern bool AnySingleNonAssigned();
        
        /// <summary>
        /// The lower-case spelling differs from HasObjectValue. Callers must use the exact casing,
        /// because C# matches member names case-sensitively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809404)]
        public virtual extern bool hasUDAValue();
        
        /// <summary>
        /// pbln is optional with a default of true, so a C# caller that leaves it out sends true.
        /// Both arguments still go by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809409)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string getTypeString(ref int plngTypeCID, [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(true)] ref bool pbln);
        
        /// <summary>
        /// Returns one BSTR string built by the COM object from its own state, with no input from
        /// the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809410)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string getUDAValues();
        
        /// <summary>
        /// plngTypeCID is optional with a default of -1. Calling with only plngOID sends -1 as the
        /// second argument, and the COM side decides what -1 means.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809411)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string getUDAObjectValue(ref int plngOID, [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(-1)] ref int plngTypeCID);
        
        /// <summary>
        /// Three strings go in by reference as BSTRs and an int comes back. Any of the three caller
        /// variables may be replaced by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809412)]
        public virtual extern int getBackUDAValueOID([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string str1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string str2, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string str3);
        
        /// <summary>
        /// Takes two strings and an int, all by reference, and returns a string. The parameter
        /// order is strValues, strOIDs, then lngOID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809413)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string getBackUDAValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strValues, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strOIDs, ref int lngOID);
    }
    
    /// <summary>
    /// clsCDRUDAObjectValueClass
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("10A728BC-AE0E-43E4-B9E7-882BDEE08810")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FAppObject | System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FPreDeclId)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRUDAObjectValue\0\0")]
    public class clsCDRUDAObjectValueClass : _clsCDRUDAObjectValue, clsCDRUDAObjectValue, __clsCDRUDAObjectValue_Event {
        
        /// <summary>
        /// Besides FCanCreate, this class carries FAppObject and FPreDeclId in its type library
        /// flags. Its DispIds start at 1610809353, a value the other classes reuse, which is
        /// allowed because a dispatch id only has to be unique within one interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Same shape as LoadObject on the other classes: one id by reference and a bool result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        public virtual extern bool LoadObject(ref int plngObjId);
        
        /// <summary>
        /// The order is object, UDA id, then type. That differs from both
        /// LoadUDAObjectValuesByUDAOID and AddNewUDAObjectValue, so the ints must be matched by
        /// name when callers move between these classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        public virtual extern bool GetObject(ref int plngObjectOID, ref int plngUDAOid, ref int plngTypeCID);
        
        /// <summary>
        /// Saves the state of this single object-value instance inside the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        public virtual extern bool SaveObject();
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly have the same shape here as on clsCDRUDAClass, but
        /// they are separate members with their own DispIds, 1610809357 to 1610809359.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        public virtual extern bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        public virtual extern bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        public virtual extern bool isReadOnly();
        
        /// <summary>
        /// Passes an ADODB recordset by reference as an interface pointer, exactly as FillAUDA does
        /// on clsCDRUDAClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        public virtual extern bool FillAUDAObjectValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
    }
    
    /// <summary>
    /// clsCDRUDAObjectValuesClass
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("7ABA295B-00D8-4EB0-8874-76420765AA3F")]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRUDAObjectValues\0\0")]
    public class clsCDRUDAObjectValuesClass : _clsCDRUDAObjectValues, clsCDRUDAObjectValues, __clsCDRUDAObjectValues_Event, System.Collections.IEnumerable {
        
        /// <summary>
        /// This collection class also implements IEnumerable through the COM enumerator declared
        /// below. pblnLoadReferenceKeys defaults to false when left out, and both selection
        /// arguments cross as interface pointers by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// Takes only type and object ids, both by reference. GetObjectsByUDAOID adds a UDA id as a
        /// third argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        public virtual extern bool GetObjectsByItemOID(ref int plngTypeCID, ref int plngObjectOID);
        
        /// <summary>
        /// Uses the same type, object, UDA order as LoadUDAObjectValuesByUDAOID and ItemSet, so the
        /// same three variables can be passed to all three.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        public virtual extern bool GetObjectsByUDAOID(ref int plngTypeCID, ref int plngObjectOID, ref int plngUDAOid);
        
        /// <summary>
        /// Returns an interface pointer, which the runtime wraps in a managed object that the
        /// caller holds like any other reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        
        /// <summary>
        /// Returns a BSTR copied into a managed string. Its DispId, 1610809352, is unrelated to
        /// DebugPrint on the other classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// The element goes in by reference and an element interface comes back, both marshaled as
        /// interface pointers. The caller's variable may be replaced during the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsCDRUDAObjectValue Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsCDRUDAObjectValue pobjUDAObjectValue);
        
        /// <summary>
        /// Declared as a method rather than a property, so callers write Count() with parentheses.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        public virtual extern int Count();
        
        /// <summary>
        /// The index goes by reference and a short comes back. The valid index range is decided by
        /// the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        public virtual extern short Remove(ref int plngIndex);
        
        /// <summary>
        /// Takes no arguments and acts on every element this COM collection holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        public virtual extern bool RemoveAll();
        
        /// <summary>
        /// Item is a plain method, not a C# indexer, so elements are read as Item(ref i) with an
        /// int variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsCDRUDAObjectValue Item(ref int plngIndex);
        
        /// <summary>
        /// Reports the collection's own change flag through DispId 1610809358, separate from the
        /// flag of each element.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        public virtual extern bool isChanged();
        
        /// <summary>
        /// Same three ints in the same order as GetObjectsByUDAOID, each passed by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        public virtual extern bool ItemSet(ref int plngTypeCID, ref int plngObjectOID, ref int plngUDAOid);
        
        /// <summary>
        /// DispId -4 is the id COM reserves for a collection's new-enum member. The custom
        /// marshaler wraps the returned COM enumerator as an IEnumerator, so foreach over this
        /// class works. FHidden keeps the member out of type-library browsers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// SpecialName marks this as a property accessor. It shares DispId 1745027073 with
        /// set_lngUDAValueOID, which is how COM pairs a property's get and put. No C# property is
        /// declared here, so callers call the methods directly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        public virtual extern int get_lngUDAValueOID();
        
        /// <summary>
        /// Reads the string property that shares DispId 1745027072 with set_strUDAValue. The BSTR
        /// is copied into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string get_strUDAValue();
        
        /// <summary>
        /// The put half of the lngUDAValueOID pair. The new value goes by reference in p0.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027073)]
        public virtual extern void set_lngUDAValueOID(ref int p0);
        
        /// <summary>
        /// The put half of the strUDAValue pair. The string crosses as a BSTR by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(1745027072)]
        public virtual extern void set_strUDAValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string p0);
    }
    
    /// <summary>
    /// clsCDRUDAValueClass
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("A2BBE6A5-6A24-4A6E-A24C-CCA9EE041607")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRUDAValue\0\0")]
    public class clsCDRUDAValueClass : _clsCDRUDAValue, clsCDRUDAValue, __clsCDRUDAValue_Event {
        
        /// <summary>
        /// This class carries only FCanCreate, like clsCDRUDAClass. LoadObject takes one id by
        /// reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        public virtual extern bool LoadObject(ref int plngObjId);
        
        /// <summary>
        /// Takes a UDA id and a name, both by reference, so either caller variable can be
        /// rewritten.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        public virtual extern bool GetObject(ref int plngUDAOid, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName);
        
        /// <summary>
        /// The single-argument form of GetObject: only the UDA id, with no name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        public virtual extern bool GetObjectByUDAOID(ref int plngUDAOid);
        
        /// <summary>
        /// Persists this instance's state through the COM object. Like the rest, it returns bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        public virtual extern bool SaveObject();
        
        /// <summary>
        /// Returns a BSTR copied into a managed string, which the caller does not free.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Parameterless, like RestoreObject on clsCDRUDAClass, but it is a separate member with
        /// DispId 1610809354.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// Deleted and MarkForDelete have identical signatures, one ref bool in and a bool out.
        /// Only the name and the DispIds 1610809355 and 1610809356 tell them apart, so calling the
        /// wrong one compiles without warning.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809356)]
        public virtual extern bool MarkForDelete(ref bool pblnDelete);
        
        /// <summary>
        /// isChanged, isDeleted and isReadOnly report flags held inside the COM object and take no
        /// arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809357)]
        public virtual extern bool isChanged();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809358)]
        public virtual extern bool isDeleted();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809359)]
        public virtual extern bool isReadOnly();
        
        /// <summary>
        /// Takes the recordset by reference as an interface pointer, like the Fill methods on the
        /// other two single-object classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        public virtual extern bool FillAUDAValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
    }
}
