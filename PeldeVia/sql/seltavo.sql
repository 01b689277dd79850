-- The company database schema `seltavo`: the tables and columns the program reads and writes,
-- in their plainest working form. The RemoteOrder tables and procedures are created by the
-- program itself (Settings > Database).
CREATE SCHEMA seltavo
GO
CREATE TABLE [seltavo].[Object] (
    [ClsID] [int] NOT NULL,
    [ObjID] [int] NOT NULL,
    [ObjInstance] [int] NULL,
    [ObjCreated] [datetime] NULL,
    [ObjCreatedByOID] [int] NULL,
    [ObjModified] [datetime] NULL,
    [ObjModifiedByOID] [int] NULL,
    [ObjDeleted] [int] NOT NULL,
    [ObjReadOnly] [int] NULL,
    [ObjValid] [int] NULL,
    [ObjInvalidMsg] [varchar](255) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Item] (
    [ObjID] [int] NOT NULL,
    [Num] [int] NOT NULL,
    [Name] [varchar](50) NULL,
    [Description] [varchar](50) NULL,
    [CategoryOID] [int] NULL,
    [ClassOID] [int] NULL,
    [MnfrOID] [int] NULL,
    [BrandOID] [int] NULL,
    [MnfrPartNum] [varchar](20) NULL,
    [SellingStatus] [int] NULL,
    [BuyingStatus] [int] NULL,
    [StdSellUnit] [int] NULL,
    [StdBuyUnit] [int] NULL,
    [StdSellUnitFactor] [decimal](18,4) NULL,
    [ListPrice] [decimal](18,4) NULL,
    [NetCost] [decimal](18,4) NULL,
    [LastReceivedCost] [decimal](18,4) NULL,
    [LastReceivedUnit] [int] NULL,
    [SlotLocation] [varchar](20) NULL,
    [Stampable] [int] NULL,
    [TaxStampDenomOID] [int] NULL,
    [CigReport] [int] NULL,
    [ComboItem] [int] NULL,
    [ComboPickedAs] [int] NULL,
    [ComboPricedAs] [int] NULL,
    [ComboReceivedAs] [int] NULL,
    [ComboReportedAs] [int] NULL,
    [PrintComboComponents] [int] NULL,
    [DisableMultiplier] [int] NULL,
    [SubstituteItemOID] [int] NULL,
    [PictureFileName] [varchar](255) NULL,
    [Unit1UM] [varchar](10) NULL,
    [Unit1Sellable] [int] NULL,
    [Unit1Multiplier] [int] NULL,
    [Unit1MSRP] [decimal](18,4) NULL,
    [Unit1Valid] [int] NULL,
    [Unit1SoldByWeight] [int] NULL,
    [Unit1Width] [decimal](18,4) NULL,
    [Unit1Height] [decimal](18,4) NULL,
    [Unit1Depth] [decimal](18,4) NULL,
    [Unit2UM] [varchar](10) NULL,
    [Unit2Sellable] [int] NULL,
    [Unit2Multiplier] [int] NULL,
    [Unit2MSRP] [decimal](18,4) NULL,
    [Unit2Valid] [int] NULL,
    [Unit2SoldByWeight] [int] NULL,
    [Unit2Width] [decimal](18,4) NULL,
    [Unit2Height] [decimal](18,4) NULL,
    [Unit2Depth] [decimal](18,4) NULL,
    [Unit3UM] [varchar](10) NULL,
    [Unit3Sellable] [int] NULL,
    [Unit3Multiplier] [int] NULL,
    [Unit3MSRP] [decimal](18,4) NULL,
    [Unit3Valid] [int] NULL,
    [Unit3SoldByWeight] [int] NULL,
    [Unit3Width] [decimal](18,4) NULL,
    [Unit3Height] [decimal](18,4) NULL,
    [Unit3Depth] [decimal](18,4) NULL,
    [Unit4UM] [varchar](10) NULL,
    [Unit4Sellable] [int] NULL,
    [Unit4Multiplier] [int] NULL,
    [Unit4MSRP] [decimal](18,4) NULL,
    [Unit4Valid] [int] NULL,
    [Unit4SoldByWeight] [int] NULL,
    [Unit4Width] [decimal](18,4) NULL,
    [Unit4Height] [decimal](18,4) NULL,
    [Unit4Depth] [decimal](18,4) NULL,
    [Unit1Ounces] [decimal](18,4) NULL,
    [ClsID] [int] NOT NULL,
    [ObjInstance] [int] NULL,
    [ObjCreated] [datetime] NOT NULL,
    [ObjCreatedByOID] [int] NULL,
    [ObjModified] [datetime] NOT NULL,
    [ObjModifiedByOID] [int] NULL,
    [ObjDeleted] [int] NOT NULL,
    [ObjReadOnly] [int] NULL,
    [ObjValid] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[ScanCode] (
    [ObjID] [int] NOT NULL,
    [ItemOID] [int] NOT NULL,
    [Unit] [int] NOT NULL,
    [ScanCode] [varchar](20) NOT NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Category] (
    [ObjID] [int] NOT NULL,
    [Num] [int] NOT NULL,
    [Name] [varchar](35) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Class] (
    [ObjID] [int] NOT NULL,
    [Num] [int] NOT NULL,
    [Name] [varchar](35) NULL,
    [CategoryOID] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Manufacturer] (
    [ObjID] [int] NOT NULL,
    [Code] [varchar](10) NOT NULL,
    [Name] [varchar](35) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Brand] (
    [ObjID] [int] NOT NULL,
    [Name] [varchar](35) NOT NULL,
    [ManufacturerOID] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[State] (
    [ObjID] [int] NOT NULL,
    [Code] [varchar](2) NOT NULL,
    [Name] [varchar](35) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[SalesRep] (
    [ObjID] [int] NOT NULL,
    [Code] [varchar](6) NOT NULL,
    [FirstName] [varchar](35) NULL,
    [LastName] [varchar](35) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[PricingGroup] (
    [ObjID] [int] NOT NULL,
    [Code] [varchar](10) NOT NULL,
    [Description] [varchar](35) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Customer] (
    [ObjID] [int] NOT NULL,
    [Num] [int] NOT NULL,
    [Name] [varchar](35) NULL,
    [CustomerStatus] [int] NOT NULL,
    [BillToAttention] [varchar](35) NULL,
    [BillToAddressLine1] [varchar](35) NULL,
    [BillToAddressLine2] [varchar](35) NULL,
    [BillToCity] [varchar](30) NULL,
    [BillToStateOID] [int] NULL,
    [BillToZipCode] [varchar](10) NULL,
    [ShipToAttention] [varchar](35) NULL,
    [ShipToAddressLine1] [varchar](35) NULL,
    [ShipToAddressLine2] [varchar](35) NULL,
    [ShipToCity] [varchar](30) NULL,
    [ShipToStateOID] [int] NULL,
    [ShipToZipCode] [varchar](10) NULL,
    [PhoneNumber] [varchar](20) NULL,
    [TaxJurisdictionOID] [int] NULL,
    [PricingGroupOID] [int] NULL,
    [PaymentTermOID] [int] NULL,
    [SalesRepOID] [int] NULL,
    [CreditLimit] [decimal](18,4) NULL,
    [NumberOfInvoices] [int] NULL,
    [StatementCode] [int] NULL,
    [ExcludeFromAllowances] [int] NULL,
    [ExcludeFromLateFees] [int] NULL,
    [AcceptsSubstitutions] [int] NULL,
    [PrintWeCard] [int] NULL,
    [UseCustomerItemPricing] [int] NULL,
    [ResaleNum] [varchar](20) NULL,
    [TobaccoLicenseNum] [varchar](20) NULL,
    [TobaccoLicenseExpirationDate] [datetime] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[SalesOrder] (
    [ObjID] [int] IDENTITY(1,1) NOT NULL,
    [OrderSource] [int] NULL,
    [OrderType] [int] NOT NULL,
    [CustomerOID] [int] NOT NULL,
    [Status] [int] NOT NULL,
    [BillToAttention] [varchar](35) NULL,
    [BillToAddressLine1] [varchar](35) NULL,
    [BillToAddressLine2] [varchar](35) NULL,
    [BillToCity] [varchar](30) NULL,
    [BillToStateOID] [int] NULL,
    [BillToZipCode] [varchar](10) NULL,
    [ShipToAttention] [varchar](35) NULL,
    [ShipToAddressLine1] [varchar](35) NULL,
    [ShipToAddressLine2] [varchar](35) NULL,
    [ShipToCity] [varchar](30) NULL,
    [ShipToStateOID] [int] NULL,
    [ShipToZipCode] [varchar](10) NULL,
    [TaxJurisdictionOID] [int] NULL,
    [PricingGroupOID] [int] NULL,
    [PaymentTermOID] [int] NULL,
    [SalesRepOID] [int] NULL,
    [ExcludeFromAllowances] [int] NULL,
    [AcceptsSubstitutions] [int] NULL,
    [DefaultCreditReasonOID] [int] NULL,
    [OrderedDate] [datetime] NULL,
    [RequestedDeliveryDate] [datetime] NULL,
    [PickedDate] [datetime] NULL,
    [InvoicedDate] [datetime] NULL,
    [PostedDate] [datetime] NULL,
    [TotalLines] [decimal](18,4) NULL,
    [TotalQuantity] [decimal](18,4) NULL,
    [TotalOrderedQuantity] [decimal](18,4) NULL,
    [TotalPickedQuantity] [decimal](18,4) NULL,
    [CigaretteQuantity] [decimal](18,4) NULL,
    [OtherQuantity] [decimal](18,4) NULL,
    [TotalActualCost] [decimal](18,4) NULL,
    [TotalNetCost] [decimal](18,4) NULL,
    [TotalPrice] [decimal](18,4) NULL,
    [TotalDiscount] [decimal](18,4) NULL,
    [TotalPriceChanges] [decimal](18,4) NULL,
    [TotalSalesTax] [decimal](18,4) NULL,
    [TotalCharges] [decimal](18,4) NULL,
    [TotalRebates] [decimal](18,4) NULL,
    [TotalOrder] [decimal](18,4) NULL,
    [TenderType] [int] NULL,
    [ManualInvoiceNumber] [varchar](20) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[SalesOrderLine] (
    [ObjID] [int] IDENTITY(1,1) NOT NULL,
    [SalesOrderOID] [int] NOT NULL,
    [LineNum] [int] NOT NULL,
    [Status] [int] NOT NULL,
    [Type] [int] NOT NULL,
    [ItemOID] [int] NULL,
    [OrderedQty] [int] NULL,
    [Unit] [int] NULL,
    [NoSellingAllowance] [int] NULL,
    [NoSellingContract] [int] NULL,
    [NoStampTax] [int] NULL,
    [NoSalesTax] [int] NULL,
    [PickedQty] [int] NULL,
    [TaxStampOID] [int] NULL,
    [UnitPrice] [decimal](18,4) NULL,
    [UnitNetCost] [decimal](18,4) NULL,
    [ExtendedPrice] [decimal](18,4) NULL,
    [LineTotal] [decimal](18,4) NULL,
    [ExtendedNetCost] [decimal](18,4) NULL,
    [ExtendedActualCost] [decimal](18,4) NULL,
    [ExtendedStampTax] [decimal](18,4) NULL,
    [ExtendedSalesTax] [decimal](18,4) NULL,
    [UnitDiscount] [decimal](18,4) NULL,
    [ExtendedDiscount] [decimal](18,4) NULL,
    [ExtendedPriceDiscount] [decimal](18,4) NULL,
    [PriceChange] [decimal](18,4) NULL,
    [Discount] [decimal](18,4) NULL,
    [FreeItem] [int] NULL,
    [SubstituteItem] [int] NULL,
    [SellingAllowanceOID] [int] NULL,
    [SellingContractOID] [int] NULL,
    [FreeItemOID] [int] NULL,
    [FreeQty] [int] NULL,
    [FreeUnit] [int] NULL,
    [CategoryOID] [int] NULL,
    [ClassOID] [int] NULL,
    [TaxTypeOID] [int] NULL,
    [StateAuthOID] [int] NULL,
    [StateAuthTax] [decimal](18,4) NULL,
    [CountyAuthOID] [int] NULL,
    [CountyAuthTax] [decimal](18,4) NULL,
    [CityAuthOID] [int] NULL,
    [CityAuthTax] [decimal](18,4) NULL,
    [OtherAuthOID] [int] NULL,
    [OtherAuthTax] [decimal](18,4) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[InvBatch] (
    [ObjID] [int] IDENTITY(1,1) NOT NULL,
    [BatchID] [int] NOT NULL,
    [BatchStatus] [int] NULL,
    [VendorOID] [int] NULL,
    [BatchType] [int] NULL,
    [BatchDate] [datetime] NULL,
    [BatchDesc] [varchar](50) NULL,
    [DefaultInvTranReasonOID] [int] NULL,
    [SystemUserOID] [int] NULL,
    [SystemLineTotal] [int] NULL,
    [SystemItemTotal] [int] NULL,
    [CountingBy] [int] NULL,
    [CountingThe] [int] NULL,
    [SortBy] [int] NULL,
    [AuditDetailsCreated] [int] NULL,
    [DefaultTaxStampOID] [int] NULL,
    [NegInvOnly] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[InvBatchDetail] (
    [ObjID] [int] IDENTITY(1,1) NOT NULL,
    [BatchOID] [int] NOT NULL,
    [LineNum] [int] NOT NULL,
    [SubLineNum] [int] NULL,
    [Status] [int] NULL,
    [ItemOID] [int] NULL,
    [Unit1Qty] [int] NULL,
    [Unit2Qty] [int] NULL,
    [Unit3Qty] [int] NULL,
    [Unit4Qty] [int] NULL,
    [InvTranReasonOID] [int] NULL,
    [TaxStampOID] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[ItemInventoryOnHand] (
    [ObjID] [int] NOT NULL,
    [ItemOID] [int] NOT NULL,
    [TaxStampOID] [int] NULL,
    [QuantityRemaining] [int] NOT NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[ItemInventoryLocation] (
    [ObjID] [int] NOT NULL,
    [ItemOID] [int] NOT NULL,
    [TaxStampOID] [int] NULL,
    [SlotLocation] [varchar](20) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[SellingContract] (
    [ObjID] [int] NOT NULL,
    [PricingGroupOID] [int] NOT NULL,
    [WhatCID] [int] NOT NULL,
    [WhatOID] [int] NOT NULL,
    [RestrictToUnit] [int] NULL,
    [ContractType] [int] NOT NULL,
    [Amount] [decimal](18,4) NOT NULL,
    [AmountType] [int] NULL,
    [RoundMethod] [int] NULL,
    [RoundDigit1] [int] NULL,
    [RoundDigit2] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[SystemOption] (
    [OptionID] [int] NOT NULL,
    [Value] [varchar](255) NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[TaxJurisdiction] (
    [ObjID] [int] NOT NULL,
    [Description] [varchar](35) NULL,
    [StateTaxAuthOID] [int] NULL,
    [CountyTaxAuthOID] [int] NULL,
    [CityTaxAuthOID] [int] NULL,
    [OtherTaxAuthOID] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[TaxJurisdictionType] (
    [ObjID] [int] NOT NULL,
    [TaxJurisdictionOID] [int] NOT NULL,
    [TaxTypeOID] [int] NOT NULL,
    [StateApplies] [int] NULL,
    [CountyApplies] [int] NULL,
    [CityApplies] [int] NULL,
    [OtherApplies] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[TaxRate] (
    [ObjID] [int] NOT NULL,
    [TaxTypeOID] [int] NOT NULL,
    [TaxAuthorityOID] [int] NOT NULL,
    [Priority] [int] NULL,
    [GroupingCID] [int] NULL,
    [GroupingOID] [int] NULL,
    [Rate] [decimal](18,4) NULL,
    [RateType] [int] NULL,
    [RateUnit] [int] NULL,
    [PercentageOf] [int] NULL,
    [TaxStampOID] [int] NULL
) ON [PRIMARY]
GO
CREATE TABLE [seltavo].[Company] (
    [ObjID] [int] NOT NULL,
    [Name] [varchar](50) NULL
) ON [PRIMARY]
GO
-- The company the program is built for (enumSELTAVOCompany.WelvaZo).
INSERT INTO [seltavo].[Company] ([ObjID], [Name]) VALUES (1, 'WelvaZo')
GO
