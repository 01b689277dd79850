/*
 * Defines the fixed numeric codes the program passes around: record statuses and types, property
 * identifiers, numbered error codes, message severities, profiling slots and dialog options. Each
 * enum carries a GuidAttribute, which gives the type a fixed identity for COM interop. Where a
 * member has no explicit value, it is one more than the member before it, so the order of members
 * sets their numbers. Reordering or inserting members changes every later value. Some lists share
 * a numbering scheme with another list, so they must be edited together.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	#region Enums
	/// <summary>
	/// The GUID is the enum's identity for COM, separate from its .NET name. Each enum here has a
	/// different GUID, so reusing one on a new enum would give two types the same identity.
	/// </summary>
	[GuidAttribute("845AD9DB-73E8-4C9C-86E1-E4BD5578067E")]
    public enum enumSELTAVOAllowanceTypes
	{
		 /// <summary>
		 /// This has no explicit values, so it runs 0 to 3 in the same order as
		 /// enumSELTAVOBuyAllowanceTypes. Keep the two lists in step if values are passed from one
		 /// to the other.
		 /// </summary>
		 inteSELTAVOAllowanceListLessAmount,
		 inteSELTAVOAllowanceListLessPercentage,
		 inteSELTAVOAllowanceFixed,
		 inteSELTAVOAllowanceBuyXGetY
	}

	[GuidAttribute("58220FCB-4320-402B-9BE2-F5F7FD3A4778")]
    public enum enumSELTAVOBatchStatus
	{
		 /// <summary>
		 /// Numbering starts at 1, so the value 0 matches no member. An enum field that is never
		 /// assigned holds 0 by default, so it names no status. Draft through Canceled run 1 to 5.
		 /// </summary>
		 inteCDRIBStatusDraft = 1,
		 inteCDRIBStatusOpen = 2,
		 inteCDRIBStatusClosed = 3,
		 inteCDRIBStatusPosted = 4,
		 inteCDRIBStatusCanceled = 5
	}

	[GuidAttribute("447EA6C2-8E0D-470E-93E3-B75E1E56B6B1")]
    public enum enumSELTAVOBatchType
	{
		 /// <summary>
		 /// This list also starts at 1, so Receiving is 1 and Adjustment is 4, and a default 0
		 /// matches none of them.
		 /// </summary>
		 inteCDRIBTypeReceiving = 1,
		 inteCDRIBTypeFullInventory = 2,
		 inteCDRIBTypeCycleCount = 3,
		 inteCDRIBTypeAdjustment = 4
	}

	[GuidAttribute("49971C6B-D164-4C71-9D0A-CA6B82FB9325")]
    public enum enumSELTAVOBuyAllowanceAmountTypes
	{
		 /// <summary>
		 /// Amount is 0, so a field of this type that is never set reads as an amount. Percentage
		 /// follows as 1.
		 /// </summary>
		 inteSELTAVOBuyAllowanceAmount = 0,
		 inteSELTAVOBuyAllowancePercentage
	}

	[GuidAttribute("08DF17A8-384D-4414-A178-A821AEF8EEC8")]
    public enum enumSELTAVOBuyAllowanceItemGroups
	{
		 /// <summary>
		 /// With no explicit values, Class is 0 and Item is 1. An unset field therefore means
		 /// Class.
		 /// </summary>
		 inteSELTAVOBuyAllowanceClass,
		 inteSELTAVOBuyAllowanceItem
	}

	[GuidAttribute("9FB96A29-3123-4717-B95D-C8EE3FD7C884")]
    public enum enumSELTAVOBuyAllowanceTypes
	{
		 inteSELTAVOBuyAllowanceListLessAmount = 0,
		 inteSELTAVOBuyAllowanceListLessPercentage,
		 inteSELTAVOBuyAllowanceFixed,
		 inteSELTAVOBuyAllowanceBuyXGetY
	}

	[GuidAttribute("7B501658-EA8D-4BBD-B920-EBAB0D1505B8")]
    public enum enumSELTAVOBuyAllowanceVendorGroups
	{
		 /// <summary>
		 /// AllVendors is 0 and Vendor is 1, so the default value of this type is the all-vendors
		 /// case.
		 /// </summary>
		 inteSELTAVOBuyAllowanceAllVendors,
		 inteSELTAVOBuyAllowanceVendor
	}

	[GuidAttribute("15AA0F1B-A3A7-488C-B053-28C7E6DCCC2E")]
    public enum enumSELTAVOCewitID
	{
		/// <summary>
		/// Error codes start at 1000 and count up by one per member. Inserting a member anywhere
		/// but the end renumbers every code after it.
		/// </summary>
		lngeCantLoadExistingLocked = 1000,
		 lngeObjectNotFound,
		 lngeSystemError,
		 lngeCantSaveNotChanged,
		 lngeCantLockNewObject,
		 lngeCantLockNotLoaded,
		 lngeCantLockDeletedObject,
		 lngeCantLockReadOnlyObject,
		 lngeNoSystemUserDefined,
		 lngeObjectLockedByAnother,
		 /// <summary>
		 /// Counting on from 1000, lngeRequiredData is 1010. lngeInvalidData, eight members further
		 /// down, is 1018.
		 /// </summary>
		 lngeRequiredData,
		 lngeCantChangeReferenceObject,
		 lngeCantChangeDeletedObject,
		 lngeCantChangeReadOnlyObject,
		 lngeCantDeleteNewObject,
		 lngeCantDeleteNotLoaded,
		 lngeCantDeleteChangedObject,
		 lngeCantDeleteReadOnlyObject,
		 lngeInvalidData,
		 lngeDataTruncated,
		 lngeOldInstance,
		 lngeDuplicateData,
		 lngeCantRestoreNonDeletedObject,
		 lngeCantAssignDeletedObject,
		 lngeInvalidReferenceObject,
		 lngeCantSetObjectID,
		 lngeNetListFromComponents,
		 lngePriceMustBeCalculated,
		 lngeDuplicateDataDeleted,
		 lngeCantChangeCanceledBatch,
		 lngeCantPostUnmatchedBatch,
		 lngeCantAddComboAsComponent,
		 lngeSELTAVO_UnLockObjectError,
		 lngeCantChangeCanceledOrder,
		 lngeCantChangePostedOrder,
		 lngeCantChangePaidOrder,
		 lngeCantInvoiceUnpickedOrder,
		 lngeCantInvoiceCanceledOrder,
		 lngeCantPlaceNonDraftOrder,
		 lngeCantPlaceCanceledOrder,
		 lngeCantPickDraftOrder,
		 lngeCantPickOrder,
		 lngeCantPickCanceledOrder,
		 lngeCantPostNonInvoicedOrder,
		 lngeCantPostPostedOrder,
		 lngeCantPostCanceledOrder,
		 lngeCantCancelCanceledOrder,
		 lngeCantPickPostedOrder,
		 lngeCantPickCredit,
		 lngeCantDeleteHistoryAR,
		 lngeCantCancelCanceledBatch,
		 lngeCantCancelPostedBatch,
		 lngeCantDeleteAppliedAR,
		 lngeCantDeleteInvoiceAR,
		 lngeCantDeleteCreditMemoAR,
		 lngeCantChangeARHistory,
		 lngeCantChangeARAppliedToOther,
		 lngeCantChangeARNotEditable,
		 lngeCantPostCanceledBatch,
		 lngeCantPostPostedBatch,
		 lngeCantInvoicePostedOrder,
		 lngeCantSaveOrderLines,
		 lngeCantSaveCustomerAR,
		 lngeCantCreateCustomerAR,
		 lngeCantSellInactiveItems,
		 lngeOrderQtyCantBeLessThanOne,
		 lngeNoDataFoundForSelection,
		 lngeCigRepItemDeleted,
		 lngeCantSavePODetail,
		 lngeCantSavePOHeader,
		 lngeCantSavePOObject,
		 lngeCantCancelGTOrderedPO,
		 lngePOSourceOrderIsNothing,
		 lngeCantBuyInactiveItems,
		 lngeCantChangeInArchive,
		 lngeCantReceivePostedOrder,
		 lngeCantReceiveCanceledOrder,
		 lngeCantReceiveCredit,
		 lngeCantReceiveNonOrderedOrder,
		 lngeStampableItemWithData,
		 lngeStampableItemWithSlotLoc,
		 lngeCantUnreceiveNonReceivedOrder,
		 /// <summary>
		 /// As the 83rd member counted from 1000, this is 1082. Codes added after it continue from
		 /// 1083 without disturbing existing values.
		 /// </summary>
		 lngeRemoteOrderValidationError
	}

	[GuidAttribute("DFC7A59D-5864-46D1-901A-C8A40CB50E35")]
    public enum enumSELTAVOCewitType
	{
		 /// <summary>
		 /// Tracing is set to -1 explicitly, so the members after it start at 0: Information 0,
		 /// Warning 1, Error 2, Critical 3. Their values rise in the order listed.
		 /// </summary>
		 inteSELTAVOTracing = -1,
		 inteSELTAVOInformation,
		 inteSELTAVOWarning,
		 inteSELTAVOError,
		 inteSELTAVOCritical
	}

	[GuidAttribute("518D67E0-9A3E-4189-9883-1C75340E9FDF")]
    public enum enumSELTAVOContractAmountTypes
	{
		 /// <summary>
		 /// This is 0 for an amount and 1 for a percentage, the same scheme as
		 /// enumSELTAVOBuyAllowanceAmountTypes.
		 /// </summary>
		 inteSELTAVOContractAmount = 0,
		 inteSELTAVOContractPercentage
	}

	[GuidAttribute("3682ED28-3352-440C-B627-4ACE392AE13F")]
    public enum enumSELTAVOContractDBTypes
	{
		 /// <summary>
		 /// CostPlus is 0, ListLess 1 and FixedPrice 2. An unset field of this type reads as
		 /// CostPlus.
		 /// </summary>
		 inteSELTAVOContractDBCostPlus = 0,
		 inteSELTAVOContractDBListLess,
		 inteSELTAVOContractDBFixedPrice
	}

	[GuidAttribute("DC85C67D-5FF0-445C-B056-CB6D5328EB0F")]
    public enum enumSELTAVOContractDisplayTypes
	{
		 /// <summary>
		 /// The numbering here is 0 to 4 and differs from enumSELTAVOContractDBTypes. For example,
		 /// FixedPrice is 4 here but 2 there.
		 /// </summary>
		 inteSELTAVOContractCostPlusPercentage = 0,
		 /// <summary>
		 /// After the explicit 0, CostPlusAmount is 1, ListLessPercentage 2 and ListLessAmount 3.
		 /// Each cost-plus and list-less kind takes two slots here, a percentage and an amount,
		 /// while it takes one in the DB list.
		 /// </summary>
		 inteSELTAVOContractCostPlusAmount,
		 inteSELTAVOContractListLessPercentage,
		 inteSELTAVOContractListLessAmount,
		 inteSELTAVOContractFixedPrice
	}

	[GuidAttribute("2996D9FE-9B7C-4729-9C7C-FA36B5C77522")]
    public enum enumSELTAVOCustomerProperties
	{
		 /// <summary>
		 /// Property identifiers start at 1, so 0 matches no property. The list runs through 33.
		 /// </summary>
		 intePropCustomerNumber = 1,
		 intePropCustomerName,
		 intePropCustomerPhoneNumber,
		 intePropCustomerExcludeAllowances,
		 intePropCustomerAcceptSubstitutions,
		 intePropCustomerJurisdictionOID,
		 intePropCustomerJurisdiction,
		 intePropCustomerPaymentTermOID,
		 intePropCustomerPaymentTermCode,
		 intePropCustomerPaymentTerm,
		 intePropCustomerPricingGroupOID,
		 intePropCustomerPricingGroupCode,
		 intePropCustomerPricingGroup,
		 intePropCustomerSalesRepOID,
		 intePropCustomerSalesRepCode,
		 intePropCustomerShipAttention,
		 intePropCustomerShipAddressLine1,
		 intePropCustomerShipAddressLine2,
		 intePropCustomerShipCity,
		 intePropCustomerShipStateOID,
		 intePropCustomerShipStateCode,
		 intePropCustomerShipState,
		 intePropCustomerShipZipCode,
		 intePropCustomerBillAttention,
		 intePropCustomerBillAddressLine1,
		 intePropCustomerBillAddressLine2,
		 intePropCustomerBillCity,
		 intePropCustomerBillStateOID,
		 intePropCustomerBillStateCode,
		 intePropCustomerBillState,
		 intePropCustomerBillZipCode,
		 intePropCustomerDeleted,
		 /// <summary>
		 /// As the 33rd entry from 1, this is 33. New customer properties appended after it keep
		 /// the earlier numbers unchanged.
		 /// </summary>
		 intePropCustomerNumberName
	}

	[GuidAttribute("B68A61B2-60D0-40C1-ABC1-65CF860BC6B6")]
    public enum enumSELTAVODataType
	{
		 /// <summary>
		 /// Type codes run from Integer at 0 to DateTime at 9. Currency is 4 and String is 5.
		 /// </summary>
		 inteSELTAVOInteger = 0,
		 inteSELTAVOLong,
		 inteSELTAVOSingle,
		 inteSELTAVODouble,
		 inteSELTAVOCurrency,
		 inteSELTAVOString,
		 inteSELTAVOBoolean,
		 inteSELTAVODate,
		 inteSELTAVOTime,
		 inteSELTAVODateTime
	}

	[GuidAttribute("2BB4F8BD-2053-4874-8645-DA5BB8AE180F")]
    public enum enumSELTAVODayOfWeek
	{
		 /// <summary>
		 /// Sunday is 0 and Saturday is 6. This is the same numbering as System.DayOfWeek, so a
		 /// cast between the two types keeps the same day.
		 /// </summary>
		 inteSELTAVOSunday = 0,
		 inteSELTAVOMonday,
		 inteSELTAVOTuesday,
		 inteSELTAVOWednesday,
		 inteSELTAVOThursday,
		 inteSELTAVOFriday,
		 inteSELTAVOSaturday
	}

	[GuidAttribute("80F6828E-8342-41E7-8E74-D879BA7843DB")]
    public enum enumSELTAVODialogButtons
	{
		 /// <summary>
		 /// Values are set one by one and are not a sequence. Add is 2, Delete 3 and Copy 4. They
		 /// are plain numbers, not bit flags: Add OR Delete gives 3, which is just Delete.
		 /// </summary>
		 inteSELTAVOSelectSave = 0,
		 inteSELTAVOExitCancel = 1,
		 inteSELTAVOAdd = 2,
		 inteSELTAVODelete = 3,
		 inteSELTAVOCopy = 4,
		 /// <summary>
		 /// Values 5 to 7 are skipped, so Messages is 8 and Help is 9. A cast from 5, 6 or 7 yields
		 /// a value with no named member.
		 /// </summary>
		 inteSELTAVOMessages = 8,
		 inteSELTAVOHelp = 9
	}

	[GuidAttribute("A4C06F96-D810-40E1-B952-73B6FB0C333B")]
    public enum enumSELTAVODialogSelectMode
	{
		 /// <summary>
		 /// SelectNone is 0, so an unset mode selects nothing. The values grow from Single at 1
		 /// through Qty at 3.
		 /// </summary>
		 inteSELTAVOSelectNone = 0,
		 inteSELTAVOSelectSingle = 1,
		 inteSELTAVOSelectMultiple = 2,
		 inteSELTAVOSelectQty = 3
	}

	[GuidAttribute("2EDDF2C4-F260-4A11-AD0A-91A5AAFEC431")]
    public enum enumSELTAVOFindCriteriaType
	{
		 /// <summary>
		 /// The counted members run 1 to 4, with inteCDRdtpR at 4. The value 0 belongs to no
		 /// member.
		 /// </summary>
		 inteCDRtxt = 1,
		 inteCDRcbo,
		 inteCDRdtp,
		 inteCDRdtpR,
		 /// <summary>
		 /// NotValid is set explicitly to -1. It sits outside the 1-to-4 run, and a member added
		 /// after it would take 0.
		 /// </summary>
		 inteSELTAVOFindCriteriaTypeNotValid = -1
	}

	[GuidAttribute("F797037A-FF55-4898-85BE-1FDA82581CF1")]
    public enum enumSELTAVOFindOperator
	{
		 /// <summary>
		 /// Operators count from Eq at 1, so inteCDRGTEq is 3, inteSELTAVONotEq is 6 and
		 /// inteSELTAVOBetween is 10.
		 /// </summary>
		 inteSELTAVOEq = 1,
		 inteCDRGT,
		 inteCDRGTEq,
		 inteCDRLT,
		 inteCDRLTEq,
		 inteSELTAVONotEq,
		 inteSELTAVOContains,
		 inteSELTAVOMatches,
		 inteSELTAVOBegins,
		 inteSELTAVOBetween,
		 /// <summary>
		 /// As with the criteria types, NotValid is -1. No operator has the value 0, which is also
		 /// the default of an unset field.
		 /// </summary>
		 inteSELTAVOFindOperatorNotValid = -1
	}

	[GuidAttribute("52BC70F4-3466-4009-9F1E-93391AB9DF2A")]
    public enum enumSELTAVOFormStatus
	{
		 /// <summary>
		 /// Empty is 0 and is the default. Select, View and Change follow as 1, 2 and 3.
		 /// </summary>
		 inteSELTAVOEmpty = 0,
		 inteSELTAVOSelect,
		 inteSELTAVOView,
		 inteSELTAVOChange
	}

	[GuidAttribute("DC2E6BC7-0FA6-440C-8B34-5C892252AA28")]
    public enum enumCDRIIType
	{
		 /// <summary>
		 /// Transaction types start at 1: Purchase 1, Sale 5 and POCredit 8. The value 0 names none
		 /// of them.
		 /// </summary>
		 inteCDRIITypePurchase = 1,
		 inteCDRIITypeReceipt,
		 inteCDRIITypeAudit,
		 inteCDRIITypeAdjustment,
		 inteCDRIITypeSale,
		 inteCDRIITypeReturn,
		 inteCDRIITypeStampAdj,
		 inteCDRIITypePOCredit
	}

	[GuidAttribute("774B9458-FD96-472A-B86F-F63D80C2D705")]
    public enum enumSELTAVOInventoryBatchProperties
	{
		 /// <summary>
		 /// Batch property identifiers run from BatchID at 1 to TaxStamp at 29. For example,
		 /// TotalCost is 10.
		 /// </summary>
		 intePropIBBatchID = 1,
		 intePropIBReceivingStatus,
		 intePropIBVendorOID,
		 intePropIBVendorCode,
		 intePropIBVendorName,
		 intePropIBInvoice,
		 intePropIBReceivingType,
		 intePropIBBatchDate,
		 intePropIBDescription,
		 intePropIBTotalCost,
		 intePropIBTotalTax,
		 intePropIBCloseDate,
		 intePropIBPostDate,
		 intePropIBCancelDate,
		 intePropIBReasonOID,
		 intePropIBReasonCode,
		 intePropIBReasonDescription,
		 intePropIBEnteredByOID,
		 intePropIBEnteredBy,
		 intePropIBLineCount,
		 intePropIBItemCount,
		 intePropIBLineTotal,
		 intePropIBItemTotal,
		 intePropIBAuditStatus,
		 intePropIBAuditType,
		 intePropIBDateModified,
		 intePropIBDeleted,
		 intePropIBTaxStampOID,
		 intePropIBTaxStamp
	}

	[GuidAttribute("8DA43381-306D-433D-9C4F-58E71D58370C")]
    public enum enumSELTAVOInvoiceHeaderType
	{
		 inteInvHeaderType1 = 0,
		 inteInvHeaderType2,
		 inteInvHeaderType3,
		 inteInvHeaderType4,
		 inteInvHeaderTypeH,
		 inteInvHeaderTypeI,
		 inteInvHeaderTypeInvalid
	}

	[GuidAttribute("13611A13-81D3-46BE-AA1B-42B72355510A")]
    public enum enumSELTAVOInvoiceSummaryType
	{
		 inteInvSummaryType1 = 0,
		 inteInvSummaryType2,
		 inteInvSummaryType3,
		 inteInvSummaryType4,
		 inteInvSummaryType5,
		 inteInvSummaryTypeH,
		 inteInvSummaryTypeI,
		 inteInvSummaryTypeInvalid
	}

	[GuidAttribute("93990744-81B4-44ED-AE5E-2892FE31F465")]
    public enum enumSELTAVOInvoiceType
	{
		 inteInvTypeA = 0,
		 inteInvTypeB,
		 inteInvTypeC,
		 inteInvTypeD,
		 inteInvTypeE,
		 inteInvTypeF,
		 inteInvTypeG,
		 inteInvTypeH,
		 inteInvTypeI,
		 inteInvTypeInvalid
	}

	[GuidAttribute("337D60D0-9AA5-47F3-B050-AADF814E8FB5")]
    public enum enumSELTAVOModuleLinks
	{
		 /// <summary>
		 /// QuickLink is 0 and the modules count up from there. inteCDRAR is 5 and Purchasing is 6.
		 /// </summary>
		 inteSELTAVOQuickLink = 0,
		 inteSELTAVOSystemMaintenance,
		 inteSELTAVOInventory,
		 inteSELTAVOOrderProcessing,
		 inteSELTAVOReporting,
		 inteCDRAR,
		 inteSELTAVOPurchasing,
		 /// <summary>
		 /// LastModule is 7, which equals the number of members ahead of it. New modules must go
		 /// before it to keep that true.
		 /// </summary>
		 inteSELTAVOLastModule
	}

	[GuidAttribute("82ABD6FC-6C60-4082-9A66-AFF99CDCCD65")]
    public enum enumCDRPOProperties
	{
		 /// <summary>
		 /// Purchase order property identifiers start at 1 and run through 55. Ordering dates begin
		 /// with OrderedDate at 38.
		 /// </summary>
		 intePropPOOrderNumber = 1,
		 intePropPOOrderSource,
		 intePropPOOrderType,
		 intePropPOVendorOID,
		 intePropPOVendorCode,
		 intePropPOVendorName,
		 intePropPOVendorGroup,
		 intePropPOStatus,
		 intePropPOReferenceOrderOID,
		 intePropPOVendorPONumber,
		 intePropPOBillToAttention,
		 intePropPOBillToAddressLine1,
		 intePropPOBillToAddressLine2,
		 intePropPOBillToCity,
		 intePropPOBillToStateOID,
		 intePropPOBillToStateCode,
		 intePropPOBillToStateName,
		 intePropPOBillToZipCode,
		 intePropPOShipToAttention,
		 intePropPOShipToAddressLine1,
		 intePropPOShipToAddressLine2,
		 intePropPOShipToCity,
		 intePropPOShipToStateOID,
		 intePropPOShipToStateCode,
		 intePropPOShipToStateName,
		 intePropPOShipToZipCode,
		 intePropPOTaxJurisdictionOID,
		 intePropPOTaxJurisdiction,
		 intePropPOPaymentTermOID,
		 intePropPOPaymentTermCode,
		 intePropPOPaymentTermName,
		 intePropPOBuyerOID,
		 intePropPOVendorBuyer,
		 intePropPODefaultPOReasonOID,
		 intePropPODefaultPOReason,
		 intePropPODefaultTaxStampOID,
		 intePropPODefaultTaxStamp,
		 intePropPOOrderedDate,
		 intePropPOExpectedDate,
		 intePropPOReceivedDate,
		 intePropPOAdjustedDate,
		 intePropPOInvoicedDate,
		 intePropPOPostedDate,
		 intePropPOPaidDate,
		 intePropPOTransferDate,
		 intePropPOLastPricedDate,
		 intePropPONumberOfTotes,
		 intePropPONumberOfPackages,
		 intePropPOReceivedBy,
		 intePropPOModified,
		 intePropPODeleted,
		 intePropPOCodeName,
		 intePropPOFreightTerms,
		 /// <summary>
		 /// This member lacks the PO prefix but takes its place in the sequence as 54. InvoiceTotal
		 /// is 55.
		 /// </summary>
		 intePropPhoneNumber,
		 intePropPOInvoiceTotal
	}

	[GuidAttribute("45A05DED-6D83-4B21-81B0-F21CE6F56C79")]
    public enum enumSELTAVOProfiler
	{
		 /// <summary>
		 /// The first value is 0 and each member counts up by one, so a member's value can serve as
		 /// a zero-based slot index. SELTAVO_NUM_PROFILES must stay last. Its value, 112, equals
		 /// the number of profiling points before it.
		 /// </summary>
		 SELTAVO_SO_SaveObject = 0,
		 SELTAVO_SOLs_SaveLines,
		 SELTAVO_SOL_SaveLine,
		 SELTAVO_II_Sale,
		 SELTAVO_IIT_LoadObject,
		 SELTAVO_II_AddToSold,
		 SELTAVO_II_RemoveFromOnHand,
		 SELTAVO_IIT_SaveObject,
		 SELTAVO_II_UndoInventoryTransaction,
		 SELTAVO_SO_LoadObject,
		 SELTAVO_SO_LoadLines,
		 SELTAVO_SOLs_LoadLines,
		 SELTAVO_SOL_FillASalesOrderLine,
		 SELTAVO_Price_GetPrice,
		 SELTAVO_II_Sold,
		 SELTAVO_II_RemoveFromSold,
		 SELTAVO_II_AddToOnHand,
		 SELTAVO_Price_GetPrice_Defaults,
		 SELTAVO_Price_GetPrice_CostPrice,
		 SELTAVO_Price_GetPrice_Contract,
		 SELTAVO_Price_GetPrice_StampTax,
		 SELTAVO_Price_GetPrice_Allowance,
		 SELTAVO_Price_GetPrice_Allowance1,
		 SELTAVO_Price_GetPrice_Allowance2,
		 SELTAVO_Price_GetPrice_Finalize,
		 SELTAVO_Price_GetPrice_Defaults1,
		 SELTAVO_Price_GetPrice_Defaults2,
		 SELTAVO_SOL_PriceLine,
		 SELTAVO_Item_LoadObject,
		 SELTAVO_Item_ClearReferenceObjects,
		 SELTAVO_Item_FillAItem,
		 SELTAVO_Item_ObjectIsReady,
		 SELTAVO_Item_objBrand,
		 SELTAVO_Item_objCategory,
		 SELTAVO_Item_objClass,
		 SELTAVO_Item_objItemCostings,
		 SELTAVO_Item_objItemInventory,
		 SELTAVO_Item_curUnitNetCost,
		 SELTAVO_Item_objManufacturer,
		 SELTAVO_Item_objUnit,
		 SELTAVO_Item_objItemInventoryLocations,
		 SELTAVO_SO_Initialize,
		 SELTAVO_SO_Terminate,
		 SELTAVO_SOLs_Initialize,
		 SELTAVO_SOLs_Terminate,
		 SELTAVO_SOL_Initialize,
		 SELTAVO_SOL_Terminate,
		 SELTAVO_SOLs_LoadLines1,
		 SELTAVO_SOLs_LoadLines2,
		 SELTAVO_SOLs_LoadLines3,
		 SELTAVO_SO_Terminate1,
		 SELTAVO_SO_Terminate2,
		 SELTAVO_SO_Terminate3,
		 SELTAVO_SO_AddLine,
		 SELTAVO_SO_AddSalesOrderLine,
		 SELTAVO_SO_CancelOrder,
		 SELTAVO_SO_PickOrder,
		 SELTAVO_SOLs_PickOrder,
		 SELTAVO_SOL_PickLine,
		 SELTAVO_SO_InvoiceOrder,
		 SELTAVO_SO_PostOrder,
		 SELTAVO_SO_FillASalesOrder,
		 SELTAVO_SO_TenderOrder,
		 SELTAVO_SO_UpdateCustomerAR,
		 SELTAVO_SO_LoadCustomerAR,
		 SELTAVO_SO_PostToARTransaction,
		 SELTAVO_SO_LockObject,
		 SELTAVO_SO_UnlockObject,
		 SELTAVO_SO_GetObjects,
		 SELTAVO_SO_FetchObjects,
		 SELTAVO_SO_ClassTerminate,
		 SELTAVO_SOs_ClassTerminate,
		 SELTAVO_UI_SO_PopulateItems,
		 SELTAVO_UI_SO_AddItem,
		 SELTAVO_UI_SO_PopulateDetail,
		 SELTAVO_UI_SO_PopulateTabOrder,
		 SELTAVO_UI_SO_PopulateSelGrid,
		 SELTAVO_UI_CR_CreateReport,
		 SELTAVO_UI_CR_GetCustomers,
		 SELTAVO_UI_CR_GetSalesOrderDetails,
		 SELTAVO_UI_CR_PrintROI,
		 SELTAVO_UI_CR_PrintUIR,
		 SELTAVO_SA_GetAllowance,
		 SELTAVO_SA_GetAllowanceProperties,
		 SELTAVO_SA_GetUnitPrice,
		 SELTAVO_SA_GetObjects,
		 SELTAVO_SA_FillASellingAllowance,
		 SELTAVO_CUST_InternalLoadObject,
		 SELTAVO_CUST_ClassInitialize,
		 SELTAVO_CUST_ClassTerminate,
		 SELTAVO_CUST_FillACustomer,
		 SELTAVO_CUST_InternalSaveObject,
		 SELTAVO_CUST_InternalGetObject,
		 SELTAVO_CUST_InternalLockObject,
		 SELTAVO_SU_InternalLoadObject,
		 SELTAVO_SU_ClassTerminate,
		 SELTAVO_DR_InternalLoadObject,
		 SELTAVO_DR_ClassTerminate,
		 SELTAVO_TJ_InternalLoadObject,
		 SELTAVO_TJ_InternalGetObject,
		 SELTAVO_TR_InternalLoadObject,
		 SELTAVO_TR_InternalGetObject,
		 SELTAVO_IC_InternalLoadObject,
		 SELTAVO_IC_InternalGetObject,
		 SELTAVO_IIT_FindObject,
		 SELTAVO_IIT_StoreObject,
		 SELTAVO_Item_Initialize,
		 SELTAVO_Item_Terminate,
		 /// <summary>
		 /// Counting from SaveObject at 0, AddRemoteOrderLine is 108 and FillARemoteOrderLine is
		 /// 111. That makes FillARemoteOrderLine the last point before the 112 count.
		 /// </summary>
		 SELTAVO_RO_AddRemoteOrderLine,
		 SELTAVO_RO_FillARemoteOrder,
		 SELTAVO_RO_SaveObject,
		 SELTAVO_ROL_FillARemoteOrderLine,
		 SELTAVO_NUM_PROFILES
	}

	[GuidAttribute("D499B50A-9FD1-49F7-9A48-8DE00AD2E63B")]
    public enum enumSELTAVOProfitMethod
	{
		 /// <summary>
		 /// MarkUp is 0 and the default. ReturnOnInvestment is 1.
		 /// </summary>
		 inteMarkUp = 0,
		 inteReturnOnInvestment
	}

	[GuidAttribute("C2861A2C-DD94-47CD-AAC2-FFCF7530EF04")]
    public enum enumSELTAVORemoteOrderProcessing
	{
		 /// <summary>
		 /// ReviewManually is 0, so an unset field of this type selects manual review rather than
		 /// automatic insertion.
		 /// </summary>
		 inteReviewManually = 0,
		 inteInsertAutomatically
	}

	[GuidAttribute("D12CC236-905A-49E3-8243-CEFF0D2F6B59")]
    public enum enumSELTAVORoundingMethod
	{
		 /// <summary>
		 /// NoRounding is 0 and the default. Nearest, RoundUp and RoundDown follow as 1, 2 and 3.
		 /// </summary>
		 inteSELTAVONoRounding = 0,
		 inteSELTAVONearest ,
		 inteSELTAVORoundUp,
		 inteSELTAVORoundDown
	}

	[GuidAttribute("3AE92526-AC1A-4C6C-85E8-414FCB21A69B")]
    public enum enumSELTAVOSalesOrderDetailProperties
	{
		 /// <summary>
		 /// Line property identifiers run from SalesOrderOID at 1 to Deleted at 31. For example,
		 /// UnitPrice is 25.
		 /// </summary>
		 intePropSODSalesOrderOID = 1,
		 intePropSODOrderNumber,
		 intePropSODLineNumber,
		 intePropSODSubLineNumber,
		 intePropSODStatus,
		 intePropSODType,
		 intePropSODItemOID,
		 intePropSODItemNumber,
		 intePropSODItemName,
		 intePropSODUnit,
		 intePropSODDescription,
		 intePropSODCategoryOID,
		 intePropSODCategoryNumber,
		 intePropSODCategoryName,
		 intePropSODClassOID,
		 intePropSODClassNumber,
		 intePropSODClassName,
		 intePropSODContractOID,
		 intePropSODAllowanceOID,
		 intePropSODCreditReasonOID,
		 intePropSODCreditReason,
		 intePropSODOrderedQty,
		 intePropSODPickedQty,
		 intePropSODUnitNetCost,
		 intePropSODUnitPrice,
		 intePropSODExtendedActualCost,
		 intePropSODExtendedNetCost,
		 intePropSODExtendedPrice,
		 intePropSODExtendedPriceDecrease,
		 intePropSODModified,
		 intePropSODDeleted
	}

	[GuidAttribute("39AD5F2E-F6D4-4383-A879-292EF25F9A78")]
    public enum enumSELTAVOSalesOrderDetailStatus
	{
		 /// <summary>
		 /// Line statuses start at Draft 0 and run through Canceled 7. Picked is 2, CreditPicked 3
		 /// and Invoiced 4, so the values rise in the order listed.
		 /// </summary>
		 inteCDRSODStatusDraft = 0,
		 inteCDRSODStatusOrdered,
		 inteCDRSODStatusPicked,
		 inteCDRSODStatusCreditPicked,
		 inteCDRSODStatusInvoiced,
		 inteCDRSODStatusPosted,
		 inteCDRSODStatusPaid,
		 inteCDRSODStatusCanceled
	}

	[GuidAttribute("9A8FDECB-3FFB-4A72-99C2-B301393C53F5")]
    public enum enumSELTAVOSalesOrderDetailType
	{
		 /// <summary>
		 /// Standard is 0 and the default. The last two, MessageLine and CommentLine, are 7 and 8.
		 /// </summary>
		 inteCDRSODTypeStandard = 0,
		 inteCDRSODTypeSubstitute,
		 inteCDRSODTypeFreeItem,
		 inteCDRSODTypeDiscountUnitPrice,
		 inteCDRSODTypePriceChange,
		 inteCDRSODTypeCharge,
		 inteCDRSODTypeRebate,
		 inteCDRSODTypeMessageLine,
		 inteCDRSODTypeCommentLine
	}

	[GuidAttribute("226C6010-B02E-4AB6-9428-A93015994F7D")]
    public enum enumSELTAVOSalesOrderProperties
	{
		 /// <summary>
		 /// Order property identifiers start at 1, so 0 names no property. TotalOrder is 69 and
		 /// TenderType is 70.
		 /// </summary>
		 intePropSOOrderNumber = 1,
		 intePropSOOrderSource,
		 intePropSOOrderType,
		 intePropSOCustomerOID,
		 intePropSOCustomerNumber,
		 intePropSOCustomerName,
		 intePropSOStatus,
		 intePropSOShiftOID,
		 intePropSOShiftTransNum,
		 intePropSOReferenceOrderOID,
		 intePropSOReferenceOrderNumber,
		 intePropSOCustomerPONumber,
		 intePropSOBillToAttention,
		 intePropSOBillToAddressLine1,
		 intePropSOBillToAddressLine2,
		 intePropSOBillToCity,
		 intePropSOBillToStateOID,
		 intePropSOBillToStateCode,
		 intePropSOBillToStateName,
		 intePropSOBillToZipCode,
		 intePropSOShipToAttention,
		 intePropSOShipToAddressLine1,
		 intePropSOShipToAddressLine2,
		 intePropSOShipToCity,
		 intePropSOShipToStateOID,
		 intePropSOShipToStateCode,
		 intePropSOShipToStateName,
		 intePropSOShipToZipCode,
		 intePropSOTaxJurisdictionOID,
		 intePropSOTaxJurisdiction,
		 intePropSOPricingGroupOID,
		 intePropSOPricingGroupCode,
		 intePropSOPricingGroupName,
		 intePropSOPaymentTermOID,
		 intePropSOPaymentTermCode,
		 intePropSOPaymentTermName,
		 intePropSOSalesRepOID,
		 intePropSOSalesRepCode,
		 intePropSOSalesRepName,
		 intePropSOExcludeFromAllowances,
		 intePropSOAcceptsSubstitutions,
		 intePropSODefaultCreditReasonOID,
		 intePropSODefaultCreditReason,
		 intePropSODeliveryRouteOID,
		 intePropSODeliveryRouteCode,
		 intePropSODeliveryRouteName,
		 intePropSODeliveryRouteStopNumber,
		 intePropSOOrderedDate,
		 intePropSODeliveryDate,
		 intePropSOPickedDate,
		 intePropSOAdjustedDate,
		 intePropSOInvoicedDate,
		 intePropSOPostedDate,
		 intePropSOPaidDate,
		 intePropSOLastPricedDate,
		 intePropSONumberOfTotes,
		 intePropSONumberOfPackages,
		 intePropSOPickedBy,
		 intePropSOTotalLines,
		 intePropSOTotalQuantity,
		 intePropSOTotalActualCost,
		 intePropSOTotalNetCost,
		 intePropSOTotalPrice,
		 intePropSOTotalDiscount,
		 intePropSOTotalPriceChanges,
		 intePropSOTotalSalesTax,
		 intePropSOTotalCharges,
		 intePropSOTotalRebates,
		 intePropSOTotalOrder,
		 intePropSOTenderType,
		 intePropSOTenderAmount,
		 intePropSOTenderCheckNum,
		 intePropSOChangeAmount,
		 intePropSOPhoneNumber,
		 intePropSOEnteredByOID,
		 intePropSOEnteredBy,
		 intePropSOModified,
		 intePropSODeleted,
		 intePropNumberName,
		 intePropSOManualInvoiceNumber,
		 /// <summary>
		 /// As the 81st entry from 1, this is 81. New order properties appended after it leave
		 /// existing identifiers unchanged.
		 /// </summary>
		 intePropSOItemNumber
	}
	#endregion
}
