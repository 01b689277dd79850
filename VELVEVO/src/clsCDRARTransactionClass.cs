/*
 * Declares two COM coclass wrappers: one for a single transaction object and one for a collection
 * of them. Neither class has managed method bodies. Creating either class with new creates the COM
 * object for its GUID, and each call is forwarded to that object through the interfaces the class
 * lists. The two types refer to each other through interface types: the collection's Add and Item
 * hand back clsCDRARTransaction, and FillAARTransaction takes a clsCDRARTransactions. Every
 * parameter is passed by reference in both directions, so the COM side can overwrite the caller's
 * variables, and money amounts cross the boundary as the fixed-point COM CURRENCY type.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    using ADODB;


    /// <summary>
    /// Events from the COM object reach managed handlers through __clsCDRARTransaction_Event, the
    /// source interface named in ComSourceInterfaces; that attribute's string separates interface
    /// names with a null character and ends with two of them. ClassInterfaceType.None means no
    /// extra class interface is exposed, so the members are reached through the implemented
    /// interfaces, and FCanCreate marks the class as creatable.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRARTransaction\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("DA083872-072C-4773-88AD-4ED172D7CEA1")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class clsCDRARTransactionClass : _clsCDRARTransaction, clsCDRARTransaction, __clsCDRARTransaction_Event {

        /// <summary>
        /// The connection is optional, so a caller may leave it out; being In/Out, the reference
        /// the caller holds may be replaced on return. The DispId on this and every other member
        /// has to match the COM type library, because late-bound calls are routed by that number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809407)]
        public virtual extern bool SaveObject([Optional, In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809408)]
        public virtual extern bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809409)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// The result is marshaled as a VARIANT, so the boxed managed value depends on the variant
        /// type the COM side returns, for example a string for a BSTR or a decimal for CURRENCY;
        /// pintID goes in and may be written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809410)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object AttributeValue([In, Out] ref short pintID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809411)]
        [return: MarshalAs(UnmanagedType.I2)]
        public virtual extern short NumAttributes();
        
        /// <summary>
        /// There is no return value, so any result reaches the caller only through the two In/Out
        /// references, and pobjProperty has to be read after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809412)]
        public virtual extern void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809413)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809414)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool CanDelete();
        
        /// <summary>
        /// pblnLoadReferenceKeys is optional, and false is passed when a caller omits it.
        /// VariantBool results cross as VARIANT_BOOL, where true is -1 and false is 0, and the
        /// marshaler turns them into a managed bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809416)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool FillAARTransaction([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransactions pobjARTransactions, [In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        /// <summary>
        /// UnmanagedType.Currency is a 64-bit integer scaled by 10000, so 125.50 travels as
        /// 1255000. A decimal with more than four places is rounded, so 1.23456 becomes 1.2346.
        /// Values beyond about ±922 trillion cannot be represented and make the conversion throw.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809438)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRARTransAppliedTo ApplyTransaction([In, Out] ref int plngTransNum, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurAmount);
        
        /// <summary>
        /// Both the argument and the result are CURRENCY, so the returned decimal has at most four
        /// decimal places.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809439)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal CompareWithPayment([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjTrans);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809440)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal getAppliedToAmount([In, Out] ref int pTransNum);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809441)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool IsDiscountAvailable();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809442)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal CalculateAppliedAmount();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809444)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRARTransaction FindInvoice([In, Out] ref int plngCustomerOID, [In, Out] ref int plngInvoiceNum);
    }

    
    
    /// <summary>
    /// IEnumerable is implemented so foreach works over the collection through the DISPID_NEWENUM
    /// GetEnumerator below; events arrive through __clsCDRARTransactions_Event.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C4FE94B1-A0F6-4A39-B935-81710C3275A5")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("VELVEVO.__clsCDRARTransactions\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class clsCDRARTransactionsClass : _clsCDRARTransactions, clsCDRARTransactions, __clsCDRARTransactions_Event, System.Collections.IEnumerable {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences);
        
        /// <summary>
        /// The string crosses as a BSTR in both directions, so besides the short result the call
        /// can hand text back in pstrSONotInAR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        public virtual extern short SalesOrdersNotInAR([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrSONotInAR);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool GetCurrentDebits([In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool GetCurrentCredits([In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool MoveToHistory([In, Out] ref short pintDays, [In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool MoveToHistoryOLD([In, Out] ref short pintDays, [In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        public virtual extern void MoveFullClosedToHistory([In, Out] ref short pintDays, [In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool UpdateUnappliedAmount([In, Out] ref int plngCustomerOID);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool IsFullClosed([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction transaction, [In, Out] ref System.DateTime pDate);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        [return: MarshalAs(UnmanagedType.I2)]
        public virtual extern short NumAttributes();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        public virtual extern void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// Because the argument is In/Out, the caller's pobjARTransaction variable can itself be
        /// reassigned by the call, separately from the reference that is returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRARTransaction Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjARTransaction);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int Count();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool Remove([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransaction pobjARTransaction);
        
        /// <summary>
        /// Entries are looked up by the pair plngCustomerOID and plngTransNum rather than by
        /// position; getLastPaymentDate takes the same pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsCDRARTransaction Item([In, Out] ref int plngCustomerOID, [In, Out] ref int plngTransNum);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        public virtual extern System.DateTime getLastPaymentDate([In, Out] ref int plngCustomerOID, [In, Out] ref int plngTransNum);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, the member COM uses for enumeration. The custom marshaler
        /// wraps the IEnumVARIANT from the COM object as an IEnumerator, so foreach yields each
        /// element as an object that the caller must cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        public virtual extern void TryToReload();
        
        /// <summary>
        /// FindInvoice on the single transaction hands back a clsCDRARTransaction; this one instead
        /// reports only a VARIANT_BOOL result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809375)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool FindInvoice([In, Out] ref int plngCustomerOID, [In, Out] ref int plngInvoiceNum);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809376)]
        public virtual extern void SetObjsToNothing();
    }
}
