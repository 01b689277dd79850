/*
 * Declares creatable COM wrappers, some of them enumerable collections. Constructing any class
 * with new activates the CLSID in its Guid attribute. Every member is extern, so each call is
 * marshaled out to the COM object and its result is marshaled back. Strings travel as BSTRs, money
 * as COM currency, dates as DATE or VARIANT, and objects and ADODB recordsets as interface
 * pointers. Most arguments are by-ref in/out, so state can flow back into the caller's variables
 * as well as through each method's return value.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Runtime-callable wrapper for a COM coclass. The Guid is the CLSID that "new" activates, so
    /// it must match the registered server exactly. The class has no managed body; every call is
    /// dispatched to the COM object.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("4EDA797E-5845-43BE-9AC8-547D5F7F62F6")]
    public class clsCDRPOSalesTaxesClass : _clsCDRPOSalesTaxes, clsCDRPOSalesTaxes, IEnumerable
    {
        /// <summary>
        /// The DispIds must match the type library. With InternalCall and extern, the runtime
        /// routes each call through the interface slot. Reordering or renumbering these members
        /// silently calls the wrong server method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809347)]
        public virtual extern bool LoadTaxBuckets([In, Out] ref int plngPurchaseOrderOID);
        /// <summary>
        /// Like LoadTaxBuckets, the order id goes by reference in both directions, so the caller's
        /// variable can hold a value the server wrote back. A failing HRESULT from the server
        /// surfaces as a COMException rather than as a false result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809348)]
        public virtual extern bool DeleteTaxBuckets([In, Out] ref int plngPurchaseOrderOID);
        /// <summary>
        /// The same by-ref order id as LoadTaxBuckets and DeleteTaxBuckets. Pass a variable, not a
        /// constant, because the value may be overwritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        public virtual extern bool SaveTaxBuckets([In, Out] ref int plngPurchaseOrderOID);
        /// <summary>
        /// The tax object goes in and comes back by ref as an interface pointer, and a second
        /// reference is returned. Either one may be a different wrapper from the one the caller
        /// passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRPOSalesTax Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRPOSalesTax pobjPOSalesTax);
        /// <summary>
        /// Both amounts are marshaled as COM currency, a scaled 64-bit integer with four decimal
        /// places. A value such as 12.34567 cannot cross unchanged, and a decimal outside the
        /// currency range fails to marshal. The short type argument is limited to -32768..32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809351)]
        public virtual extern bool UpdateTax([In, Out] ref int plngAuthOID, [In, Out] ref short ptype, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcur, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);
        /// <summary>
        /// Returns a 32-bit int, the COM long that the server reports.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809352)]
        public virtual extern int Count();
        /// <summary>
        /// The short result comes straight from the server, and its meaning is set there. The index
        /// is by ref and may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809353)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// The index is by ref, so pass a variable. The returned interface may be null if the
        /// server returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRPOSalesTax Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The server can hand the matching tax back through the by-ref pobj as well as reporting
        /// the outcome in the bool. Read pobj only after checking the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809355)]
        public virtual extern bool FindTax([In, Out] ref int plngAuthOID, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcur, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRPOSalesTax pobj);
        /// <summary>
        /// foreach over this class calls this method. Items arrive typed as object, so each one
        /// needs a cast to the element interface before use.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// The purchase order is [In] only and not by ref, so the caller's reference is never
        /// replaced. pcur is in/out currency, so the server can write an amount back into it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809356)]
        public virtual extern bool CalculateSalesTax([In, MarshalAs(UnmanagedType.Interface)] clsSELTAVOPurchaseOrder pPurchaseOrder, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcur);
    }

    /// <summary>
    /// Creatable wrapper for a single object. Unlike the collection wrappers it does not implement
    /// IEnumerable, so it cannot be used in foreach.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("D3AD145C-268C-410D-BB1F-7D44F024087C")]
    public class clsSELTAVOPaymentTermClass : _clsSELTAVOPaymentTerm, clsSELTAVOPaymentTerm
    {
        /// <summary>
        /// Takes a numeric object id by ref. GetObject below takes a string code instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809364)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The code is marshaled as an in/out BSTR, so the caller's string may be replaced after
        /// the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809365)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        /// <summary>
        /// Takes no arguments, so whatever it persists must already be held by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809366)]
        public virtual extern bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// The flag is in/out, so its value after the call may differ from the one passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809369)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        /// <summary>
        /// LockObject and UnlockObject are separate calls. Nothing on the managed side pairs them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809370)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809371)]
        public virtual extern bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809372)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// The BSTR result is converted to a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809373)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809374)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809375)]
        public virtual extern bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809376)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// Returns void, so any failure can only show up as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809377)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The ADODB recordset is passed by ref as an interface. The server may fill it or swap in
        /// another recordset.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809378)]
        public virtual extern bool FillAPaymentTerm([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809382)]
        public virtual extern bool HasCustomerInIt();
    }

    /// <summary>
    /// Collection wrapper whose IEnumerable support comes from the DispId -4 member below.
    /// </summary>
    [Guid("9CD2FD5F-73B2-498A-8E6A-375A1476B8CB"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class clsSELTAVOPosPaymentsClass : _clsSELTAVOPosPayments, clsSELTAVOPosPayments, IEnumerable
    {
        /// <summary>
        /// Reports the count held by the COM object. Nothing is counted on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809347)]
        public virtual extern int Count();
        /// <summary>
        /// The by-ref index is handed to the server unchecked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPosPayment Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The enumerator marshaled here backs foreach over the payments. Items come back as
        /// object.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Optional marks lngRef and strRef as omittable. C# callers on this framework still have
        /// to pass something for ref optionals, so check what the server expects when neither
        /// reference is used.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809351)]
        public virtual extern bool AddPayment([In, Out] ref int lngOrderOID, [In, Out] ref int lngCustomerOID, [In, Out] ref short intLine, [In, Out] ref short inttype, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal curAmount, [In, Out, Optional] ref int lngRef, [In, Out, MarshalAs(UnmanagedType.BStr), Optional] ref string strRef);
    }

    /// <summary>
    /// Price wrapper whose inputs are mostly exposed as properties. GetPrice takes no arguments, so
    /// whatever it works from must already be on the COM object, for instance through the
    /// properties declared below.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("13ABD3B8-C3DD-4FE2-A626-3CD91FC79C87")]
    public class clsSELTAVOPriceClass : _clsSELTAVOPrice, clsSELTAVOPrice
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809389)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// The BSTR result becomes a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809391)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// Result is the server's bool. Read curFinalTotalPrice afterwards for the amount it
        /// exposes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809392)]
        public virtual extern bool GetPrice();
        /// <summary>
        /// DateTime is marshaled as a COM DATE. The item, unit and date are all by ref and may be
        /// rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809394)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSellingAllowance GetAllowanceForAll([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref short pintUnit, [In, Out] ref DateTime pdateOfSale);
        /// <summary>
        /// The DispId is repeated on the property and on both accessors, and get and set share it.
        /// The setter takes its value [In] only, not by ref.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern VELVEVO.clsSELTAVOCustomer objCustomer { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Same pattern as objCustomer: one DispId for get and set, with an interface pointer in
        /// both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027302)]
        public virtual extern VELVEVO.clsSELTAVOPricingGroup objPricingGroup { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Interface-typed property. Assigning null passes a null interface pointer to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027303)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdiction objTaxJurisdiction { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Same shared-DispId pattern as the other object properties.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027304)]
        public virtual extern VELVEVO.clsSELTAVOItem objItem { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// A managed bool here travels as a COM VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027305)]
        public virtual extern bool blnNoTaxStamp { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// A 16-bit short, so only values in -32768..32767 can be set.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027306)]
        public virtual extern short intUnit { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027306)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027306)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// A 32-bit int, matching a COM long.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027307)]
        public virtual extern int lngQuantity { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027307)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027307)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// Typed object and marshaled as a VARIANT. A boxed DateTime becomes a date variant and
        /// null becomes an empty variant, unlike the strongly typed DateTime taken by
        /// GetAllowanceForAll.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027308)]
        public virtual extern object dateOfSale { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027308)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027308)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] set; }
        /// <summary>
        /// Currency on both get and set, so only four decimal places survive a round trip.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027309)]
        public virtual extern decimal curFinalTotalPrice { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027309)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027309)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] set; }
    }

    /// <summary>
    /// Creatable pricing group wrapper. It is not enumerable, so lists of groups go through
    /// clsSELTAVOPricingGroupsClass.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("79C4BD22-AB4C-4B20-B696-ED68DDD26B94")]
    public class clsSELTAVOPricingGroupClass : _clsSELTAVOPricingGroup, clsSELTAVOPricingGroup
    {
        /// <summary>
        /// Loads by numeric id. GetObject loads by code string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809354)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// BSTR in/out, so the code string may be replaced.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809355)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809356)]
        public virtual extern bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809357)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809358)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// The two bool flags choose which related data CopyObject also duplicates into the new
        /// group named by pstrCode and pstrName. Their meaning is defined by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809359)]
        public virtual extern bool CopyObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName, [In, Out] ref bool pblnCopySC, [In, Out] ref bool pblnCopyUS);
        /// <summary>
        /// The delete flag is in/out, so check its value after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809360)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809361)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809362)]
        public virtual extern bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809363)]
        public virtual extern bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809364)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The item and unit are by ref. The contract comes back as an interface that may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809365)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSellingContract GetContract([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref short pintUnit);
        /// <summary>
        /// Same arguments as GetContract plus a sale date, which crosses as a COM DATE.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSellingAllowance GetAllowance([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out] ref short pintUnit, [In, Out] ref DateTime pdateOfSale);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)]
        public virtual extern bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809369)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// Void, so errors can only arrive as exceptions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809370)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The recordset is passed by ref as an interface and may be filled or replaced by the
        /// server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809371)]
        public virtual extern bool FillAPricingGroup([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// The flag is in/out, so the server may change it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809375)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
        /// <summary>
        /// The code string crosses as a BSTR on both get and set, and the setter is [In] only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern string strCode { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// Enumerable collection of pricing groups. Items reach managed code through Item or the DispId
    /// -4 enumerator.
    /// </summary>
    [ComImport, Guid("CB48301F-59A6-406D-BAC9-96F644A17A3F"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class clsSELTAVOPricingGroupsClass : _clsSELTAVOPricingGroups, clsSELTAVOPricingGroups, IEnumerable
    {
        /// <summary>
        /// Returns a BSTR converted to a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// DefaultParameterValue(false) supplies false when pblnLoadReferenceKeys is omitted by a
        /// caller that honors optional parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809347)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// Returns the properties collection wrapper as an interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        /// <summary>
        /// The group is by ref in/out, and the returned reference may be another wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPricingGroup Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup);
        /// <summary>
        /// The count comes from the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809350)]
        public virtual extern int Count();
        /// <summary>
        /// The short result and the meaning of the index are defined by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809351)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// The index is by ref and passed unchecked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPricingGroup Item([In, Out] ref int plngIndex);
        /// <summary>
        /// Backs foreach. Each element arrives as object and must be cast to
        /// clsSELTAVOPricingGroup.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Enumerable collection of property objects, returned by ListProperties on the collection
    /// wrappers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("6ECDAF03-43EB-4DAB-9CB9-9546F2ADDE43"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class clsSELTAVOPropertiesClass : _clsSELTAVOProperties, clsSELTAVOProperties, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The object is passed and returned by ref as an interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperty Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// The count is reported by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809348)]
        public virtual extern int Count();
        /// <summary>
        /// The index is by ref, and the short result comes from the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809349)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// Item by by-ref index. The result may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperty Item([In, Out] ref int plngIndex);
        /// <summary>
        /// The new-enum slot, hidden from browsing. Elements arrive as object and need a cast to
        /// clsSELTAVOProperty.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Single property wrapper. It declares only DebugPrint, so everything else it offers comes
    /// through its interfaces.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("A70D4ECD-24E5-4132-9857-898E04E58B63")]
    public class clsSELTAVOPropertyClass : _clsSELTAVOProperty, clsSELTAVOProperty
    {
        /// <summary>
        /// Returns the server's BSTR as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809357)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
    }
}
