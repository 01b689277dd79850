/*
 * Declares dispatch-only COM interfaces imported from a type library, with a delegate type beside
 * some of their members. The interfaces have no managed bodies: each call is routed by the runtime
 * through IDispatch to a COM object, and the DispId number selects the member. Nearly every
 * parameter is passed by ref with In and Out, so a value goes to the COM side and whatever the
 * callee writes back replaces the caller's variable. Each delegate copies the parameter list of
 * the interface member whose name it carries. Delegates exist only for members whose parameters
 * are short, int, bool, DateTime, or nothing at all.
 */
namespace VELVEVO
{

    /// <summary>
    /// ComImport marks the interface as a description of an existing COM type found by its Guid,
    /// not something implemented here. InterfaceType 2 is InterfaceIsIDispatch, so members are
    /// bound by DispId at run time instead of by vtable slot, and their order in the source has no
    /// effect on binding. TypeLibType 4240 is the sum of the flags FHidden (16), FNonExtensible
    /// (128) and FDispatchable (4096). The same attribute set is repeated on every interface below.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    [global::System.Runtime.InteropServices.GuidAttribute("EE59C290-B7B8-4CD8-B433-F7496F06C1B1")]
    public interface __clsSELTAVOItemInventory
    {
        /// <summary>
        /// The DispId must match the number the COM object reports for this member, because the
        /// call is made by that number; renaming the C# method does not break the binding, but
        /// changing the number does. InternalCall with PreserveSig means the runtime supplies the
        /// body and the signature is used exactly as declared. Because of ref with In and Out, the
        /// caller's short is both sent and overwritten by the callee's value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetStdSellUnit([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStdSellUnit);
        
        /// <summary>
        /// Both shorts go in and come back, so the caller's pintUnit can be changed by the call as
        /// well as pintMultiplier. Both values must fit a 16-bit signed short (-32768 to 32767).
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetMultiplier([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintMultiplier);
        
        /// <summary>
        /// MarshalAs Currency converts the decimal to a COM CURRENCY, which is a 64-bit integer
        /// scaled by 10,000. For example, 12.5 travels as 125000, so only four decimal places can
        /// be carried. The range is about plus or minus 922 trillion.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNetCost([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost);
        
        /// <summary>
        /// Mixes a plain short with a Currency-marshalled decimal; each parameter is marshalled by
        /// its own rule, and both are copied back to the caller after the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetUnitNetCost([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitNetCost);
        
        /// <summary>
        /// Returns a Currency amount together with a 32-bit int. Both are by ref, so the values the
        /// caller puts in are what the COM side sees on entry.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNetCostWithTaxFindJur([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int plngTaxStampOID);
        
        /// <summary>
        /// Same Currency marshalling as GetNetCost, carried under DispId 6. The four-decimal limit
        /// and the range apply here as well.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetListPrice([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice);
        
        /// <summary>
        /// Like GetUnitNetCost but under DispId 7. The unit short and the Currency amount both
        /// travel in and out.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetUnitListPrice([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitListPrice);
        
        /// <summary>
        /// Pairs a Currency amount with an int in the same way as DispId 4, under DispId 8.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetListPriceWithTaxFindJur([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int plngTaxStampOID);
        
        /// <summary>
        /// MarshalAs Interface passes the object as a COM interface pointer. Because it is by ref,
        /// the callee can hand back a different object, and that object replaces the one in the
        /// caller's variable.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetItem([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem);
    }
    
    /// <summary>
    /// ComVisible(false) keeps this delegate out of what COM clients can see, so it is used only
    /// from managed code. Its ref parameters match GetMultiplier, so a handler's writes to pintUnit
    /// or pintMultiplier reach the caller that invoked the delegate.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOItemInventory_GetMultiplierEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintMultiplier);
    
    /// <summary>
    /// Mirrors GetStdSellUnit. The members of this interface that take Currency decimals or an
    /// interface reference have no matching delegate.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOItemInventory_GetStdSellUnitEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStdSellUnit);
    
    /// <summary>
    /// The attributes are listed in a different order than on the interface above, but attribute
    /// order has no effect. Only the Guid distinguishes this dispatch interface from the others.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.GuidAttribute("4CA95E8A-535F-4088-9984-B47F9A013C88")]
    public interface __clsSELTAVOCustomerAR
    {
        /// <summary>
        /// DispId numbering starts again at 1, because DispIds only have to be unique within one
        /// interface. The line number is a 16-bit short that goes in and comes back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineChange([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
        
        /// <summary>
        /// Takes no arguments, so it carries no data and only marks that something happened on the
        /// COM side.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SummaryChange();
    }
    
    /// <summary>
    /// Same ref short signature as LineChange, so a value the handler assigns to intLineNumber is
    /// seen by the caller.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomerAR_LineChangeEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
    
    /// <summary>
    /// Matches the parameterless SummaryChange member.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomerAR_SummaryChangeEventHandler();
    
    /// <summary>
    /// A second dispatch interface whose member names echo the previous one, but the Guid and
    /// DispIds are separate. A call made through one interface is not routed to the other.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.GuidAttribute("4189693D-528A-4B4C-BD89-2770FE30E764")]
    public interface __clsSELTAVOCustomer
    {
        /// <summary>
        /// Takes the same ref short shape as LineChange in __clsSELTAVOCustomerAR, but it is bound
        /// under this interface's own DispId 1.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CustomerARLineChange([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
        
        /// <summary>
        /// Parameterless member at DispId 2.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CustomerARSumChange();
        
        /// <summary>
        /// Parameterless member at DispId 3.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CustomerARAddedQuickPay();
    }
    
    /// <summary>
    /// Mirrors CustomerARLineChange, including the ref short, so values written by the handler flow
    /// back.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomer_CustomerARLineChangeEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
    
    /// <summary>
    /// Matches CustomerARSumChange with no parameters.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomer_CustomerARSumChangeEventHandler();
    
    /// <summary>
    /// Matches CustomerARAddedQuickPay with no parameters. Every member of __clsSELTAVOCustomer has
    /// a delegate here.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomer_CustomerARAddedQuickPayEventHandler();
    
    /// <summary>
    /// Holds a single member, isChanged. __clsSELTAVOItemCostings declares the same shape under a
    /// different Guid, so the two stay separate dispatch interfaces.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("01032AA1-4F46-441C-A24B-E02935C0092E")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    public interface __clsSELTAVOCustomerItemPricings
    {
        /// <summary>
        /// Lowercase isChanged is bound by DispId 1, not by its spelling, so the casing does not
        /// affect the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void isChanged();
    }
    
    /// <summary>
    /// Delegate for isChanged with an empty parameter list.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOCustomerItemPricings_isChangedEventHandler();
    
    /// <summary>
    /// Structurally the same as __clsSELTAVOCustomerItemPricings; only the Guid differs, and that
    /// is what tells the two apart at run time.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.GuidAttribute("F07D9D7F-E3FA-420C-B91F-D4C6A7F8AB3F")]
    public interface __clsSELTAVOItemCostings
    {
        /// <summary>
        /// Same name and DispId as the member in __clsSELTAVOCustomerItemPricings. There is no
        /// clash, because each DispId is looked up within its own interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void isChanged();
    }
    
    /// <summary>
    /// Delegate for this interface's isChanged, kept as a separate type from the one for
    /// __clsSELTAVOCustomerItemPricings.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOItemCostings_isChangedEventHandler();
    
    /// <summary>
    /// Dispatch interface with one member that exchanges a single bool.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    [global::System.Runtime.InteropServices.GuidAttribute("42ABD9D6-08A3-4DAB-92E0-FDCE6B20052A")]
    public interface __clsSELTAVOItem
    {
        /// <summary>
        /// In COM interop a bool is marshalled by default as VARIANT_BOOL, where true is -1 and
        /// false is 0. The ref lets the callee overwrite the caller's flag.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Stampable([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool pbln);
    }
    
    /// <summary>
    /// Same ref bool as Stampable, so a value the handler assigns to pbln is what the caller sees
    /// afterwards.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOItem_StampableEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool pbln);
    
    /// <summary>
    /// The largest interface here, with DispIds 1 through 17 in a row. It mixes value getters,
    /// object getters, and parameterless members.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("84D64DF7-415F-43C1-97A1-645199B98B3A")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    public interface __clsSELTAVOPurchaseOrderLines
    {
        /// <summary>
        /// The callee fills the 32-bit int in place; the caller's starting value is also sent in.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetPurchaseOrderOID([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngPurchaseOrderOID);
        
        /// <summary>
        /// Same int in-and-out pattern as GetPurchaseOrderOID, under DispId 2.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetVendorOID([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngVendorOID);
        
        /// <summary>
        /// Same int in-and-out pattern under DispId 3.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetTaxStampOID([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngTaxStampOID);
        
        /// <summary>
        /// A DateTime is marshalled by default as an OLE Automation DATE, a double that counts days
        /// from 30 December 1899. For example, noon on that day is 0.5, and the value returned is
        /// converted back to DateTime.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetDateExpected([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref System.DateTime dateExpected);
        
        /// <summary>
        /// A 16-bit short status that travels both ways.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetStatus([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short inteStatus);
        
        /// <summary>
        /// DateTime carried as an OLE Automation DATE, the same as GetDateExpected.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetDateOrdered([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref System.DateTime dateOrdered);
        
        /// <summary>
        /// A short order type that travels both ways.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetOrderType([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short inteOrderType);
        
        /// <summary>
        /// Returns an object as an interface pointer. Like the other object-valued members of this
        /// interface, it has no delegate below.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetTaxJurisdiction([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction objTaxJurisdiction);
        
        /// <summary>
        /// Interface-pointer out parameter; the caller's variable is replaced by whatever object
        /// the callee supplies.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetVendorPaymentTerm([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOVendorPaymentTerm objVendorPaymentTerm);
        
        /// <summary>
        /// Same interface-reference pattern, under DispId 10.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetVendor([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOVendor objVendor);
        
        /// <summary>
        /// Same pattern for a clsCDRPOAdjustmentReason reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetDefaultPOReason([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsCDRPOAdjustmentReason objDefaultPOReason);
        
        /// <summary>
        /// Parameterless member at DispId 12.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Changed();
        
        /// <summary>
        /// The line number is a ref short, as in the other line members of this file.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineChanged([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNum);
        
        /// <summary>
        /// Returns a flag and an object together. Because it takes an interface parameter, it has
        /// no delegate, even though it also carries a bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Changeable([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool blnChangeable, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);
        
        /// <summary>
        /// A short status value that goes in and comes back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StatusChanged([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStatus);
        
        /// <summary>
        /// Sends an object and a bool together. Both are by ref, so the callee can change either
        /// one in the caller's variables.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetMessage([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool blnClearAll);
        
        /// <summary>
        /// The same name also appears in __clsSELTAVOPurchaseOrder under DispId 4. Here it is
        /// DispId 17, and each number applies only within its own interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateSummary();
    }
    
    /// <summary>
    /// Delegates for __clsSELTAVOPurchaseOrderLines start here. There are eleven, one for each
    /// member whose parameters are only int, short, DateTime, or none.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetPurchaseOrderOIDEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngPurchaseOrderOID);
    
    /// <summary>
    /// Mirrors GetVendorOID with a ref int.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetVendorOIDEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngVendorOID);
    
    /// <summary>
    /// Mirrors GetTaxStampOID with a ref int.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetTaxStampOIDEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int lngTaxStampOID);
    
    /// <summary>
    /// The DateTime is passed by ref, so a handler can replace the caller's date.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetDateExpectedEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref System.DateTime dateExpected);
    
    /// <summary>
    /// Mirrors GetStatus with a ref short.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetStatusEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short inteStatus);
    
    /// <summary>
    /// Mirrors GetDateOrdered with a ref DateTime.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetDateOrderedEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref System.DateTime dateOrdered);
    
    /// <summary>
    /// Mirrors GetOrderType with a ref short.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetOrderTypeEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short inteOrderType);
    
    /// <summary>
    /// Parameterless, matching Changed.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_ChangedEventHandler();
    
    /// <summary>
    /// Mirrors LineChanged with a ref short line number.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_LineChangedEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNum);
    
    /// <summary>
    /// Mirrors StatusChanged with a ref short.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_StatusChangedEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStatus);
    
    /// <summary>
    /// Parameterless, matching UpdateSummary. GetTaxJurisdiction, GetVendorPaymentTerm, GetVendor,
    /// GetDefaultPOReason, Changeable and SetMessage have no delegate.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_UpdateSummaryEventHandler();
    
    /// <summary>
    /// Four members, all of which have delegates below, since none takes an interface or a Currency
    /// parameter.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("5005B2EF-E60A-4909-AA31-AE8895549122")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((short)2)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((short)4240)]
    public interface __clsSELTAVOPurchaseOrder
    {
        /// <summary>
        /// A ref short status at DispId 1. It is a different member from StatusChanged in
        /// __clsSELTAVOPurchaseOrderLines.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StatusChange([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStatus);
        
        /// <summary>
        /// A ref short line number, the same shape as LineChange in __clsSELTAVOCustomerAR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LineChange([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
        
        /// <summary>
        /// Parameterless member at DispId 3.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SummaryChange();
        
        /// <summary>
        /// Parameterless member at DispId 4.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateSummary();
    }
    
    /// <summary>
    /// Mirrors StatusChange, so a value the handler writes to pintStatus returns to the caller.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrder_StatusChangeEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintStatus);
    
    /// <summary>
    /// Mirrors LineChange with a ref short.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrder_LineChangeEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short intLineNumber);
    
    /// <summary>
    /// Parameterless, matching SummaryChange.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrder_SummaryChangeEventHandler();
    
    /// <summary>
    /// Parameterless, matching this interface's UpdateSummary. It is a different type from the
    /// delegate of the same name for __clsSELTAVOPurchaseOrderLines.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void __clsSELTAVOPurchaseOrder_UpdateSummaryEventHandler();
}
