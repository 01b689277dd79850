''' <summary>
''' Holds one item record (identity, number and name, cost and list price, buying and selling
''' status, four unit-of-measure slots, links to category, class, manufacturer, brand and tax stamp,
''' combo settings and audit fields) behind plain get/set properties. Four loaders fill it: a
''' positional DataRow Fill for search results, a SqlDataReader Fill that tolerates NULL in many
''' columns, FillFromSLDB which reads every field by column name, and FillNew which writes a
''' placeholder for an item that was not found. LoadItemByNumber opens a connection from
''' gstrAdminCnn, queries seltavo.item by number and passes each row it reads to the reader Fill.
''' Each loader reports failure by returning False and leaving the exception text in strError.
''' blnNewItem tells a placeholder apart from a loaded record. The default indexer maps a unit slot
''' number to that slot's unit of measure.
''' </summary>
Public Class clsSLItem
    Const strcClass As String = "clsSLItem"

    ''' <summary>
    ''' Holds the message of the last failure. Each loader writes ex.Message here when it returns
    ''' False. The Fill methods never clear it on success, and only LoadItemByNumber resets it.
    ''' After calling a Fill method directly, test its Boolean result rather than an empty strError,
    ''' because an older message can still be here.
    ''' </summary>
    Dim mstrError As String = ""

    ''' <summary>
    ''' Record key. The reader and full-row loaders read it from the ObjID column. FillNew sets it
    ''' to -1, and the positional DataRow Fill leaves it unchanged.
    ''' </summary>
    Dim mintObjID As Integer = 0
    ''' <summary>
    ''' The item number that LoadItemByNumber matches against the num column. FillNew sets it to
    ''' 999999, alongside the "New Item Not Found" name.
    ''' </summary>
    Dim mintNum As Integer = 0
    Dim mstrName As String = ""
    Dim mstrDescription As String = ""
    Dim mintStdBuyUnit As Integer = 0
    Dim mintStdSellUnit As Integer = 0
    ''' <summary>
    ''' Money, dimension and ounce values are stored as Decimal. Arithmetic on them is exact in base
    ''' ten, and assigning a database decimal to them keeps its digits.
    ''' </summary>
    Dim msngNetCost As Decimal = 0
    Dim msngListPrice As Decimal = 0
    Dim mintSellingStatus As Integer = 0
    Dim mintBuyingStatus As Integer = 0
    ''' <summary>
    ''' Four unit slots follow, each with the same nine fields: Valid, UM, Multiplier, Height,
    ''' Width, Depth, SoldByWeight, MSRP and Sellable. Slot 1 also has Ounces. The reader Fill loads
    ''' only Valid, UM and Multiplier for slot 1 and only UM and Multiplier for slots 2 to 4. The
    ''' rest of each slot is loaded only by FillFromSLDB.
    ''' </summary>
    Dim mintUnit1Valid As Integer = 0
    Dim mstrUnit1UM As String = ""
    Dim mintUnit1Multiplier As Integer = 0
    Dim msngUnit1Height As Decimal = 0
    Dim msngUnit1Width As Decimal = 0
    Dim msngUnit1Depth As Decimal = 0
    Dim mintUnit1SoldByWeight As Integer = 0
    Dim msngUnit1MSRP As Decimal = 0
    Dim mintUnit1Sellable As Integer = 0
    Dim mintUnit2Valid As Integer = 0
    Dim mstrUnit2UM As String = ""
    Dim mintUnit2Multiplier As Integer = 0
    Dim msngUnit2Height As Decimal = 0
    Dim msngUnit2Width As Decimal = 0
    Dim msngUnit2Depth As Decimal = 0
    Dim mintUnit2SoldByWeight As Integer = 0
    Dim msngUnit2MSRP As Decimal = 0
    Dim mintUnit2Sellable As Integer = 0
    Dim mintUnit3Valid As Integer = 0
    Dim mstrUnit3UM As String = ""
    Dim mintUnit3Multiplier As Integer = 0
    Dim msngUnit3Height As Decimal = 0
    Dim msngUnit3Width As Decimal = 0
    Dim msngUnit3Depth As Decimal = 0
    Dim mintUnit3SoldByWeight As Integer = 0
    Dim msngUnit3MSRP As Decimal = 0
    Dim mintUnit3Sellable As Integer = 0
    Dim mintUnit4Valid As Integer = 0
    Dim mstrUnit4UM As String = ""
    Dim mintUnit4Multiplier As Integer = 0
    Dim msngUnit4Height As Decimal = 0
    Dim msngUnit4Width As Decimal = 0
    Dim msngUnit4Depth As Decimal = 0
    Dim mintUnit4SoldByWeight As Integer = 0
    Dim msngUnit4MSRP As Decimal = 0
    Dim mintUnit4Sellable As Integer = 0
    ''' <summary>
    ''' Integer keys of related records. When the column is NULL, the reader Fill uses 1 for MnfrOID
    ''' and BrandOID and 0 for TaxStampDenomOID. CategoryOID and ClassOID go through Val with no
    ''' NULL check.
    ''' </summary>
    Dim mintCategoryOID As Integer = 0
    Dim mintClassOID As Integer = 0
    Dim mintMnfrOID As Integer = 0
    Dim mintBrandOID As Integer = 0
    Dim mintTaxStampDenomOID As Integer = 0
    Dim mintCigReport As Integer = 0
    ''' <summary>
    ''' Combo flags. The reader Fill reads them through Val, and FillFromSLDB converts them
    ''' directly, so a NULL in one of these columns makes FillFromSLDB fail.
    ''' </summary>
    Dim mintComboItem As Integer = 0
    Dim mintComboReceivedAs As Integer = 0
    Dim mintComboPickedAs As Integer = 0
    Dim mintComboPricedAs As Integer = 0
    Dim mintComboReportedAs As Integer = 0
    Dim mstrMnfrPartNum As String = ""
    Dim mstrSlotLocation As String = ""
    Dim mstrPictureFileName As String = ""
    Dim mintSubstituteItemOID As Integer = 0
    Dim msngLastReceivedCost As Decimal = 0
    Dim msngLastReceivedUnit As Decimal = 0
    Dim mintStdSellUnitFactor As Integer = 0
    Dim mintStampable As Integer = 0
    Dim mintPrintComboComponents As Integer = 0
    Dim mintDisableMultiplier As Integer = 0
    Dim msngUnit1Ounces As Decimal = 0

    ''' <summary>
    ''' True only after FillNew. The other three loaders set it False. The positional Fill does so
    ''' before reading the row, while the reader Fill and FillFromSLDB do so only after every column
    ''' has converted, so a failed load of either keeps the earlier value.
    ''' </summary>
    Dim mblnNewItem As Boolean = False
    Dim mintClsID As Integer = 0
    Dim mintObjInstance As Integer = 0
    ''' <summary>
    ''' The audit dates start at the shared gdateNull value and keep it until the reader Fill or
    ''' FillFromSLDB replaces them.
    ''' </summary>
    Dim mdteObjCreated As DateTime = gdateNull
    Dim mintObjCreatedByOID As Integer = 0
    Dim mdteObjModified As DateTime = gdateNull
    Dim mintObjModifiedByOID As Integer = 0
    Dim mintObjDeleted As Integer = 0
    Dim mintObjReadOnly As Integer = 0
    ''' <summary>
    ''' The reader Fill loads ObjValid but leaves InvalidMsg as it was. Only FillFromSLDB reads
    ''' InvalidMsg.
    ''' </summary>
    Dim mintObjValid As Integer = 0
    Dim mstrInvalidMsg As String = ""

    ''' <summary>
    ''' Callers can write this to clear or set the message. Every loader overwrites it when it
    ''' fails.
    ''' </summary>
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public Property intObjID() As Integer
        Get
            Return mintObjID
        End Get
        Set(ByVal Value As Integer)
            mintObjID = Value
        End Set
    End Property

    Public Property intNum() As Integer
        Get
            Return mintNum
        End Get
        Set(ByVal Value As Integer)
            mintNum = Value
        End Set
    End Property

    Public Property strName() As String
        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    ''' <summary>
    ''' The reader Fill turns a NULL Description into "". FillFromSLDB assigns the column directly,
    ''' so a DBNull there raises a cast error and that loader returns False.
    ''' </summary>
    Public Property strDescription() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Public Property intStdBuyUnit() As Integer
        Get
            Return mintStdBuyUnit
        End Get
        Set(ByVal Value As Integer)
            mintStdBuyUnit = Value
        End Set
    End Property

    Public Property intStdSellUnit() As Integer
        Get
            Return mintStdSellUnit
        End Get
        Set(ByVal Value As Integer)
            mintStdSellUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded by the reader Fill with CType and no NULL check, so a NULL NetCost or ListPrice fails
    ''' the load with the conversion message in strError.
    ''' </summary>
    Public Property sngNetCost() As Decimal
        Get
            Return msngNetCost
        End Get
        Set(ByVal Value As Decimal)
            msngNetCost = Value
        End Set
    End Property

    Public Property sngListPrice() As Decimal
        Get
            Return msngListPrice
        End Get
        Set(ByVal Value As Decimal)
            msngListPrice = Value
        End Set
    End Property

    Public Property intSellingStatus() As Integer
        Get
            Return mintSellingStatus
        End Get
        Set(ByVal Value As Integer)
            mintSellingStatus = Value
        End Set
    End Property

    Public Property intBuyingStatus() As Integer
        Get
            Return mintBuyingStatus
        End Get
        Set(ByVal Value As Integer)
            mintBuyingStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Default indexer: item(n) returns the UM property of slot n. For example, item(2) returns
    ''' strUnit2UM, while item(0) or item(5) falls to Case Else and returns "XXX". The parameter is
    ''' an Object, so it is compared with the Case values 1 to 4 at run time. The indexer reads the
    ''' strUnitnUM properties, not the fields, so it returns whatever the last fill or setter
    ''' stored.
    ''' </summary>
    Default Public ReadOnly Property strCalcUM(ByVal pintUnit As Object) As String
        Get
            Select Case pintUnit
                Case 1
                    Return strUnit1UM
                Case 2
                    Return strUnit2UM
                Case 3
                    Return strUnit3UM
                Case 4
                    Return strUnit4UM
                Case Else
                    Return "XXX"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The reader Fill reads Unit1Valid, Unit1UM and Unit1Multiplier with CType and no NULL check.
    ''' A NULL in any of them fails the load, whereas the UM and Multiplier of slots 2 to 4 fall
    ''' back to "" and 0.
    ''' </summary>
    Public Property intUnit1Valid() As Integer
        Get
            Return mintUnit1Valid
        End Get
        Set(ByVal Value As Integer)
            mintUnit1Valid = Value
        End Set
    End Property

    Public Property strUnit1UM() As String
        Get
            Return mstrUnit1UM
        End Get
        Set(ByVal Value As String)
            mstrUnit1UM = Value
        End Set
    End Property

    Public Property intUnit1Multiplier() As Integer
        Get
            Return mintUnit1Multiplier
        End Get
        Set(ByVal Value As Integer)
            mintUnit1Multiplier = Value
        End Set
    End Property

    ''' <summary>
    ''' Height, Width and Depth of every slot are set only by FillFromSLDB or by a caller. After a
    ''' reader Fill they keep 0 from the initializers, or the values of an earlier fill on the same
    ''' instance.
    ''' </summary>
    Public Property sngUnit1Height() As Decimal
        Get
            Return msngUnit1Height
        End Get
        Set(ByVal Value As Decimal)
            msngUnit1Height = Value
        End Set
    End Property

    Public Property sngUnit1Width() As Decimal
        Get
            Return msngUnit1Width
        End Get
        Set(ByVal Value As Decimal)
            msngUnit1Width = Value
        End Set
    End Property

    Public Property sngUnit1Depth() As Decimal
        Get
            Return msngUnit1Depth
        End Get
        Set(ByVal Value As Decimal)
            msngUnit1Depth = Value
        End Set
    End Property

    ''' <summary>
    ''' SoldByWeight, MSRP and Sellable of each slot are loaded the same way as the dimensions: only
    ''' FillFromSLDB reads them.
    ''' </summary>
    Public Property intUnit1SoldByWeight() As Integer
        Get
            Return mintUnit1SoldByWeight
        End Get
        Set(ByVal Value As Integer)
            mintUnit1SoldByWeight = Value
        End Set
    End Property

    Public Property sngUnit1MSRP() As Decimal
        Get
            Return msngUnit1MSRP
        End Get
        Set(ByVal Value As Decimal)
            msngUnit1MSRP = Value
        End Set
    End Property

    Public Property intUnit1Sellable() As Integer
        Get
            Return mintUnit1Sellable
        End Get
        Set(ByVal Value As Integer)
            mintUnit1Sellable = Value
        End Set
    End Property

    ''' <summary>
    ''' The Valid flags of slots 2 to 4 are not read by the reader Fill. Only FillFromSLDB or a
    ''' caller sets them, so after a reader load they may not agree with the UM and Multiplier of
    ''' the same slot.
    ''' </summary>
    Public Property intUnit2Valid() As Integer
        Get
            Return mintUnit2Valid
        End Get
        Set(ByVal Value As Integer)
            mintUnit2Valid = Value
        End Set
    End Property

    Public Property strUnit2UM() As String
        Get
            Return mstrUnit2UM
        End Get
        Set(ByVal Value As String)
            mstrUnit2UM = Value
        End Set
    End Property

    ''' <summary>
    ''' The reader Fill stores 0 here when Unit2Multiplier is NULL and otherwise passes the column
    ''' through Val. A stored 12 gives 12, and NULL gives 0. Slots 3 and 4 follow the same rule.
    ''' </summary>
    Public Property intUnit2Multiplier() As Integer
        Get
            Return mintUnit2Multiplier
        End Get
        Set(ByVal Value As Integer)
            mintUnit2Multiplier = Value
        End Set
    End Property

    Public Property sngUnit2Height() As Decimal
        Get
            Return msngUnit2Height
        End Get
        Set(ByVal Value As Decimal)
            msngUnit2Height = Value
        End Set
    End Property

    Public Property sngUnit2Width() As Decimal
        Get
            Return msngUnit2Width
        End Get
        Set(ByVal Value As Decimal)
            msngUnit2Width = Value
        End Set
    End Property

    Public Property sngUnit2Depth() As Decimal
        Get
            Return msngUnit2Depth
        End Get
        Set(ByVal Value As Decimal)
            msngUnit2Depth = Value
        End Set
    End Property

    Public Property intUnit2SoldByWeight() As Integer
        Get
            Return mintUnit2SoldByWeight
        End Get
        Set(ByVal Value As Integer)
            mintUnit2SoldByWeight = Value
        End Set
    End Property

    Public Property sngUnit2MSRP() As Decimal
        Get
            Return msngUnit2MSRP
        End Get
        Set(ByVal Value As Decimal)
            msngUnit2MSRP = Value
        End Set
    End Property

    Public Property intUnit2Sellable() As Integer
        Get
            Return mintUnit2Sellable
        End Get
        Set(ByVal Value As Integer)
            mintUnit2Sellable = Value
        End Set
    End Property

    Public Property intUnit3Valid() As Integer
        Get
            Return mintUnit3Valid
        End Get
        Set(ByVal Value As Integer)
            mintUnit3Valid = Value
        End Set
    End Property

    Public Property strUnit3UM() As String
        Get
            Return mstrUnit3UM
        End Get
        Set(ByVal Value As String)
            mstrUnit3UM = Value
        End Set
    End Property

    Public Property intUnit3Multiplier() As Integer
        Get
            Return mintUnit3Multiplier
        End Get
        Set(ByVal Value As Integer)
            mintUnit3Multiplier = Value
        End Set
    End Property

    Public Property sngUnit3Height() As Decimal
        Get
            Return msngUnit3Height
        End Get
        Set(ByVal Value As Decimal)
            msngUnit3Height = Value
        End Set
    End Property

    Public Property sngUnit3Width() As Decimal
        Get
            Return msngUnit3Width
        End Get
        Set(ByVal Value As Decimal)
            msngUnit3Width = Value
        End Set
    End Property

    Public Property sngUnit3Depth() As Decimal
        Get
            Return msngUnit3Depth
        End Get
        Set(ByVal Value As Decimal)
            msngUnit3Depth = Value
        End Set
    End Property

    Public Property intUnit3SoldByWeight() As Integer
        Get
            Return mintUnit3SoldByWeight
        End Get
        Set(ByVal Value As Integer)
            mintUnit3SoldByWeight = Value
        End Set
    End Property

    Public Property sngUnit3MSRP() As Decimal
        Get
            Return msngUnit3MSRP
        End Get
        Set(ByVal Value As Decimal)
            msngUnit3MSRP = Value
        End Set
    End Property

    Public Property intUnit3Sellable() As Integer
        Get
            Return mintUnit3Sellable
        End Get
        Set(ByVal Value As Integer)
            mintUnit3Sellable = Value
        End Set
    End Property

    Public Property intUnit4Valid() As Integer
        Get
            Return mintUnit4Valid
        End Get
        Set(ByVal Value As Integer)
            mintUnit4Valid = Value
        End Set
    End Property

    Public Property strUnit4UM() As String
        Get
            Return mstrUnit4UM
        End Get
        Set(ByVal Value As String)
            mstrUnit4UM = Value
        End Set
    End Property

    Public Property intUnit4Multiplier() As Integer
        Get
            Return mintUnit4Multiplier
        End Get
        Set(ByVal Value As Integer)
            mintUnit4Multiplier = Value
        End Set
    End Property

    Public Property sngUnit4Height() As Decimal
        Get
            Return msngUnit4Height
        End Get
        Set(ByVal Value As Decimal)
            msngUnit4Height = Value
        End Set
    End Property

    Public Property sngUnit4Width() As Decimal
        Get
            Return msngUnit4Width
        End Get
        Set(ByVal Value As Decimal)
            msngUnit4Width = Value
        End Set
    End Property

    Public Property sngUnit4Depth() As Decimal
        Get
            Return msngUnit4Depth
        End Get
        Set(ByVal Value As Decimal)
            msngUnit4Depth = Value
        End Set
    End Property

    Public Property intUnit4SoldByWeight() As Integer
        Get
            Return mintUnit4SoldByWeight
        End Get
        Set(ByVal Value As Integer)
            mintUnit4SoldByWeight = Value
        End Set
    End Property

    Public Property sngUnit4MSRP() As Decimal
        Get
            Return msngUnit4MSRP
        End Get
        Set(ByVal Value As Decimal)
            msngUnit4MSRP = Value
        End Set
    End Property

    Public Property intUnit4Sellable() As Integer
        Get
            Return mintUnit4Sellable
        End Get
        Set(ByVal Value As Integer)
            mintUnit4Sellable = Value
        End Set
    End Property

    ''' <summary>
    ''' Read through Val by the reader Fill with no NULL test. FillFromSLDB converts it directly.
    ''' </summary>
    Public Property intCategoryOID() As Integer
        Get
            Return mintCategoryOID
        End Get
        Set(ByVal Value As Integer)
            mintCategoryOID = Value
        End Set
    End Property

    Public Property intClassOID() As Integer
        Get
            Return mintClassOID
        End Get
        Set(ByVal Value As Integer)
            mintClassOID = Value
        End Set
    End Property

    ''' <summary>
    ''' A NULL MnfrOID read by the reader Fill becomes 1, not 0. Code that checks for a missing
    ''' manufacturer should expect 1 after a reader load. BrandOID follows the same rule.
    ''' </summary>
    Public Property intMnfrOID() As Integer
        Get
            Return mintMnfrOID
        End Get
        Set(ByVal Value As Integer)
            mintMnfrOID = Value
        End Set
    End Property

    Public Property intBrandOID() As Integer
        Get
            Return mintBrandOID
        End Get
        Set(ByVal Value As Integer)
            mintBrandOID = Value
        End Set
    End Property

    ''' <summary>
    ''' A NULL TaxStampDenomOID read by the reader Fill becomes 0, unlike the manufacturer and brand
    ''' keys.
    ''' </summary>
    Public Property intTaxStampDenomOID() As Integer
        Get
            Return mintTaxStampDenomOID
        End Get
        Set(ByVal Value As Integer)
            mintTaxStampDenomOID = Value
        End Set
    End Property

    Public Property intCigReport() As Integer
        Get
            Return mintCigReport
        End Get
        Set(ByVal Value As Integer)
            mintCigReport = Value
        End Set
    End Property

    Public Property intComboItem() As Integer
        Get
            Return mintComboItem
        End Get
        Set(ByVal Value As Integer)
            mintComboItem = Value
        End Set
    End Property

    Public Property intComboReceivedAs() As Integer
        Get
            Return mintComboReceivedAs
        End Get
        Set(ByVal Value As Integer)
            mintComboReceivedAs = Value
        End Set
    End Property

    Public Property intComboPickedAs() As Integer
        Get
            Return mintComboPickedAs
        End Get
        Set(ByVal Value As Integer)
            mintComboPickedAs = Value
        End Set
    End Property

    Public Property intComboPricedAs() As Integer
        Get
            Return mintComboPricedAs
        End Get
        Set(ByVal Value As Integer)
            mintComboPricedAs = Value
        End Set
    End Property

    Public Property intComboReportedAs() As Integer
        Get
            Return mintComboReportedAs
        End Get
        Set(ByVal Value As Integer)
            mintComboReportedAs = Value
        End Set
    End Property

    Public Property strMnfrPartNum() As String
        Get
            Return mstrMnfrPartNum
        End Get
        Set(ByVal Value As String)
            mstrMnfrPartNum = Value
        End Set
    End Property

    ''' <summary>
    ''' The reader Fill maps a NULL MnfrPartNum or SlotLocation to "". FillFromSLDB fails on either.
    ''' </summary>
    Public Property strSlotLocation() As String
        Get
            Return mstrSlotLocation
        End Get
        Set(ByVal Value As String)
            mstrSlotLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' PictureFileName, SubstituteItemOID, LastReceivedCost and LastReceivedUnit are read only by
    ''' FillFromSLDB. After a reader load they keep their earlier values.
    ''' </summary>
    Public Property strPictureFileName() As String
        Get
            Return mstrPictureFileName
        End Get
        Set(ByVal Value As String)
            mstrPictureFileName = Value
        End Set
    End Property

    Public Property intSubstituteItemOID() As Integer
        Get
            Return mintSubstituteItemOID
        End Get
        Set(ByVal Value As Integer)
            mintSubstituteItemOID = Value
        End Set
    End Property

    Public Property sngLastReceivedCost() As Decimal
        Get
            Return msngLastReceivedCost
        End Get
        Set(ByVal Value As Decimal)
            msngLastReceivedCost = Value
        End Set
    End Property

    Public Property sngLastReceivedUnit() As Decimal
        Get
            Return msngLastReceivedUnit
        End Get
        Set(ByVal Value As Decimal)
            msngLastReceivedUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Read through Val by the reader Fill with no NULL test, as are Stampable and
    ''' PrintComboComponents. DisableMultiplier, further down, is the one setting in this group that
    ''' falls back to 0 on NULL.
    ''' </summary>
    Public Property intStdSellUnitFactor() As Integer
        Get
            Return mintStdSellUnitFactor
        End Get
        Set(ByVal Value As Integer)
            mintStdSellUnitFactor = Value
        End Set
    End Property

    Public Property intStampable() As Integer
        Get
            Return mintStampable
        End Get
        Set(ByVal Value As Integer)
            mintStampable = Value
        End Set
    End Property

    Public Property intPrintComboComponents() As Integer
        Get
            Return mintPrintComboComponents
        End Get
        Set(ByVal Value As Integer)
            mintPrintComboComponents = Value
        End Set
    End Property

    Public Property intDisableMultiplier() As Integer
        Get
            Return mintDisableMultiplier
        End Get
        Set(ByVal Value As Integer)
            mintDisableMultiplier = Value
        End Set
    End Property

    ''' <summary>
    ''' Loaded only by FillFromSLDB, and belongs to unit slot 1 alone.
    ''' </summary>
    Public Property sngUnit1Ounces() As Decimal
        Get
            Return msngUnit1Ounces
        End Get
        Set(ByVal Value As Decimal)
            msngUnit1Ounces = Value
        End Set
    End Property

    Public Property intClsID() As Integer
        Get
            Return mintClsID
        End Get
        Set(ByVal Value As Integer)
            mintClsID = Value
        End Set
    End Property

    Public Property intObjInstance() As Integer
        Get
            Return mintObjInstance
        End Get
        Set(ByVal Value As Integer)
            mintObjInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' The reader Fill converts ObjCreated and ObjModified with CType, so a NULL in either fails
    ''' the load. The previous dates then remain.
    ''' </summary>
    Public Property dteObjCreated() As DateTime
        Get
            Return mdteObjCreated
        End Get
        Set(ByVal Value As DateTime)
            mdteObjCreated = Value
        End Set
    End Property

    Public Property intObjCreatedByOID() As Integer
        Get
            Return mintObjCreatedByOID
        End Get
        Set(ByVal Value As Integer)
            mintObjCreatedByOID = Value
        End Set
    End Property

    Public Property dteObjModified() As DateTime
        Get
            Return mdteObjModified
        End Get
        Set(ByVal Value As DateTime)
            mdteObjModified = Value
        End Set
    End Property

    Public Property intObjModifiedByOID() As Integer
        Get
            Return mintObjModifiedByOID
        End Get
        Set(ByVal Value As Integer)
            mintObjModifiedByOID = Value
        End Set
    End Property

    Public Property intObjDeleted() As Integer
        Get
            Return mintObjDeleted
        End Get
        Set(ByVal Value As Integer)
            mintObjDeleted = Value
        End Set
    End Property

    Public Property intObjReadOnly() As Integer
        Get
            Return mintObjReadOnly
        End Get
        Set(ByVal Value As Integer)
            mintObjReadOnly = Value
        End Set
    End Property

    Public Property intObjValid() As Integer
        Get
            Return mintObjValid
        End Get
        Set(ByVal Value As Integer)
            mintObjValid = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only by FillFromSLDB, from the InvalidMsg column.
    ''' </summary>
    Public Property strInvalidMsg() As String
        Get
            Return mstrInvalidMsg
        End Get
        Set(ByVal Value As String)
            mstrInvalidMsg = Value
        End Set
    End Property

    ''' <summary>
    ''' A caller can also set this. The loaders set it as described at the field.
    ''' </summary>
    Public Property blnNewItem() As Boolean
        Get
            Return mblnNewItem
        End Get
        Set(ByVal Value As Boolean)
            mblnNewItem = Value
        End Set
    End Property

    'Populate this instance with search data
    Public Function Fill(ByVal pdr As DataRow) As Boolean
        ' Fills the instance from a search-result row by column position. It takes zero-based
        ' columns 2 and 3 as Num and Name, so those positions must hold the number and the name.
        ' Every other field keeps its value. For example, a row whose third column holds 1234 and
        ' whose fourth holds a name gives intNum 1234 and that name. A value that cannot convert
        ' implicitly to Integer throws, and the method returns False with the message in strError,
        ' with blnNewItem already False.
        Try
            'Fill this object with data.
            mblnNewItem = False
            mintNum = pdr.Item(2)
            mstrName = pdr.Item(3)

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    'Populate this instance with data from database
    Public Function Fill(ByVal pdr As SqlClient.SqlDataReader) As Boolean
        ' Fills the instance from the current row of a reader that the caller has already advanced
        ' with Read. Columns are found by name, so their order in the result set does not matter,
        ' but each named column must be present. The steps run in order with no rollback, so a
        ' failure leaves the fields assigned before the failing column holding new values and the
        ' later fields holding old ones.
        Try
            With pdr
                'Fill this object with data.
                mintObjID = CType(.Item("ObjID"), Integer)
                mintNum = CType(.Item("Num"), Integer)
                mstrName = CType(.Item("Name"), String)
                ' Columns tested against DBNull get a fallback value. Columns read straight
                ' through CType or Val, such as Num, Name and the status fields, make the whole
                ' load fail if they are NULL.
                If pdr.Item("Description") IsNot DBNull.Value Then
                    mstrDescription = CType(.Item("Description"), String)
                Else
                    mstrDescription = ""
                End If
                mintStdBuyUnit = CType(.Item("StdBuyUnit"), Integer)
                mintStdSellUnit = CType(.Item("StdSellUnit"), Integer)
                msngNetCost = CType(.Item("NetCost"), Decimal)
                msngListPrice = CType(.Item("ListPrice"), Decimal)
                mintSellingStatus = CType(.Item("SellingStatus"), Integer)
                mintBuyingStatus = CType(.Item("BuyingStatus"), Integer)
                mintUnit1Valid = CType(.Item("Unit1Valid"), Integer)
                mstrUnit1UM = CType(.Item("Unit1UM"), String)
                mintUnit1Multiplier = CType(.Item("Unit1Multiplier"), Integer)
                'Handle imported items whose units of measure and multipliers are blank
                If pdr.Item("Unit2UM") IsNot DBNull.Value Then
                    mstrUnit2UM = CType(.Item("Unit2UM"), String)
                Else
                    mstrUnit2UM = ""
                End If
                If pdr.Item("Unit2Multiplier") IsNot DBNull.Value Then
                    ' Val returns a Double, which the implicit conversion to Integer rounds to the
                    ' nearest value, halves going to even. A stored 12 gives 12. For a text value,
                    ' Val reads only the leading number.
                    mintUnit2Multiplier = Val(pdr.Item("Unit2Multiplier"))
                Else
                    mintUnit2Multiplier = 0
                End If
                If pdr.Item("Unit3UM") IsNot DBNull.Value Then
                    mstrUnit3UM = CType(.Item("Unit3UM"), String)
                Else
                    mstrUnit3UM = ""
                End If
                If pdr.Item("Unit3Multiplier") IsNot DBNull.Value Then
                    mintUnit3Multiplier = Val(pdr.Item("Unit3Multiplier"))
                Else
                    mintUnit3Multiplier = 0
                End If
                If pdr.Item("Unit4UM") IsNot DBNull.Value Then
                    mstrUnit4UM = CType(.Item("Unit4UM"), String)
                Else
                    mstrUnit4UM = ""
                End If
                If pdr.Item("Unit4Multiplier") IsNot DBNull.Value Then
                    mintUnit4Multiplier = Val(pdr.Item("Unit4Multiplier"))
                Else
                    mintUnit4Multiplier = 0
                End If
                ' No NULL check on these two keys, unlike the manufacturer and brand keys just
                ' below.
                mintCategoryOID = Val(pdr.Item("CategoryOID"))
                mintClassOID = Val(pdr.Item("ClassOID"))

                If pdr.Item("MnfrOID") IsNot DBNull.Value Then
                    mintMnfrOID = Val(pdr.Item("MnfrOID"))
                Else
                    ' Fallback of 1 when the column is NULL.
                    mintMnfrOID = 1
                End If
                If pdr.Item("BrandOID") IsNot DBNull.Value Then
                    mintBrandOID = Val(pdr.Item("BrandOID"))
                Else
                    mintBrandOID = 1
                End If
                If pdr.Item("TaxStampDenomOID") IsNot DBNull.Value Then
                    mintTaxStampDenomOID = Val(pdr.Item("TaxStampDenomOID"))
                Else
                    mintTaxStampDenomOID = 0
                End If
                ' The report and combo flags go through Val with no NULL handling.
                mintCigReport = Val(pdr.Item("CigReport"))
                mintComboItem = Val(pdr.Item("ComboItem"))
                mintComboReceivedAs = Val(pdr.Item("ComboReceivedAs"))
                mintComboPickedAs = Val(pdr.Item("ComboPickedAs"))
                mintComboPricedAs = Val(pdr.Item("ComboPricedAs"))
                mintComboReportedAs = Val(pdr.Item("ComboReportedAs"))
                If pdr.Item("MnfrPartNum") IsNot DBNull.Value Then
                    mstrMnfrPartNum = CType(.Item("MnfrPartNum"), String)
                Else
                    mstrMnfrPartNum = ""
                End If
                If pdr.Item("SlotLocation") IsNot DBNull.Value Then
                    mstrSlotLocation = CType(.Item("SlotLocation"), String)
                Else
                    mstrSlotLocation = ""
                End If
                mintStdSellUnitFactor = Val(pdr.Item("StdSellUnitFactor"))
                mintStampable = Val(pdr.Item("Stampable"))
                mintPrintComboComponents = Val(pdr.Item("PrintComboComponents"))
                If pdr.Item("DisableMultiplier") IsNot DBNull.Value Then
                    mintDisableMultiplier = Val(pdr.Item("DisableMultiplier"))
                Else
                    mintDisableMultiplier = 0
                End If
                mintClsID = Val(pdr.Item("ClsID"))
                mintObjInstance = Val(pdr.Item("ObjInstance"))
                ' The audit dates need real DateTime values. CType throws on NULL, and the Catch
                ' then records the message.
                mdteObjCreated = CType(.Item("ObjCreated"), DateTime)
                mintObjCreatedByOID = Val(pdr.Item("ObjCreatedByOID"))
                mdteObjModified = CType(.Item("ObjModified"), DateTime)
                mintObjModifiedByOID = Val(pdr.Item("ObjModifiedByOID"))
                mintObjDeleted = Val(pdr.Item("ObjDeleted"))
                mintObjReadOnly = Val(pdr.Item("ObjReadOnly"))
                mintObjValid = Val(pdr.Item("ObjValid"))
                'Fill this object with data.
                mblnNewItem = False
            End With

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    'Populate this instance with data from server database
    Public Function FillFromSLDB(ByVal pdr As DataRow) As Boolean
        ' Fills every field by column name, including the slot dimensions, MSRP, Sellable, the
        ' picture name, the substitute item, the last received values, Ounces and InvalidMsg. Each
        ' assignment converts the column implicitly with no DBNull test. A NULL or absent column
        ' stops the load there, returns False and leaves the earlier fields already overwritten.
        ' blnNewItem is cleared only when every column succeeds.
        Try
            'Fill this object with data.
            mintObjID = pdr.Item("ObjID")
            mintNum = pdr.Item("Num")
            mstrName = pdr.Item("Name")
            mstrDescription = pdr.Item("Description")
            mintStdBuyUnit = pdr.Item("StdBuyUnit")
            mintStdSellUnit = pdr.Item("StdSellUnit")
            msngNetCost = pdr.Item("NetCost")
            msngListPrice = pdr.Item("ListPrice")
            mintSellingStatus = pdr.Item("SellingStatus")
            mintBuyingStatus = pdr.Item("BuyingStatus")
            mintUnit1Valid = pdr.Item("Unit1Valid")
            mstrUnit1UM = pdr.Item("Unit1UM")
            mintUnit1Multiplier = pdr.Item("Unit1Multiplier")
            msngUnit1Height = pdr.Item("Unit1Height")
            msngUnit1Width = pdr.Item("Unit1Width")
            msngUnit1Depth = pdr.Item("Unit1Depth")
            mintUnit1SoldByWeight = pdr.Item("Unit1SoldByWeight")
            msngUnit1MSRP = pdr.Item("Unit1MSRP")
            mintUnit1Sellable = pdr.Item("Unit1Sellable")
            mintUnit2Valid = pdr.Item("Unit2Valid")
            mstrUnit2UM = pdr.Item("Unit2UM")
            mintUnit2Multiplier = pdr.Item("Unit2Multiplier")
            msngUnit2Height = pdr.Item("Unit2Height")
            msngUnit2Width = pdr.Item("Unit2Width")
            msngUnit2Depth = pdr.Item("Unit2Depth")
            mintUnit2SoldByWeight = pdr.Item("Unit2SoldByWeight")
            msngUnit2MSRP = pdr.Item("Unit2MSRP")
            mintUnit2Sellable = pdr.Item("Unit2Sellable")
            mintUnit3Valid = pdr.Item("Unit3Valid")
            mstrUnit3UM = pdr.Item("Unit3UM")
            mintUnit3Multiplier = pdr.Item("Unit3Multiplier")
            msngUnit3Height = pdr.Item("Unit3Height")
            msngUnit3Width = pdr.Item("Unit3Width")
            msngUnit3Depth = pdr.Item("Unit3Depth")
            mintUnit3SoldByWeight = pdr.Item("Unit3SoldByWeight")
            msngUnit3MSRP = pdr.Item("Unit3MSRP")
            mintUnit3Sellable = pdr.Item("Unit3Sellable")
            mintUnit4Valid = pdr.Item("Unit4Valid")
            mstrUnit4UM = pdr.Item("Unit4UM")
            mintUnit4Multiplier = pdr.Item("Unit4Multiplier")
            msngUnit4Height = pdr.Item("Unit4Height")
            msngUnit4Width = pdr.Item("Unit4Width")
            msngUnit4Depth = pdr.Item("Unit4Depth")
            mintUnit4SoldByWeight = pdr.Item("Unit4SoldByWeight")
            msngUnit4MSRP = pdr.Item("Unit4MSRP")
            mintUnit4Sellable = pdr.Item("Unit4Sellable")
            mintCategoryOID = pdr.Item("CategoryOID")
            mintClassOID = pdr.Item("ClassOID")
            mintMnfrOID = pdr.Item("MnfrOID")
            mintBrandOID = pdr.Item("BrandOID")
            mintTaxStampDenomOID = pdr.Item("TaxStampDenomOID")
            mintCigReport = pdr.Item("CigReport")
            mintComboItem = pdr.Item("ComboItem")
            mintComboReceivedAs = pdr.Item("ComboReceivedAs")
            mintComboPickedAs = pdr.Item("ComboPickedAs")
            mintComboPricedAs = pdr.Item("ComboPricedAs")
            mintComboReportedAs = pdr.Item("ComboReportedAs")
            mstrMnfrPartNum = pdr.Item("MnfrPartNum")
            mstrSlotLocation = pdr.Item("SlotLocation")
            mstrPictureFileName = pdr.Item("PictureFileName")
            mintSubstituteItemOID = pdr.Item("SubstituteItemOID")
            msngLastReceivedCost = pdr.Item("LastReceivedCost")
            msngLastReceivedUnit = pdr.Item("LastReceivedUnit")
            mintStdSellUnitFactor = pdr.Item("StdSellUnitFactor")
            mintStampable = pdr.Item("Stampable")
            mintPrintComboComponents = pdr.Item("PrintComboComponents")
            mintDisableMultiplier = pdr.Item("DisableMultiplier")
            msngUnit1Ounces = pdr.Item("Unit1Ounces")
            mintClsID = pdr.Item("ClsID")
            mintObjInstance = pdr.Item("ObjInstance")
            mdteObjCreated = pdr.Item("ObjCreated")
            mintObjCreatedByOID = pdr.Item("ObjCreatedByOID")
            mdteObjModified = pdr.Item("ObjModified")
            mintObjModifiedByOID = pdr.Item("ObjModifiedByOID")
            mintObjDeleted = pdr.Item("ObjDeleted")
            mintObjReadOnly = pdr.Item("ObjReadOnly")
            mintObjValid = pdr.Item("ObjValid")
            mstrInvalidMsg = pdr.Item("InvalidMsg")
            'Fill this object with data.
            mblnNewItem = False

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a placeholder for an item that was not found and does not read pdr. It sets ObjID to
    ''' -1, Num to 999999, the name to "New Item Not Found" and blnNewItem to True. All other fields
    ''' keep their current values, which are the initializers on a fresh instance. Callers can
    ''' recognise the placeholder by blnNewItem or by the -1 key.
    ''' </summary>
    Public Function FillNew(ByVal pdr As DataRow) As Boolean
        Try
            'Fill this object with data.
            mintObjID = -1
            mintNum = 999999
            mstrName = "New Item Not Found"
            mblnNewItem = True

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up an item by number. It opens a connection from gstrAdminCnn, runs a parameterised
    ''' select on seltavo.item and fills this instance through the reader Fill. It then closes
    ''' everything and returns whether at least one row loaded without error. The number comes in as
    ''' a string and is sent as given.
    ''' </summary>
    Public Function LoadItemByNumber(ByVal pstrNum As String) As Boolean
        Dim strSQL As String = ""
        Dim cnn As New SqlClient.SqlConnection
        Dim cmd As New System.Data.SqlClient.SqlCommand

        Dim mdr As SqlClient.SqlDataReader
        Dim intCount As Integer
        Dim intRecordCount As Integer
        intRecordCount = 0

        Try
            ' Uses the global connection string. The command further down runs on this same
            ' connection.
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()

            ' Logs at level 1 if the connection is not open after Open returns.
            If cnn.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnn.State.ToString)
            End If
        Catch oleEx As OleDb.OleDbException
            ' Connection failures are only logged, with the current date, and are not stored in
            ' strError. Execution continues to the query step, which then fails on the unopened
            ' connection and records its own message there.
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & oleEx.Message)
        Catch dex As InvalidExpressionException
            'work around to avoid System.Data.InvalidExpressionException 
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & dex.Message)
        Catch ex As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        End Try

        ' Cleared after the connect step, so the value tested at return reflects only the query
        ' and the row fills of this call.
        mstrError = ""
        intCount = 0

        Try
            ' Selects every column. The reader Fill looks up its columns by name, so the item
            ' table must supply each one.
            strSQL = "Select * from seltavo.item where num = @Num "
            cmd = New SqlClient.SqlCommand(strSQL, cnn)
            ' AddWithValue with a String infers a text parameter. The number is matched as text
            ' converted by the server, not as an Integer built here.
            cmd.Parameters.AddWithValue("@Num", pstrNum)
            ' ExecuteReader needs an open connection. If the connect step failed, it throws here
            ' and the Catch below records the message.
            mdr = cmd.ExecuteReader

            ' Every matching row is filled into this same instance, so when several rows
            ' match, the last one read wins. A row that fails part way stops the loop, is not
            ' counted, and makes the method return False.
            While mdr.Read
                'Fill this object with data.
                If Not Fill(mdr) Then Exit While
                intCount = intCount + 1
            End While

            ' Logs level 1 for zero rows or one row and level 2 for more than one. The count
            ' includes only rows that Fill loaded completely.
            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No customer exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Customer loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 customers found.")
            End If

            ' Reached only when nothing above threw. On an exception, control jumps to the Catch
            ' and this line is skipped.
            mdr.Close()

        Catch ex As Exception
            ' Failures of the query or the reader are kept in strError, which makes the method
            ' return False, and are also logged at level 2.
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        Try
            ' Cleanup runs whatever the outcome of the query block, since that block catches every
            ' Exception. The command is disposed first, then the connection is closed and
            ' disposed.
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing
            ' Returns True only when at least one row was filled and no error was recorded.
            ' strError is cleared before the query and carries the message of a failed query
            ' or of any row that Fill could not convert.
            Return mstrError = "" AndAlso intCount > 0
        Catch ex As Exception
            ' If cleanup itself throws, the message gets this prefix, is logged at level 2, and
            ' the method returns False even when rows were loaded.
            mstrError = "Problem finding customer. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False
        End Try

    End Function

End Class
