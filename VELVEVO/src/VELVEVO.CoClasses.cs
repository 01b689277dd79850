/*
 * Declares the managed side of a COM type library: coclass interfaces that let C# code create and
 * hold the library's COM objects, empty event interfaces for the classes that raise events, and
 * delegates that event handlers must match. A caller writes new clsX(), gets back an object typed
 * as the coclass interface, and calls its members through the inherited _clsX interface. Where the
 * coclass interface also inherits __clsX_Event, the caller can attach handlers of the matching
 * delegate types. Every delegate here returns void and passes each argument by ref with In and Out
 * marshaling, so a value a handler assigns is copied back to the component that raised the event.
 * No type here holds state or logic of its own; all behavior lives in the COM objects.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;

    // Coclass interfaces: "new clsX()" creates clsXClass through COM; each carries the Guid of its
    // default interface _clsX and adds no members of its own.
    [ComImport, Guid("E26E2E37-A420-4305-B46C-5CDC7530FCD4"), CoClass(typeof(clsBufferClass))]
    public interface clsBuffer : _clsBuffer
    {
    }

    /// <summary>
    /// Listing __clsCDRARTransAppliedTo_Event beside the default interface is what lets code attach
    /// handlers through a variable of this type. Coclass interfaces that list only _clsX, such as
    /// clsCDRPOAdjustmentReason below, expose methods and properties but no events.
    /// </summary>
    [ComImport, Guid("14A25E54-AEB2-405F-B40B-2BFE41BAC2F4"), CoClass(typeof(clsCDRARTransAppliedToClass))]
    public interface clsCDRARTransAppliedTo : _clsCDRARTransAppliedTo, __clsCDRARTransAppliedTo_Event
    {
    }

    /// <summary>
    /// Singular and plural forms such as clsCDRARTransAppliedTo and clsCDRARTransAppliedTos name
    /// separate COM classes with separate Guids, so new on one creates only that one class.
    /// </summary>
    [ComImport, Guid("39B9F420-7F39-4CE0-9101-94CBDF684CAC"), CoClass(typeof(clsCDRARTransAppliedTosClass))]
    public interface clsCDRARTransAppliedTos : _clsCDRARTransAppliedTos, __clsCDRARTransAppliedTos_Event
    {
    }

    /// <summary>
    /// The Guid is the IID the runtime passes to QueryInterface when an object is cast to this
    /// interface. If the COM object does not answer for that IID, the cast throws
    /// InvalidCastException, so the value has to match the type library exactly.
    /// </summary>
    [ComImport, Guid("F0CA32E0-C676-4F2B-8321-A59B32E6F164"), CoClass(typeof(clsCDRARTransactionClass))]
    public interface clsCDRARTransaction : _clsCDRARTransaction, __clsCDRARTransaction_Event
    {
    }

    [ComImport, Guid("69DBDBB6-8238-47DA-9B12-295975E5B93D"), CoClass(typeof(clsCDRARTransactionsClass))]
    public interface clsCDRARTransactions : _clsCDRARTransactions, __clsCDRARTransactions_Event
    {
    }

    /// <summary>
    /// Inherits no event interface. It is the type of the ref argument of
    /// __clsSELTAVOPurchaseOrderLines_GetDefaultPOReasonEventHandler, so a handler of that delegate
    /// can create one with new clsCDRPOAdjustmentReason() and hand it back through the argument.
    /// </summary>
    [ComImport, Guid("CEDA05C6-0A8C-4389-B853-543E34107346"), CoClass(typeof(clsCDRPOAdjustmentReasonClass))]
    public interface clsCDRPOAdjustmentReason : _clsCDRPOAdjustmentReason
    {
    }

    [ComImport, Guid("E862D05D-9D28-4E70-AFFB-1BA46DA81579"), CoClass(typeof(clsCDRPOExpenseClass))]
    public interface clsCDRPOExpense : _clsCDRPOExpense
    {
    }

    [ComImport, Guid("A9E473C4-14FF-447B-91E4-501EDE8F26FB"), CoClass(typeof(clsCDRPOSalesTaxClass))]
    public interface clsCDRPOSalesTax : _clsCDRPOSalesTax
    {
    }

    [ComImport, Guid("B89D5BF2-94C0-4B0A-BAC4-F3326B16B1A4"), CoClass(typeof(clsCDRPOSalesTaxesClass))]
    public interface clsCDRPOSalesTaxes : _clsCDRPOSalesTaxes
    {
    }

    /// <summary>
    /// clsCDRUDA lists __clsCDRUDA_Event, while clsCDRUDAs further down lists only its default
    /// interface. Events can therefore be attached to a single UDA object but not to the plural
    /// type.
    /// </summary>
    [ComImport, Guid("398F1E19-9F24-4BBD-B76A-174CF8F627BD"), CoClass(typeof(clsCDRUDAClass))]
    public interface clsCDRUDA : _clsCDRUDA, __clsCDRUDA_Event
    {
    }

    [ComImport, Guid("448882F8-75FE-4383-A7F2-AC53FFB4B5D0"), CoClass(typeof(clsCDRUDAObjectValueClass))]
    public interface clsCDRUDAObjectValue : _clsCDRUDAObjectValue, __clsCDRUDAObjectValue_Event
    {
    }

    [ComImport, Guid("C2736D16-EA7F-412F-8F03-DA24A3CB1131"), CoClass(typeof(clsCDRUDAObjectValuesClass))]
    public interface clsCDRUDAObjectValues : _clsCDRUDAObjectValues, __clsCDRUDAObjectValues_Event
    {
    }

    [ComImport, Guid("3EB27E34-C067-462C-A97F-61801B463F35"), CoClass(typeof(clsCDRUDAValueClass))]
    public interface clsCDRUDAValue : _clsCDRUDAValue, __clsCDRUDAValue_Event
    {
    }

    [ComImport, Guid("92FA2D68-199F-4F31-9043-8D4240BB03B1"), CoClass(typeof(clsCDRUDAValuesClass))]
    public interface clsCDRUDAValues : _clsCDRUDAValues, __clsCDRUDAValues_Event
    {
    }

    [ComImport, Guid("0D82CFB8-9806-4146-9DB7-F268619A8CB9"), CoClass(typeof(clsCDRUDAsClass))]
    public interface clsCDRUDAs : _clsCDRUDAs
    {
    }

    /// <summary>
    /// Like every coclass interface here, new on this type starts the COM class named by its
    /// CoClass attribute. That class must be registered on the machine, or creation fails with a
    /// COMException before any member can be called.
    /// </summary>
    [ComImport, Guid("9A66D129-433B-45C7-91C6-D287E612DDA2"), CoClass(typeof(clsDLLSetUpCoreClass))]
    public interface clsDLLSetUpCore : _clsDLLSetUpCore
    {
    }

    [ComImport, Guid("62BF94B4-FCB5-46FB-B6D3-0CFC39DA92CF"), CoClass(typeof(clsSELTAVOArAdjustmentReasonClass))]
    public interface clsSELTAVOArAdjustmentReason : _clsSELTAVOArAdjustmentReason
    {
    }

    [ComImport, Guid("B6DDD1B1-31AA-4104-8597-266E6222DE35"), CoClass(typeof(clsSELTAVOArAdjustmentReasonsClass))]
    public interface clsSELTAVOArAdjustmentReasons : _clsSELTAVOArAdjustmentReasons
    {
    }

    [ComImport, Guid("AE517715-5C43-472B-874A-C867DAC31230"), CoClass(typeof(clsSELTAVOBrandClass))]
    public interface clsSELTAVOBrand : _clsSELTAVOBrand
    {
    }

    [ComImport, Guid("0A0C39B4-D086-434F-9DAF-E91CAF8458AE"), CoClass(typeof(clsSELTAVOBrandsClass))]
    public interface clsSELTAVOBrands : _clsSELTAVOBrands
    {
    }

    [ComImport, Guid("A0B01CEE-3390-4BD5-9C4A-3A62CB3CB067"), CoClass(typeof(clsSELTAVOBuyingAllowanceClass))]
    public interface clsSELTAVOBuyingAllowance : _clsSELTAVOBuyingAllowance
    {
    }

    [ComImport, Guid("186A9418-2781-434C-BC26-EA02770D24A6"), CoClass(typeof(clsSELTAVOBuyingAllowancesClass))]
    public interface clsSELTAVOBuyingAllowances : _clsSELTAVOBuyingAllowances
    {
    }

    [ComImport, Guid("8D73D8CE-A48B-47B6-898A-DD06A6AD00F9"), CoClass(typeof(clsSELTAVOCategoriesClass))]
    public interface clsSELTAVOCategories : _clsSELTAVOCategories, __clsSELTAVOCategories_Event
    {
    }

    [ComImport, Guid("08A6BFED-6B86-47EF-B34E-95D21D1710B9"), CoClass(typeof(clsSELTAVOCategoryClass))]
    public interface clsSELTAVOCategory : _clsSELTAVOCategory
    {
    }

    [ComImport, Guid("DEF7EB7F-DA1D-4011-90A5-004C47A0B054"), CoClass(typeof(clsSELTAVOClassClass))]
    public interface clsSELTAVOClass : _clsSELTAVOClass
    {
    }

    [ComImport, Guid("D29200D5-A221-4005-B80F-944A4B16FA0D"), CoClass(typeof(clsSELTAVOClassesClass))]
    public interface clsSELTAVOClasses : _clsSELTAVOClasses
    {
    }

    [ComImport, Guid("F1A010F2-803D-40CE-9568-19C3EDDB63CC"), CoClass(typeof(clsSELTAVOComboItemComponentClass))]
    public interface clsSELTAVOComboItemComponent : _clsSELTAVOComboItemComponent
    {
    }

    [ComImport, Guid("7B0811AC-7FEC-40B8-8C16-83997BFA8F93"), CoClass(typeof(clsSELTAVOComboItemComponentsClass))]
    public interface clsSELTAVOComboItemComponents : _clsSELTAVOComboItemComponents
    {
    }

    [ComImport, Guid("886F94B3-3440-4DCA-9E87-632BF0C77B80"), CoClass(typeof(clsSELTAVOCompanyClass))]
    public interface clsSELTAVOCompany : _clsSELTAVOCompany
    {
    }

    [ComImport, Guid("2F6AF93A-6C9B-4FAD-8DC8-14CF614B50C4"), CoClass(typeof(clsSELTAVOCreditReasonClass))]
    public interface clsSELTAVOCreditReason : _clsSELTAVOCreditReason
    {
    }

    [ComImport, Guid("75CEBB98-C645-4A1B-9DBF-D677C9938D7A"), CoClass(typeof(clsSELTAVOCreditReasonsClass))]
    public interface clsSELTAVOCreditReasons : _clsSELTAVOCreditReasons
    {
    }

    /// <summary>
    /// clsSELTAVOCustomer lists its own event interface. It is also the type handed back by
    /// reference from __clsSELTAVOSalesOrderLines_GetCustomerEventHandler.
    /// </summary>
    [ComImport, Guid("9C1AC709-33A7-4971-9006-D12E01A23EA6"), CoClass(typeof(clsSELTAVOCustomerClass))]
    public interface clsSELTAVOCustomer : _clsSELTAVOCustomer, __clsSELTAVOCustomer_Event
    {
    }

    [ComImport, Guid("2BE661DF-46AD-4B9B-86D2-6F45C489847D"), CoClass(typeof(clsSELTAVOCustomerARClass))]
    public interface clsSELTAVOCustomerAR : _clsSELTAVOCustomerAR, __clsSELTAVOCustomerAR_Event
    {
    }

    [ComImport, Guid("E8E6E8B3-E549-4CBF-9043-003948BF1EFB"), CoClass(typeof(clsSELTAVOCustomerItemPricingClass))]
    public interface clsSELTAVOCustomerItemPricing : _clsSELTAVOCustomerItemPricing
    {
    }

    [ComImport, Guid("3E53D33A-BC4D-4597-B34D-ED9DE5DBB38C"), CoClass(typeof(clsSELTAVOCustomerItemPricingsClass))]
    public interface clsSELTAVOCustomerItemPricings : _clsSELTAVOCustomerItemPricings, __clsSELTAVOCustomerItemPricings_Event
    {
    }

    [ComImport, Guid("35EE20F6-DE9E-408D-819A-9F752E7FE584"), CoClass(typeof(clsSELTAVOCustomersClass))]
    public interface clsSELTAVOCustomers : _clsSELTAVOCustomers
    {
    }

    [ComImport, Guid("4B8C9476-8B52-42B5-A524-362AABE73038"), CoClass(typeof(clsSELTAVODeliveryRouteClass))]
    public interface clsSELTAVODeliveryRoute : _clsSELTAVODeliveryRoute
    {
    }

    [ComImport, Guid("8E6F38CA-6019-4BF1-8AD8-E5AD08BFD084"), CoClass(typeof(clsSELTAVODeliveryRouteStopClass))]
    public interface clsSELTAVODeliveryRouteStop : _clsSELTAVODeliveryRouteStop
    {
    }

    [ComImport, Guid("ED0D47F4-A3E5-47B8-A1B1-930A8FC1C487"), CoClass(typeof(clsSELTAVODeliveryRouteStopsClass))]
    public interface clsSELTAVODeliveryRouteStops : _clsSELTAVODeliveryRouteStops
    {
    }

    [ComImport, Guid("D7CD7AA3-0B8A-4DB6-95ED-67D3587931E3"), CoClass(typeof(clsSELTAVODeliveryRoutesClass))]
    public interface clsSELTAVODeliveryRoutes : _clsSELTAVODeliveryRoutes
    {
    }

    [ComImport, Guid("06B50D75-BFBC-4A95-8217-51DFA830D362"), CoClass(typeof(clsSELTAVOGlobalConstantsClass))]
    public interface clsSELTAVOGlobalConstants : _clsSELTAVOGlobalConstants
    {
    }

    [ComImport, Guid("AC5226C2-C915-4BF1-AE14-374F9AB46C9F"), CoClass(typeof(clsSELTAVOInvTranReasonClass))]
    public interface clsSELTAVOInvTranReason : _clsSELTAVOInvTranReason
    {
    }

    /// <summary>
    /// clsSELTAVOItem sources events through __clsSELTAVOItem_Event. It is also the ref argument of
    /// __clsSELTAVOItemInventory_GetItemEventHandler, so an item object can appear both as an event
    /// source and as an event payload.
    /// </summary>
    [ComImport, Guid("0A2D38CD-7D7E-4488-9F18-51E2490949C1"), CoClass(typeof(clsSELTAVOItemClass))]
    public interface clsSELTAVOItem : _clsSELTAVOItem, __clsSELTAVOItem_Event
    {
    }

    [ComImport, Guid("F55341F3-2AE2-406A-96D9-C5DF9126F49E"), CoClass(typeof(clsSELTAVOItemCostingClass))]
    public interface clsSELTAVOItemCosting : _clsSELTAVOItemCosting
    {
    }

    /// <summary>
    /// clsSELTAVOItemCosting above lists no event interface, while this plural type lists
    /// __clsSELTAVOItemCostings_Event. Handlers can be attached only through the plural type.
    /// </summary>
    [ComImport, Guid("E3CBDBCB-C991-49C1-BA7F-34E0039CBD7F"), CoClass(typeof(clsSELTAVOItemCostingsClass))]
    public interface clsSELTAVOItemCostings : _clsSELTAVOItemCostings, __clsSELTAVOItemCostings_Event
    {
    }

    /// <summary>
    /// Seven delegates below carry the __clsSELTAVOItemInventory_ prefix of this type's event
    /// interface. Their price and cost arguments are marshaled as Currency rather than as decimal.
    /// </summary>
    [ComImport, Guid("DC22602E-941D-4B8A-9295-5D1F543B1451"), CoClass(typeof(clsSELTAVOItemInventoryClass))]
    public interface clsSELTAVOItemInventory : _clsSELTAVOItemInventory, __clsSELTAVOItemInventory_Event
    {
    }

    [ComImport, Guid("03CF28F4-F36D-4DE2-B2A1-75D5C78D9FA9"), CoClass(typeof(clsSELTAVOItemInventoryLocationClass))]
    public interface clsSELTAVOItemInventoryLocation : _clsSELTAVOItemInventoryLocation
    {
    }

    [ComImport, Guid("FFBA2990-80AB-4B1A-A9B0-A11A3EE30BA7"), CoClass(typeof(clsSELTAVOItemInventoryLocationsClass))]
    public interface clsSELTAVOItemInventoryLocations : _clsSELTAVOItemInventoryLocations
    {
    }

    [ComImport, Guid("0B847218-A307-4EFD-8543-E6B66FCBED05"), CoClass(typeof(clsSELTAVOItemInventoryTransClass))]
    public interface clsSELTAVOItemInventoryTrans : _clsSELTAVOItemInventoryTrans
    {
    }

    [ComImport, Guid("66ED5764-F174-4280-9E24-CE823722B623"), CoClass(typeof(clsSELTAVOItemsClass))]
    public interface clsSELTAVOItems : _clsSELTAVOItems
    {
    }

    [ComImport, Guid("85F9EF19-101D-4895-8111-424C871234EA"), CoClass(typeof(clsSELTAVOLicenseClass))]
    public interface clsSELTAVOLicense : _clsSELTAVOLicense
    {
    }

    [ComImport, Guid("5AA9262B-FF0F-4CC6-97D8-D6316E1F1C6A"), CoClass(typeof(clsSELTAVOManufacturerClass))]
    public interface clsSELTAVOManufacturer : _clsSELTAVOManufacturer
    {
    }

    [ComImport, Guid("2A4EAB4C-2EAC-41CE-9CD6-AFE328F6080A"), CoClass(typeof(clsSELTAVOManufacturersClass))]
    public interface clsSELTAVOManufacturers : _clsSELTAVOManufacturers
    {
    }

    [ComImport, Guid("88031AC5-4F48-409F-90A5-5C16D2310DB4"), CoClass(typeof(clsSELTAVOMessageClass))]
    public interface clsSELTAVOMessage : _clsSELTAVOMessage
    {
    }

    [ComImport, Guid("F226B03A-A0E7-4EF5-8552-252D4CCF525A"), CoClass(typeof(clsSELTAVOMessagesClass))]
    public interface clsSELTAVOMessages : _clsSELTAVOMessages
    {
    }

    [ComImport, Guid("08EDF8DF-2672-407A-8248-6B7C87FD5B14"), CoClass(typeof(clsSELTAVOObjectClass))]
    public interface clsSELTAVOObject : _clsSELTAVOObject
    {
    }

    [ComImport, Guid("284EEE58-4A02-4B76-8896-7C72ABE9E1FF"), CoClass(typeof(clsSELTAVOPaymentTermClass))]
    public interface clsSELTAVOPaymentTerm : _clsSELTAVOPaymentTerm
    {
    }

    [ComImport, Guid("A438B8A8-1101-454A-A7FB-F4DCFB88181C"), CoClass(typeof(clsSELTAVOPosPaymentsClass))]
    public interface clsSELTAVOPosPayments : _clsSELTAVOPosPayments
    {
    }

    [ComImport, Guid("48C0A347-F908-43B5-A5B1-A59A23B858AA"), CoClass(typeof(clsSELTAVOPriceClass))]
    public interface clsSELTAVOPrice : _clsSELTAVOPrice
    {
    }

    [ComImport, Guid("70DC88A7-89F0-4519-B43B-76DC17EF9FFC"), CoClass(typeof(clsSELTAVOPricingGroupClass))]
    public interface clsSELTAVOPricingGroup : _clsSELTAVOPricingGroup
    {
    }

    [ComImport, Guid("4319651E-E3B7-411C-BFFD-19D0B4185BA8"), CoClass(typeof(clsSELTAVOPricingGroupsClass))]
    public interface clsSELTAVOPricingGroups : _clsSELTAVOPricingGroups
    {
    }

    [ComImport, Guid("8AE64307-19E0-4490-9F81-3EBF5D0CB754"), CoClass(typeof(clsSELTAVOPropertiesClass))]
    public interface clsSELTAVOProperties : _clsSELTAVOProperties
    {
    }

    [ComImport, Guid("151CA3EC-9C66-45E6-8A33-89939CC909F2"), CoClass(typeof(clsSELTAVOPropertyClass))]
    public interface clsSELTAVOProperty : _clsSELTAVOProperty
    {
    }

    [ComImport, Guid("F1457474-1D4F-439E-AE48-48CF7DB12067"), CoClass(typeof(clsSELTAVOPurchaseOrderClass))]
    public interface clsSELTAVOPurchaseOrder : _clsSELTAVOPurchaseOrder, __clsSELTAVOPurchaseOrder_Event
    {
    }

    /// <summary>
    /// clsSELTAVOPurchaseOrder and clsSELTAVOPurchaseOrderLines each list an event interface, but
    /// this line type does not, so an individual line offers no events.
    /// </summary>
    [ComImport, Guid("89FE8588-9171-4D00-AB69-B9012FE1343B"), CoClass(typeof(clsSELTAVOPurchaseOrderLineClass))]
    public interface clsSELTAVOPurchaseOrderLine : _clsSELTAVOPurchaseOrderLine
    {
    }

    [ComImport, Guid("3C1C54A4-6527-409C-8070-761381C766B6"), CoClass(typeof(clsSELTAVOPurchaseOrderLinesClass))]
    public interface clsSELTAVOPurchaseOrderLines : _clsSELTAVOPurchaseOrderLines, __clsSELTAVOPurchaseOrderLines_Event
    {
    }

    /// <summary>
    /// clsSELTAVOSalesOrder lists __clsSELTAVOSalesOrder_Event. The only delegate here with that
    /// prefix is UpdateProgressBar, which passes a short and a BSTR string.
    /// </summary>
    [ComImport, Guid("8747A70C-7361-4D2E-B8EC-B7CFF162D88F"), CoClass(typeof(clsSELTAVOSalesOrderClass))]
    public interface clsSELTAVOSalesOrder : _clsSELTAVOSalesOrder, __clsSELTAVOSalesOrder_Event
    {
    }

    [ComImport, Guid("467D617F-8A0F-48C4-AAEB-50EA8ADDC9F5"), CoClass(typeof(clsSELTAVOSalesOrderLineClass))]
    public interface clsSELTAVOSalesOrderLine : _clsSELTAVOSalesOrderLine
    {
    }

    /// <summary>
    /// Parallels clsSELTAVOPurchaseOrderLines. The delegates prefixed __clsSELTAVOSalesOrderLines_
    /// mirror the purchase order line ones, and they add customer, credit reason, payment term,
    /// pricing group and sales rep lookups.
    /// </summary>
    [ComImport, Guid("11FA9763-051F-412B-8C84-393CDB111158"), CoClass(typeof(clsSELTAVOSalesOrderLinesClass))]
    public interface clsSELTAVOSalesOrderLines : _clsSELTAVOSalesOrderLines, __clsSELTAVOSalesOrderLines_Event
    {
    }

    [ComImport, Guid("C2954C3E-5EF2-413D-8F2E-1AC8FE77475B"), CoClass(typeof(clsSELTAVOSalesOrderMessageClass))]
    public interface clsSELTAVOSalesOrderMessage : _clsSELTAVOSalesOrderMessage
    {
    }

    [ComImport, Guid("92EB0534-2CCC-4766-9D21-B3643496AB28"), CoClass(typeof(clsSELTAVOSalesOrderMessagesClass))]
    public interface clsSELTAVOSalesOrderMessages : _clsSELTAVOSalesOrderMessages
    {
    }

    [ComImport, Guid("923870DB-0E42-4318-BBB2-B41AA029B0B5"), CoClass(typeof(clsSELTAVOSalesOrderTaxClass))]
    public interface clsSELTAVOSalesOrderTax : _clsSELTAVOSalesOrderTax
    {
    }

    [ComImport, Guid("2EC77F19-C38C-4E74-8722-F1CF0B737ACB"), CoClass(typeof(clsSELTAVOSellingAllowancesClass))]
    public interface clsSELTAVOSellingAllowances : _clsSELTAVOSellingAllowances
    {
    }

    [ComImport, Guid("9864A193-24F5-4C5A-8A6C-110E1D8CD7BA"), CoClass(typeof(clsSELTAVOSellingContractClass))]
    public interface clsSELTAVOSellingContract : _clsSELTAVOSellingContract
    {
    }

    [ComImport, Guid("47E04241-326F-4FAF-8270-E0F05A1FBFEB"), CoClass(typeof(clsSELTAVOSellingContractsClass))]
    public interface clsSELTAVOSellingContracts : _clsSELTAVOSellingContracts
    {
    }

    [ComImport, Guid("657E88DF-D6A1-453F-B3E5-83F2FB5612BF"), CoClass(typeof(clsSELTAVOSequenceClass))]
    public interface clsSELTAVOSequence : _clsSELTAVOSequence
    {
    }

    [ComImport, Guid("3E6B38BC-3F61-4735-B8BC-E65A5B28050A"), CoClass(typeof(clsSELTAVOSequencesClass))]
    public interface clsSELTAVOSequences : _clsSELTAVOSequences
    {
    }

    [ComImport, Guid("E5D36111-AB59-4AEB-8721-2E0E86B47054"), CoClass(typeof(clsSELTAVOShiftClass))]
    public interface clsSELTAVOShift : _clsSELTAVOShift
    {
    }

    [ComImport, Guid("AFCF6161-A053-4974-9CAD-AEDE44418D53"), CoClass(typeof(clsSELTAVOStateClass))]
    public interface clsSELTAVOState : _clsSELTAVOState
    {
    }

    [ComImport, Guid("9D239D1C-AE82-4A03-9CA1-24761A4B390F"), CoClass(typeof(clsSELTAVOStatesClass))]
    public interface clsSELTAVOStates : _clsSELTAVOStates
    {
    }

    /// <summary>
    /// Lists only its default interface, although an empty __clsSELTAVOSystemOptions_Event is
    /// declared below; a variable of this type therefore offers no events.
    /// </summary>
    [ComImport, Guid("29F76BC1-5DDA-45C7-A0A4-4AFB290621F2"), CoClass(typeof(clsSELTAVOSystemOptionsClass))]
    public interface clsSELTAVOSystemOptions : _clsSELTAVOSystemOptions
    {
    }

    [ComImport, Guid("15883818-23A6-4E07-AA5B-A391FF53A8CF"), CoClass(typeof(clsSELTAVOSystemUserClass))]
    public interface clsSELTAVOSystemUser : _clsSELTAVOSystemUser
    {
    }

    [ComImport, Guid("7764D13A-5B98-4613-9E92-2B8807CCDFC9"), CoClass(typeof(clsSELTAVOTaxAuthoritiesClass))]
    public interface clsSELTAVOTaxAuthorities : _clsSELTAVOTaxAuthorities
    {
    }

    [ComImport, Guid("D458E9E2-1AEE-4C8C-B74F-DD4142403167"), CoClass(typeof(clsSELTAVOTaxAuthorityClass))]
    public interface clsSELTAVOTaxAuthority : _clsSELTAVOTaxAuthority
    {
    }

    [ComImport, Guid("CC3E117E-80F8-4DD2-9533-D337903299AE"), CoClass(typeof(clsSELTAVOTaxJurisdictionClass))]
    public interface clsSELTAVOTaxJurisdiction : _clsSELTAVOTaxJurisdiction
    {
    }

    [ComImport, Guid("B740582B-031E-4DE0-95AF-496443E69AFB"), CoClass(typeof(clsSELTAVOTaxJurisdictionTypeClass))]
    public interface clsSELTAVOTaxJurisdictionType : _clsSELTAVOTaxJurisdictionType
    {
    }

    [ComImport, Guid("836C5113-9550-4DDD-9FE2-70663F5FBDC7"), CoClass(typeof(clsSELTAVOTaxJurisdictionTypeIntClass))]
    public interface clsSELTAVOTaxJurisdictionTypeInt : _clsSELTAVOTaxJurisdictionTypeInt
    {
    }

    [ComImport, Guid("3E4CE46C-78E5-4206-8335-63DD55B4FBFE"), CoClass(typeof(clsSELTAVOTaxJurisdictionTypesClass))]
    public interface clsSELTAVOTaxJurisdictionTypes : _clsSELTAVOTaxJurisdictionTypes
    {
    }

    [ComImport, Guid("F950B330-8BA0-4261-A16D-575DE1DFF34B"), CoClass(typeof(clsSELTAVOTaxJurisdictionTypesIntClass))]
    public interface clsSELTAVOTaxJurisdictionTypesInt : _clsSELTAVOTaxJurisdictionTypesInt
    {
    }

    [ComImport, Guid("BA8B23EB-73F7-4821-9E7E-2B87D3BD5137"), CoClass(typeof(clsSELTAVOTaxJurisdictionsClass))]
    public interface clsSELTAVOTaxJurisdictions : _clsSELTAVOTaxJurisdictions
    {
    }

    [ComImport, Guid("621131AD-EC67-44B8-8927-DD9C5D176EFC"), CoClass(typeof(clsSELTAVOTaxRateClass))]
    public interface clsSELTAVOTaxRate : _clsSELTAVOTaxRate
    {
    }

    [ComImport, Guid("0568C28C-168D-4132-8620-E05E917624D9"), CoClass(typeof(clsSELTAVOTaxRateIntClass))]
    public interface clsSELTAVOTaxRateInt : _clsSELTAVOTaxRateInt
    {
    }

    [ComImport, Guid("A7FBEB67-ACF6-4674-835D-E7D2FB80111D"), CoClass(typeof(clsSELTAVOTaxRatesClass))]
    public interface clsSELTAVOTaxRates : _clsSELTAVOTaxRates
    {
    }

    [ComImport, Guid("CEEA18F3-B7F7-4CB2-85A5-58B005C6C340"), CoClass(typeof(clsSELTAVOTaxRatesIntClass))]
    public interface clsSELTAVOTaxRatesInt : _clsSELTAVOTaxRatesInt
    {
    }

    /// <summary>
    /// clsSELTAVOUnit lists an event interface. Its two delegates, Changeable and SetMessage, have
    /// the same parameter lists as the like-named delegates of the order line collections.
    /// </summary>
    [ComImport, Guid("58A3DF2D-A535-4559-9708-098679608E89"), CoClass(typeof(clsSELTAVOUnitClass))]
    public interface clsSELTAVOUnit : _clsSELTAVOUnit, __clsSELTAVOUnit_Event
    {
    }

    [ComImport, Guid("03DDAB29-CA0B-4417-98DE-35CAEE75E996"), CoClass(typeof(clsSELTAVOUnitSurchargeClass))]
    public interface clsSELTAVOUnitSurcharge : _clsSELTAVOUnitSurcharge
    {
    }

    [ComImport, Guid("61C5E20A-66F5-44DE-B066-3B9702286741"), CoClass(typeof(clsSELTAVOUnitSurchargesClass))]
    public interface clsSELTAVOUnitSurcharges : _clsSELTAVOUnitSurcharges
    {
    }

    /// <summary>
    /// clsSELTAVOVendor and clsSELTAVOVendorPaymentTerm are the ref argument types of the purchase
    /// order lines' GetVendor and GetVendorPaymentTerm delegates. A handler can build either one
    /// with new and assign it to the argument.
    /// </summary>
    [ComImport, Guid("A5109DD1-F79D-428F-80B9-2C0594AA2A5B"), CoClass(typeof(clsSELTAVOVendorClass))]
    public interface clsSELTAVOVendor : _clsSELTAVOVendor
    {
    }

    [ComImport, Guid("A3549294-8ADB-4DBA-9D90-E6F721D38B4C"), CoClass(typeof(clsSELTAVOVendorPaymentTermClass))]
    public interface clsSELTAVOVendorPaymentTerm : _clsSELTAVOVendorPaymentTerm
    {
    }

    [ComImport, Guid("0020BE85-4831-4B25-8DFB-36CC3AD9E8C2"), CoClass(typeof(clsSELTAVOVendorsClass))]
    public interface clsSELTAVOVendors : _clsSELTAVOVendors
    {
    }

    [ComImport, Guid("4D947272-CEA5-41A3-9D56-53D46D24A88D"), CoClass(typeof(clsVELVEVODatabaseClass))]
    public interface clsVELVEVODatabase : _clsVELVEVODatabase
    {
    }

    [ComImport, Guid("6E22CFA8-2139-40C7-A5E2-C255B224E7CA"), CoClass(typeof(clsVELVEVODatabasesClass))]
    public interface clsVELVEVODatabases : _clsVELVEVODatabases
    {
    }

    // Event interfaces of the classes that source events; their providers add and remove the
    // handlers through add_X/remove_X methods, so the interfaces declare no members.
    [ComVisible(false)]
    public interface __clsCDRARTransAppliedTo_Event
    {
    }

    /// <summary>
    /// ComVisible(false) keeps this interface, and each event interface and delegate below, out of
    /// any type library exported from this assembly, so only .NET code sees them.
    /// </summary>
    [ComVisible(false)]
    public interface __clsCDRARTransAppliedTos_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRARTransaction_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRARTransactions_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRUDAObjectValue_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRUDAObjectValues_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRUDAValue_Event
    {
    }

    [ComVisible(false)]
    public interface __clsCDRUDAValues_Event
    {
    }

    /// <summary>
    /// Inherited by clsCDRUDA. The delegate prefixed __clsCDRUDA_ has the same parameter list as
    /// the one prefixed __clsCDRUDAObjectValue_.
    /// </summary>
    [ComVisible(false)]
    public interface __clsCDRUDA_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOCategories_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOCustomerAR_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOCustomerItemPricings_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOCustomer_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOItemCostings_Event
    {
    }

    /// <summary>
    /// Inherited by clsSELTAVOItemInventory, the type whose prefix the seven item inventory
    /// delegates below share.
    /// </summary>
    [ComVisible(false)]
    public interface __clsSELTAVOItemInventory_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOItem_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOPurchaseOrderLines_Event
    {
    }

    /// <summary>
    /// Inherited by clsSELTAVOPurchaseOrder. No delegate in this file carries the
    /// __clsSELTAVOPurchaseOrder_ prefix without the Lines suffix.
    /// </summary>
    [ComVisible(false)]
    public interface __clsSELTAVOPurchaseOrder_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOSalesOrderLines_Event
    {
    }

    [ComVisible(false)]
    public interface __clsSELTAVOSalesOrder_Event
    {
    }

    /// <summary>
    /// No coclass interface in this file lists this interface as a base.
    /// </summary>
    [ComVisible(false)]
    public interface __clsSELTAVOSystemOptions_Event
    {
    }

    /// <summary>
    /// Inherited by clsSELTAVOUnit, the last coclass interface here that lists an event interface.
    /// </summary>
    [ComVisible(false)]
    public interface __clsSELTAVOUnit_Event
    {
    }

    // Event handler delegates, each with the signature of its method in the source interface.
    [ComVisible(false)]
    public delegate void __clsCDRUDAObjectValue_UDAObjectValueMessageEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);

    /// <summary>
    /// Has the same parameter list as the __clsCDRUDAObjectValue_ delegate above, but C# treats the
    /// two as distinct types. A method group fits either, yet an instance of one cannot be assigned
    /// to a variable of the other.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsCDRUDA_UDAObjectValueMessageEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pcdrMessage);

    /// <summary>
    /// The fully qualified InAttribute, OutAttribute and MarshalAsAttribute here mean exactly what
    /// the short [In][Out][MarshalAs] forms mean elsewhere. The item crosses as a COM interface
    /// pointer, and whatever object the handler leaves in pobjItem is the pointer passed back to
    /// the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetItemEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem);

    /// <summary>
    /// Currency marshaling sends the decimal as an OLE CURRENCY, a 64-bit integer counting
    /// ten-thousandths. For example, 12.34567 crosses as 123457 and comes back as 12.3457. A value
    /// outside about ±922,337,203,685,477.5807 cannot be converted, and the call fails.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetListPriceEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice);

    /// <summary>
    /// Adds plngTaxStampOID, a 32-bit int that is also copied back. A handler may therefore return
    /// both a price and that number in a single call.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetListPriceWithTaxFindJurEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurListPrice, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int plngTaxStampOID);

    /// <summary>
    /// Same shape as GetListPrice: one Currency value that the handler may overwrite, rounded to
    /// four decimal places on the way back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetNetCostEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost);

    /// <summary>
    /// Pairs with GetListPriceWithTaxFindJur: a Currency amount plus the same 32-bit int, and both
    /// are copied back after the handler returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetNetCostWithTaxFindJurEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurNetCost, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref int plngTaxStampOID);

    /// <summary>
    /// pintUnit is a 16-bit short, so only -32768 to 32767 fit. Both the unit and the price are
    /// in/out, so a handler can change either before returning.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetUnitListPriceEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitListPrice);

    /// <summary>
    /// Same layout as GetUnitListPrice: a short unit, then a Currency amount rounded to four
    /// places, and both are copied back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOItemInventory_GetUnitNetCostEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref short pintUnit, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurUnitNetCost);

    /// <summary>
    /// Both arguments are in/out. A handler can set blnChangeable and assign a clsSELTAVOMessage,
    /// and both values are marshaled back to the raising object.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_ChangeableEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool blnChangeable, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

    /// <summary>
    /// The argument is typed as the coclass interface clsCDRPOAdjustmentReason, so a handler can
    /// assign new clsCDRPOAdjustmentReason() or an object obtained elsewhere.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetDefaultPOReasonEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsCDRPOAdjustmentReason objDefaultPOReason);

    /// <summary>
    /// Has the same parameter list as __clsSELTAVOSalesOrderLines_GetTaxJurisdictionEventHandler
    /// but is a separate delegate type, so handlers for the two events must be wrapped separately.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetTaxJurisdictionEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction objTaxJurisdiction);

    /// <summary>
    /// A handler supplies the vendor by assigning to objVendor, and the interface pointer it leaves
    /// there is what goes back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetVendorEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOVendor objVendor);

    /// <summary>
    /// Same pattern as GetVendor, with a clsSELTAVOVendorPaymentTerm object in place of the vendor.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_GetVendorPaymentTermEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOVendorPaymentTerm objVendorPaymentTerm);

    /// <summary>
    /// objMessage and blnClearAll are both in/out, so a handler can replace the message or change
    /// the flag it was given.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrderLines_SetMessageEventHandler([System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute(), System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [System.Runtime.InteropServices.InAttribute(), System.Runtime.InteropServices.OutAttribute()] ref bool blnClearAll);

    /// <summary>
    /// Same parameter list as the purchase order lines Changeable delegate, but a distinct type,
    /// written here with the short attribute forms.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_ChangeableEventHandler([In][Out] ref bool blnChangeable, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

    /// <summary>
    /// The handler returns the customer by assigning to objCustomer; the argument is typed as the
    /// clsSELTAVOCustomer coclass interface.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetCustomerEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCustomer objCustomer);

    /// <summary>
    /// The credit reason is returned through the ref argument as a clsSELTAVOCreditReason interface
    /// pointer.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetDefaultCreditReasonEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCreditReason objDefaultCreditReason);

    /// <summary>
    /// Same lookup pattern, returning a clsSELTAVOPaymentTerm through the argument.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetPaymentTermEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPaymentTerm objPaymentTerm);

    /// <summary>
    /// Same lookup pattern, returning a clsSELTAVOPricingGroup through the argument.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetPricingGroupEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup objPricingGroup);

    /// <summary>
    /// The sales rep travels as a COM interface pointer, in and out, like the other lookup
    /// arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetSalesRepEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesRep objSalesRep);

    /// <summary>
    /// Same signature as the purchase order lines GetTaxJurisdiction delegate; the two remain
    /// distinct delegate types.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_GetTaxJurisdictionEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxJurisdiction objTaxJurisdiction);

    /// <summary>
    /// Mirrors the purchase order lines SetMessage: a message object and a bool flag, both copied
    /// back after the handler returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrderLines_SetMessageEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [In][Out] ref bool blnClearAll);

    /// <summary>
    /// pintPercentComplete is a 16-bit short and pstrMessage is marshaled as a BSTR. Both are
    /// in/out, so a string the handler assigns is converted to a new BSTR on the way back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOSalesOrder_UpdateProgressBarEventHandler([In][Out] ref short pintPercentComplete, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);

    /// <summary>
    /// Same parameter list as the two order line Changeable delegates, but a separate type tied by
    /// its prefix to __clsSELTAVOUnit_Event.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOUnit_ChangeableEventHandler([In][Out] ref bool blnChangeable, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

    /// <summary>
    /// Same parameter list as the two order line SetMessage delegates; the message and the flag are
    /// both marshaled back.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOUnit_SetMessageEventHandler([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage, [In][Out] ref bool blnClearAll);

    // The Item of clsSELTAVOPosPayments; the type library gives it no members here.
    public interface clsSELTAVOPosPayment
    {
    }
}
