#pragma warning disable 1591

namespace VELVEVO
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The ComSourceInterfaces string names the event source interface, with null characters
    /// separating and closing the list; implementing __clsCDRUDAValues_Event lets managed code
    /// attach handlers to events the COM object raises.
    /// </summary>
    [ComImport()]
    [Guid("9766E812-FB00-4AB7-A791-B8782C900009")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("VELVEVO.__clsCDRUDAValues\0\0")]
    public class clsCDRUDAValuesClass : _clsCDRUDAValues, clsCDRUDAValues, __clsCDRUDAValues_Event, System.Collections.IEnumerable
    {
        /// <summary>
        /// pblnLoadReferenceKeys is optional and falls back to false; all three arguments are
        /// in/out, so whatever the COM side leaves in them is written back into the caller's
        /// variables.
        /// </summary>
        [DispId(0x60030004)]
        public virtual extern bool GetObjects([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In][Out] [Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030005)]
        public virtual extern bool GetObjectsByUDAOID([In][Out] ref int plngUDAOid);
        [DispId(0x60030006)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60030007)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRUDAValue Add([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsCDRUDAValue pobjUDAValue);
        [DispId(0x60030009)]
        public virtual extern bool AddYesNo([In][Out] ref int plngUDAOid);
        [DispId(0x6003000a)]
        public virtual extern int Count();
        [DispId(0x6003000b)]
        public virtual extern int CountNotDeleted();
        /// <summary>
        /// Remove returns a 16-bit short, which is COM's Integer, while the index is a 32-bit int
        /// passed in/out; after the call, the caller's variable holds whatever the COM method left
        /// in it.
        /// </summary>
        [DispId(0x6003000c)]
        public virtual extern short Remove([In][Out] ref int plngIndex);
        [DispId(0x6003000d)]
        public virtual extern bool RemoveAll();
        [DispId(0x6003000e)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRUDAValue Item([In][Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard COM identifier for a collection's enumerator. The custom
        /// marshaler turns the IEnumVARIANT that COM returns into an IEnumerator, which lets
        /// foreach work through System.Collections.IEnumerable.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50" +
            "a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        [DispId(0x6003000f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string strValues();
        [DispId(0x60030010)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string strValueOIDs();
        [DispId(0x60030011)]
        public virtual extern bool isChanged();
        [DispId(0x60030012)]
        public virtual extern bool ItemSet([In][Out] ref int plngUDAOid, [In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60030013)]
        public virtual extern bool UDAValueMarkForDelete([In][Out] ref bool pblnDelete);
        /// <summary>
        /// get_strName and set_strName share one DispId and carry SpecialName, so COM treats them
        /// as the get and put halves of one property; the setter takes its BSTR by reference.
        /// </summary>
        [SpecialName]
        [DispId(0x68030000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strName();
        [DispId(0x68030000)]
        [SpecialName]
        public virtual extern void set_strName([In][Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);
    }

    [ComImport()]
    [Guid("CACB9FAA-CFC0-4DC3-A128-9AC21D798B0E")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class clsCDRUDAsClass : _clsCDRUDAs, clsCDRUDAs, System.Collections.IEnumerable
    {

        /// <summary>
        /// As in the values collection, pblnLoadReferenceKeys may be left out, and false is sent in
        /// its place.
        /// </summary>
        [DispId(0x60030010)]
        public virtual extern bool GetObjects([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In][Out] [Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030011)]
        public virtual extern bool GetObjectsByTypeCID([In][Out] ref int plngTypeCID);
        [DispId(0x60030012)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(0x60030014)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRUDA Add([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);
        [DispId(0x60030015)]
        public virtual extern int Count();
        [DispId(0x60030016)]
        public virtual extern short Remove([In][Out] ref int plngIndex);
        [DispId(0x60030017)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRUDA Item([In][Out] ref int plngIndex);
        [DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRUDA ItemByUDAOID([In][Out] ref int plngUDAOid);
        /// <summary>
        /// FHidden hides the enumerator from type library browsers; foreach still reaches it
        /// through IEnumerable.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50" +
            "a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        [DispId(0x60030019)]
        public virtual extern bool NoRequiredAddins();
        [DispId(0x6003001a)]
        public virtual extern bool SaveObjects();
        [DispId(0x6003001b)]
        public virtual extern bool SaveObject();
        [DispId(0x60030024)]
        public virtual extern bool ItemSet([In][Out] ref int plngIndex);
        [DispId(0x60030025)]
        public virtual extern bool ItemAdd();
        /// <summary>
        /// Each get_/set_ pair below shares a DispId and forms one COM property; every setter takes
        /// its value by reference.
        /// </summary>
        [SpecialName]
        [DispId(0x6803000c)]
        public virtual extern int get_lngTypeCID();
        [DispId(0x6803000c)]
        [SpecialName]
        public virtual extern void set_lngTypeCID([In][Out] ref int p0);
        [SpecialName]
        [DispId(0x68030009)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strName();
        [DispId(0x68030009)]
        [SpecialName]
        public virtual extern void set_strName([In][Out][MarshalAs(UnmanagedType.BStr)] ref string p0);
        [DispId(0x68030008)]
        [SpecialName]
        public virtual extern bool get_blnRequired();
        [DispId(0x68030008)]
        [SpecialName]
        public virtual extern void set_blnRequired([In][Out] ref bool p0);
        [SpecialName]
        [DispId(0x68030007)]
        public virtual extern bool get_blnListOfValues();
        [DispId(0x68030007)]
        [SpecialName]
        public virtual extern void set_blnListOfValues([In][Out] ref bool p0);
        /// <summary>
        /// intTypeOfData is a 16-bit short, so values outside -32768 to 32767 cannot be stored in
        /// it.
        /// </summary>
        [DispId(0x68030006)]
        [SpecialName]
        public virtual extern short get_intTypeOfData();
        [DispId(0x68030006)]
        [SpecialName]
        public virtual extern void set_intTypeOfData([In][Out] ref short p0);
        /// <summary>
        /// sngMaxValue is a 32-bit float, COM's Single, so it carries about seven significant
        /// digits.
        /// </summary>
        [DispId(0x68030005)]
        [SpecialName]
        public virtual extern float get_sngMaxValue();
        [DispId(0x68030005)]
        [SpecialName]
        public virtual extern void set_sngMaxValue([In][Out] ref float p0);
        /// <summary>
        /// All three strings are in/out, so the call may rewrite any of them; pass variables whose
        /// values may change.
        /// </summary>
        [DispId(0x60030026)]
        public virtual extern int getBackUDAValueOID([In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstr1, [In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstr2, [In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstr3);
        /// <summary>
        /// Both strings and the int are in/out, so every variable passed may change, not just the
        /// returned string.
        /// </summary>
        [DispId(0x60030027)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getBackUDAValue([In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstr1, [In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstr2, [In][Out] ref int plng);
        /// <summary>
        /// Both the type id and the flag are passed by reference and copied back after the call.
        /// </summary>
        [DispId(0x60030028)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getTypeString([In][Out] ref int plngTypeCID, [In][Out] ref bool pbln);
        [DispId(0x60030029)]
        public virtual extern bool Delete();
        [DispId(0x6003002a)]
        public virtual extern bool Restore();
        /// <summary>
        /// All three ids are in/out, so the caller's variables hold whatever the COM method leaves
        /// in them.
        /// </summary>
        [DispId(0x6003002b)]
        public virtual extern bool LoadUDAObjectValues([In][Out] ref int plngTypeCID, [In][Out] ref int plngObjectOID, [In][Out] ref int plngUDAOid);
    }

    /// <summary>
    /// Unit wrapper. It exposes sold-by-weight state and unit validation, and it raises the events
    /// declared on __clsSELTAVOUnit.
    /// </summary>
    [ComImport()]
    [Guid("EFF2E6D0-7226-4E11-8FF4-4B3A45916078")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("VELVEVO.__clsSELTAVOUnit\0\0")]
    public class clsSELTAVOUnitClass : _clsSELTAVOUnit, clsSELTAVOUnit, __clsSELTAVOUnit_Event
    {
        /// <summary>
        /// get_blnSoldByWeight and set_blnSoldByWeight share a DispId and form one COM property.
        /// </summary>
        [SpecialName]
        [DispId(0x68030002)]
        public virtual extern bool get_blnSoldByWeight();
        [SpecialName]
        [DispId(0x68030002)]
        public virtual extern void set_blnSoldByWeight([In][Out] ref bool p0);
        [DispId(0x6003000b)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The message object is passed in/out, so the caller's variable may point to a different
        /// COM object afterwards.
        /// </summary>
        [DispId(0x60030014)]
        public virtual extern bool UnitValidation([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);
        [DispId(0x60030015)]
        public virtual extern bool UnitUseful();
        /// <summary>
        /// pstrUM is an in/out BSTR, so the caller's string variable is overwritten with whatever
        /// the COM side leaves in it.
        /// </summary>
        [DispId(0x60030016)]
        public virtual extern bool UMAlphaNumeric([In][Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrUM);
        /// <summary>
        /// curMSRP is a real property with InternalCall accessors, not a get_/set_ pair. Currency
        /// marshalling maps decimal to COM CURRENCY, a 64-bit integer scaled by 10,000, so only
        /// four decimal places are kept; 12.3456 travels as 123456. A decimal outside CURRENCY's
        /// range fails on conversion. The setter's value is In only, so nothing is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern decimal curMSRP { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] set; }
    }

    /// <summary>
    /// No ComSourceInterfaces is listed, so this class exposes no events to attach to, unlike the
    /// unit class above.
    /// </summary>
    [ComImport()]
    [Guid("15396E13-1926-4C11-BB38-E8788F625750")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class clsSELTAVOUnitSurchargeClass : _clsSELTAVOUnitSurcharge, clsSELTAVOUnitSurcharge
    {
        
        /// <summary>
        /// The object id is in/out and is copied back into the caller's variable after the call.
        /// </summary>
        [DispId(0x60030011)]
        public virtual extern bool LoadObject([In][Out] ref int plngObjId);
        /// <summary>
        /// The pricing group and both int ids are in/out, and each is copied back after the call.
        /// </summary>
        [DispId(0x60030012)]
        public virtual extern bool GetObject([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup, [In][Out] ref int plngWhatCID, [In][Out] ref int plngWhatOID);
        [DispId(0x60030013)]
        public virtual extern bool SaveObject();
        [DispId(0x60030014)]
        public virtual extern bool RemoveObject();
        [DispId(0x60030015)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// pblnDelete is in/out like the other flags, so the variable passed may change.
        /// </summary>
        [DispId(0x60030016)]
        public virtual extern bool Deleted([In][Out] ref bool pblnDelete);
        [DispId(0x60030017)]
        public virtual extern bool LockObject();
        [DispId(0x60030018)]
        public virtual extern bool UnlockObject();
        [DispId(0x60030019)]
        public virtual extern bool ObjectIsValid();
        [DispId(0x6003001a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// All four objects are passed in/out as interface pointers, so any of the caller's
        /// variables may point elsewhere after the call.
        /// </summary>
        [DispId(0x6003001b)]
        public virtual extern bool GetSurcharge([In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, [In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCategory pobjCategory, [In][Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup);
        [DispId(0x6003001c)]
        public virtual extern bool isChanged();
        [DispId(0x6003001d)]
        public virtual extern bool isDeleted();
        [DispId(0x6003001e)]
        public virtual extern bool isReadOnly();
        [DispId(0x6003001f)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The ADODB.Recordset from the ADO library crosses as an interface pointer by reference,
        /// so the caller's variable is written back after the call.
        /// </summary>
        [DispId(0x60030020)]
        public virtual extern bool FillAUnitSurcharge([In][Out] [MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// pblnNewObject is in/out, so the caller's variable reflects its value after the call.
        /// </summary>
        [DispId(0x60030024)]
        public virtual extern bool SaveToBackup([In][Out] ref bool pblnNewObject);
    }

}
#pragma warning restore 1591
