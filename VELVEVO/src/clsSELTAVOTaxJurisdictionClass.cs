/*
 * Wraps a COM class for .NET callers. Every member, including the strDescription property, is an
 * extern call the runtime forwards to the COM object created from the Guid. The Calculate methods
 * share leading arguments: a tax type id, an item, a unit price, a quantity and a unit. They
 * differ in how results come back: scalar ref arguments, id-and-amount pairs per level, or a
 * collection object the caller passes in. Money values are decimal in C# but marshaled as OLE
 * Currency, so at most four decimal places cross the boundary.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The optional ref Connection on three Calculate methods can be left out by C# callers of this
    /// COM type. IDispatchConstant makes an omitted pcnn go as a null IDispatch.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("E8079714-E9DF-4873-800A-AF897EC8837D"), TypeLibType((short) 2)]
    public class clsSELTAVOTaxJurisdictionClass : _clsSELTAVOTaxJurisdiction, clsSELTAVOTaxJurisdiction
    {
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001d)]
        public virtual extern bool CalculateTax([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment, [MarshalAs(UnmanagedType.Interface), Optional, In, Out, IDispatchConstant] ref Connection pcnn);
        /// <summary>
        /// Besides CalculateTax's arguments, this takes pcurUnitTax and four id-and-amount pairs
        /// for the state, county, city and other slots, all ref so the COM side can fill them. Each
        /// decimal becomes CURRENCY, a 64-bit integer scaled by 10,000. For example, 19.99 travels
        /// as 199900, fractions finer than 0.0001 are not carried, and a value beyond about ±922
        /// trillion fails with an OverflowException before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001e)]
        public virtual extern bool CalculateTaxReturnAuthInfo([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment, [MarshalAs(UnmanagedType.Currency), In, Out] ref decimal pcurUnitTax, [In, Out] ref int plngStateAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurStateAuthTax, [In, Out] ref int plngCountyAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurCountyAuthTax, [In, Out] ref int plngCityAuthOID, [MarshalAs(UnmanagedType.Currency), In, Out] ref decimal pcurCityAuthTax, [In, Out] ref int plngOtherAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurOtherAuthTax, [MarshalAs(UnmanagedType.Interface), In, Out, Optional, IDispatchConstant] ref Connection pcnn);
        /// <summary>
        /// Writes the results into the supplied clsSELTAVOSalesOrderTaxes collection instead of
        /// separate out parameters. Create the collection before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001f)]
        public virtual extern bool CalculateTaxInBuckets([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderTaxes pobjSalesOrderTaxes, [Optional, In, Out, MarshalAs(UnmanagedType.Interface), IDispatchConstant] ref Connection pcnn);
        /// <summary>
        /// Unlike the other Calculate methods, this one has no optional Connection argument. It
        /// takes a clsCDRPOSalesTaxes collection instead of clsSELTAVOSalesOrderTaxes. That
        /// collection goes by ref as an interface pointer, so the call may replace the caller's
        /// variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003003a)]
        public virtual extern bool CalculatePOTaxInBuckets([In, Out] ref int plngTaxTypeOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalTax, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRPOSalesTaxes pobjPOSalesTaxes);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030013)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// Uses the same Recordset-by-ref pattern as the authority class's fill method, so the
        /// caller's Recordset variable may be swapped by the call.
        /// </summary>
        [DispId(0x6003001c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool FillATaxJurisdiction([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// The four get…TaxAuthAmount methods share one shape. They take a tax type id, an
        /// authority id, an item, a quantity and a unit, all ref, and return a Currency value. The
        /// result therefore arrives as a decimal with at most four decimal places.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Currency)]
        [DispId(0x60030022), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern decimal getCityTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [return: MarshalAs(UnmanagedType.Currency)]
        [DispId(0x60030021), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern decimal getCountyTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [return: MarshalAs(UnmanagedType.Currency)]
        [DispId(0x60030023), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern decimal getOtherTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        [return: MarshalAs(UnmanagedType.Currency)]
        [DispId(0x60030020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern decimal getStateTaxAuthAmount([In, Out] ref int plngTaxTypeOID, [In, Out] ref int plngTaxAuthOID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref int plngQuantity, [In, Out] ref short pintUnit);
        /// <summary>
        /// Both lookups report through their bool return. The ref argument, a BSTR description here
        /// and an int id in GetObjectFromTaxStamp, may also be rewritten by the COM side.
        /// </summary>
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetObjectFromTaxStamp([In, Out] ref int plngTaxStampOID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030018)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030019)]
        public virtual extern bool isDeleted();
        [DispId(0x6003001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isReadOnly();
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030016)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// ReferenceObject is the one member here with no return value. Apart from an exception
        /// raised from a failing HRESULT, nothing tells the caller how it went.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001b)]
        public virtual extern void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030012)]
        public virtual extern bool RestoreObject();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030028)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
        [DispId(0x60030015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool UnlockObject();
        /// <summary>
        /// strDescription is a COM property whose getter and setter share one DispId. Reads return
        /// a BSTR converted to a string, and writes send the assigned string as a BSTR. No managed
        /// field backs either accessor, so each access is a round trip to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern string strDescription { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }
}
