/*
 * Declares managed views of four COM dual interfaces, covering a tax-authority collection, a
 * single tax authority, a tax jurisdiction and a jurisdiction type, so .NET code can call the COM
 * objects that implement them. None of the members has a managed body. The runtime routes each
 * call to the COM object, where the Guid names the interface and each DispId names the member for
 * late-bound calls. Nearly every parameter is passed by reference in both directions, so the COM
 * side can overwrite the caller's variables. Strings cross as BSTR and money as OLE Currency, and
 * any call order among the parallel load, lock, save and remove members is left to the COM
 * implementation.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace VELVEVO
{
    /// <summary>
    /// The Guid is the interface ID the runtime asks the COM object for. FDual lets members be
    /// reached through the vtable or through IDispatch, so the member order below and each DispId
    /// must both keep matching the COM type. Reordering, inserting or removing a member would send
    /// early-bound calls to the wrong vtable slot.
    /// </summary>
    [ComImport, Guid("7764D13A-5B98-4613-9E92-2B8807CCDFC9"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOTaxAuthorities : System.Collections.IEnumerable
    {
        /// <summary>
        /// Like every member in these interfaces, this has no managed body: InternalCall on a
        /// ComImport interface hands the call to COM interop, and the returned BSTR is converted to
        /// a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Both collections are passed in and out by reference, so the COM object receives the
        /// caller's objects and may leave different ones in the same variables. C# callers may omit
        /// pblnLoadReferenceKeys, and false is then sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030003)]
        bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        /// <summary>
        /// The argument is by reference, so after the call the caller's variable may hold a
        /// different object than the one passed in. The return value is a separate interface
        /// reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxAuthority Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxAuthority pobjTaxAuthority);
        /// <summary>
        /// Count is declared as a method rather than a property, so it is called with parentheses
        /// and has its own DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030006)]
        int Count();
        /// <summary>
        /// The index is an in/out int, so it must be a variable and may be rewritten by the COM
        /// side; copy it first if the original value is still needed. The short result is passed
        /// back unchanged by the marshaler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030007)]
        short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// This shares its DispId value with LoadObject on the next interface, which is allowed
        /// because dispatch IDs are scoped to each interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOTaxAuthority Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the returned
        /// IEnumVARIANT as a managed IEnumerator, which lets foreach walk the collection. The new
        /// modifier hides IEnumerable.GetEnumerator so that this interop declaration is the one
        /// that gets bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// FNonExtensible means the dispatch side exposes only the described members, so a late-bound
    /// call by any other name fails instead of being resolved at run time.
    /// </summary>
    [ComImport, Guid("D458E9E2-1AEE-4C8C-B74F-DD4142403167"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOTaxAuthority
    {
        /// <summary>
        /// plngObjId is an in/out int, so a literal cannot be passed; pass a variable, and expect
        /// that the COM side may write back into it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030008)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The BSTR goes in and may come back changed in the caller's string. A null managed string
        /// is marshaled as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030009)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000A)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000B)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000C)]
        bool RestoreObject();
        /// <summary>
        /// The flag is by reference, so the COM side both reads the caller's value and can write a
        /// new one into the same variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000D)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000E)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000F)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030010)]
        bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030015)]
        void ReferenceObject();
        /// <summary>
        /// The ADODB Recordset is passed in and out by reference, so after the call the caller's
        /// variable may point to a different Recordset than the one supplied.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030016)]
        bool FillATaxAuthority([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001A)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030024)]
        bool hasJurisdictionInIt();
    }

    /// <summary>
    /// Every money value on this interface crosses as OLE Currency, a 64-bit integer scaled by
    /// 10,000. Amounts therefore keep at most four decimal places; for example, 19.99 travels as
    /// 199900.
    /// </summary>
    [ComImport, Guid("CC3E117E-80F8-4DD2-9533-D337903299AE"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOTaxJurisdiction
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000D)]
        bool LoadObject([In, Out] ref int plngObjId);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000E)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        /// <summary>
        /// This takes an int OID by reference instead of the string that GetObject takes, so the
        /// caller's variable may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000F)]
        bool GetObjectFromTaxStamp([In, Out] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030010)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030011)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        bool RestoreObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030015)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030016)]
        bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030017)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030018)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030019)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001A)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001B)]
        void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001C)]
        bool FillATaxJurisdiction([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// Every argument is in/out, so any of them can come back changed, including pcurTotalTax
        /// and pstrComment. pcnn is optional: when it is omitted, the marshaler supplies an
        /// IDispatch-constant default in place of a caller connection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001D)]
        bool CalculateTax([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment, [In, Out, Optional, MarshalAs(UnmanagedType.Interface), IDispatchConstant] ref ADODB.Connection pcnn);
        /// <summary>
        /// This has the same first seven arguments as CalculateTax, then an in/out unit tax and
        /// in/out pairs of authority OID and Currency amount for state, county, city and other.
        /// That makes seventeen positional arguments, and their order must match the COM signature
        /// exactly.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001E)]
        bool CalculateTaxReturnAuthInfo([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitTax, [In, Out] ref int plngStateAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurStateAuthTax, [In, Out] ref int plngCountyAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCountyAuthTax, [In, Out] ref int plngCityAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCityAuthTax, [In, Out] ref int plngOtherAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurOtherAuthTax, [In, Out, Optional, MarshalAs(UnmanagedType.Interface), IDispatchConstant] ref ADODB.Connection pcnn);
        /// <summary>
        /// This replaces the string comment of CalculateTax with a sales-order taxes object passed
        /// by reference, which the COM side can use or replace in the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001F)]
        bool CalculateTaxInBuckets([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderTaxes pobjSalesOrderTaxes, [In, Out, Optional, MarshalAs(UnmanagedType.Interface), IDispatchConstant] ref ADODB.Connection pcnn);
        /// <summary>
        /// The amount comes back as a Currency return value rather than through a by-ref argument.
        /// The four get...TaxAuthAmount methods share one signature and differ only in DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030020)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal getStateTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030021)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal getCountyTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030022)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal getCityTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030023)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal getOtherTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030028)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
        /// <summary>
        /// Unlike the sales-order variant, this takes no optional connection and receives a
        /// clsCDRPOSalesTaxes object by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003003A)]
        bool CalculatePOTaxInBuckets([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRPOSalesTaxes pobjPOSalesTaxes);
        /// <summary>
        /// The getter and setter share one DispId, and IDispatch tells them apart by invoke kind
        /// (property get versus put). The setter's value is in-only, unlike the by-reference method
        /// parameters.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        string strDescription { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// This interface follows the same IID, vtable-order and DispId rules as the others; its IDs
    /// are scoped to this interface alone.
    /// </summary>
    [ComImport, Guid("B740582B-031E-4DE0-95AF-496443E69AFB"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOTaxJurisdictionType
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000C)]
        bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// This takes a jurisdiction and a tax type object rather than an ID or a string. Both are
        /// by reference, so either variable may hold a different object after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000D)]
        bool GetObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxType pobjTaxType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000E)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003000F)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030010)]
        bool RestoreObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030011)]
        bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030012)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030013)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030014)]
        bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030015)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030016)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030017)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030018)]
        bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60030019)]
        void ReferenceObject();
        /// <summary>
        /// As with the other Fill methods, the Recordset variable is passed in and out and may be
        /// replaced by the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001A)]
        bool FillATaxJurisdictionType([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// pblnNewObject is an in/out bool, so it must be a variable, and its value may differ
        /// after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6003001E)]
        bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
}
