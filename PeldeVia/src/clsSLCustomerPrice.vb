''' <summary>
''' Works out one customer's unit price and line totals for a single item. CalculatePrice runs a
''' fixed chain of steps. objItem loads the item row into mdtDBItem, and the default property and
''' intUnitMultiplier read from it. InternalAssignDefaults converts the item's standard-unit cost
''' and list price to the selected unit, a selling contract may replace the list price, and the
''' customer's tax jurisdiction may add stamp tax. The steps pass results through the class fields,
''' so each one reads what earlier steps wrote and the order matters. Results are exposed through
''' curPrice and strPriceDetails, and the latest error text is kept in mstrError.
''' </summary>
Public Class clsSLCustomerPrice
#Region " Class Constants and Enums "

  ''' <summary>
  ''' Highest unit number that ConvertUnitQty and ConvertUnit accept; intUnitMultiplier has a column
  ''' only for units 1 to 4 and answers 1 for any other.
  ''' </summary>
  Private intcSELTAVOMaxUnits As Integer = 4

#End Region

#Region " Class Variables "
  ''' <summary>
  ''' Holds the message of the most recent failure from any step; a later failure overwrites it, and
  ''' objItem clears it before running its query.
  ''' </summary>
  Private mstrError As String = ""
  '=====================================================================================
  'CalculatePrice
  '=====================================================================================
  Private mcurPrice As Double = modSLGlobal.curcSELTAVONull
  Private mstrPriceDetails As String = ""
  ''' <summary>
  ''' The four input fields below are set through their properties before CalculatePrice;
  ''' InternalAssignDefaults replaces a null-marked quantity with 1 and a null-marked unit with the
  ''' item's StdSellUnit.
  ''' </summary>
  Private mlngCustomerNumber As Long = modSLGlobal.lngcSELTAVONull
  Private mlngItemNumber As Long = modSLGlobal.lngcSELTAVONull
  Private mintUnit As Integer = modSLGlobal.intcSELTAVONull
  Private mlngQuantity As Long = modSLGlobal.lngcSELTAVONull

  '=====================================================================================
  'InternalAssignDefaults
  '=====================================================================================
  Private msngUnitFactor As Single = modSLGlobal.curcSELTAVONull
  ''----------------------------------------------------------------------------------------
  Private mcurOverrideNetCost As Double = modSLGlobal.curcSELTAVONull
  ''' <summary>
  ''' Private and assigned nowhere in the class, so it keeps curcSELTAVONull and
  ''' InternalAssignDefaults takes the unit-converted ListPrice.
  ''' </summary>
  Private mcurOverrideListPrice As Double = modSLGlobal.curcSELTAVONull
  ''' <summary>
  ''' Cost and list price per selected unit, rounded to two decimals; contract pricing starts from
  ''' them and the final extended net cost multiplies the cost by the quantity.
  ''' </summary>
  Private mcurUnitNetCost As Double = modSLGlobal.curcSELTAVONull
  Private mcurUnitListPrice As Double = modSLGlobal.curcSELTAVONull
  Private mstrListNetComment As String = ""
  ''----------------------------------------------------------------------------------------

  '=====================================================================================
  'InternalCalculateContractPrice
  '=====================================================================================
  Private mblnNoContract As Boolean = False
  ''' <summary>
  ''' Created on first use and kept for later calls; LoadObjects still runs for the current customer
  ''' on every call.
  ''' </summary>
  Private mobjSellingContracts As clsSLSellingContracts
  Private mcurUnitContractPrice As Double = modSLGlobal.curcSELTAVONull
  Private mstrContractComment As String = ""

  Private mblnPostTaxContract As Boolean = False
  ''' <summary>
  ''' Added per unit times quantity in InternalCalculateFinalTotals; no line in the class assigns
  ''' it, so it keeps the Double default of 0.
  ''' </summary>
  Private mcurUnitDiscount As Double
  ''' <summary>
  ''' curUnitPrice and strComment are handed to GetUnitPrice, and their values are read back when it
  ''' returns True.
  ''' </summary>
  Private curUnitPrice As Double
  Private curUnitDiscount As Double
  Private strComment As String = ""
  Private intIndex As Integer
  Private curContractAmount As Double

  '=======================================================================================
  'taxes per shipto jurisdiction no tax return
  Private mlngTTOIDforStampTax As Long = 2 ' choose filizing stamp tax 
  ''' <summary>
  ''' These stamp defaults describe an item with no stamp tax until InternalCalculateTaxStamp runs.
  ''' </summary>
  Private mblnNoTaxStamp As Boolean = True
  Private mcurUnitTaxStamp As Double = modSLGlobal.curcSELTAVONull
  Private mcurUnitTaxStampedPrice As Double = modSLGlobal.curcSELTAVONull
  Private mstrTaxStampComment As String = "Not a stampable item."
  Private mstrFinalUnitPriceComment As String = ""
  ''' <summary>
  ''' Created on first use in CalculatePrice; whether its LoadObjects succeeds for the customer
  ''' decides if the stamp-tax step runs.
  ''' </summary>
  Private mobjTaxJurisdiction As clsSLTaxJurisdiction
  ''' <summary>
  ''' Seeds the stamp amount passed to CalculateTaxReturnAuthInfo; for combo items priced as 2 it is
  ''' divided by quantity, and it is set to 0 when quantity is 0.
  ''' </summary>
  Private mcurTotalStampTax As Double
  Private mstrComment As String

  '=======================================================================================
  'charge taxes on return to customer who receives at us
  Private mcurFinalUnitPrice As Double
  ''' <summary>
  ''' If this is not curcSELTAVONull after InternalCalculatePriceOverrides,
  ''' InternalCalculateFinalTotals bases the total on mcurOverrideExtendedPrice instead of
  ''' mcurPrice.
  ''' </summary>
  Private mcurOverrideUnitPrice As Double
  Private mcurOverrideExtendedPrice As Double
  Private mcurExtendedSalesTax As Double = 0.0
  ' put comment back sales taxes not implemented yet
  Private mstrSalesTaxComment As String = ""
  ''' <summary>
  ''' The three totals are written only by InternalCalculateFinalTotals and are rounded to two
  ''' decimals.
  ''' </summary>
  Private mcurFinalExtendedPrice As Double = modSLGlobal.curcSELTAVONull
  Private mcurFinalExtendedNetCost As Double = modSLGlobal.curcSELTAVONull
  Private mcurFinalTotalPrice As Double = modSLGlobal.curcSELTAVONull

#End Region

#Region " Public Property routines (read only recommended) "
  ''' <summary>
  ''' Result of CalculatePrice; it is set to 0 when the calculation throws.
  ''' </summary>
  Public Property curPrice() As Double
    Get
      Return mcurPrice
    End Get
    Set(ByVal Value As Double)
      mcurPrice = Value
    End Set
  End Property

  ''' <summary>
  ''' Names the step that last set curPrice, or holds the error text after a failure.
  ''' </summary>
  Public Property strPriceDetails() As String
    Get
      Return mstrPriceDetails
    End Get
    Set(ByVal Value As String)
      mstrPriceDetails = Value
    End Set
  End Property

  Public Property lngCustomerNumber() As Long
    Get
      Return mlngCustomerNumber
    End Get
    Set(ByVal Value As Long)
      mlngCustomerNumber = Value
    End Set
  End Property

  Public Property lngItemNumber() As Long
    Get
      Return mlngItemNumber
    End Get
    Set(ByVal Value As Long)
      mlngItemNumber = Value
    End Set
  End Property

  ''' <summary>
  ''' Unit number from 1 to intcSELTAVOMaxUnits; if left at intcSELTAVONull it becomes the item's
  ''' StdSellUnit.
  ''' </summary>
  Public Property intUnit() As Integer
    Get
      Return mintUnit
    End Get
    Set(ByVal Value As Integer)
      mintUnit = Value
    End Set
  End Property

  Public Property lngQuantity() As Long
    Get
      Return mlngQuantity
    End Get
    Set(ByVal Value As Long)
      mlngQuantity = Value
    End Set
  End Property
#End Region

  '=====================================================================================
  'CalculatePrice
  '=====================================================================================
  Public Function CalculatePrice() As Boolean
    ' Runs the steps in order, each one reading fields set by the one before. Only an exception
    ' stops the run: it returns False, sets mcurPrice to 0 and puts the message in
    ' strPriceDetails. A step that just returns False lets later steps run on the values already
    ' set.
    Try
      'Load the item object based on lngItemNumber.
      If (objItem(lngItemNumber)) Then
        mstrPriceDetails = "List Price on Item"
        ' ListPrice is in the item's standard unit; the contract price below replaces it when that
        ' step returns True.
        mcurPrice = Me("ListPrice")
      End If
      'assign defaults, converting prices from standard to current unit
      InternalAssignDefaults()

      ' Also returns True when no contract matches; in that case mcurUnitContractPrice is the unit
      ' list price. It returns False when no contracts load, which leaves the item list price
      ' here.
      If (InternalCalculateContractPrice() = True) Then
        mstrPriceDetails = mstrContractComment
        mcurPrice = mcurUnitContractPrice
      End If

      '=======================================================================================
      'choose the jurisdiction with stamp tax, if any
      If mobjTaxJurisdiction Is Nothing Then mobjTaxJurisdiction = New clsSLTaxJurisdiction
      If mobjTaxJurisdiction.LoadObjects(mlngCustomerNumber) Then
        ' A False result is raised as an exception, so the catch below fails the whole calculation
        ' with the stamp step's message.
        If Not InternalCalculateTaxStamp() Then Throw New Exception(mstrError)
        mstrPriceDetails = mstrTaxStampComment
        mcurPrice = mcurUnitTaxStampedPrice
        InternalCalculateOtherTax()
      Else
        ' MsgBox is modal, so the calculation waits for the user to close it and then carries on
        ' with no stamp tax.
        MsgBox("Customer not assigned to a tax jurisdiction")
      End If

      InternalCalculateUnitSurcharge()
      InternalCalculateCustomerItemPricing()
      InternalCalculateAllowance()
      '=================================================================
      'last price overrides by user
      InternalCalculatePriceOverrides()
      '=================================================================
      ' get taxes for displayed line item
      InternalCalculateSalesTax()

      ' Example: a stamped unit price of 10.80 and a quantity of 3 give an extended price of
      ' 32.40.
      InternalCalculateFinalTotals()

      Return True
    Catch ex As Exception
      mstrError = ex.Message
      mstrPriceDetails = "Error calculating price: " & ex.Message
      mcurPrice = 0
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Sets the line's unit cost and list price in the selected unit. A field equal to curcSELTAVONull
  ''' means no override was given. Needs the item row loaded first.
  ''' </summary>
  Private Function InternalAssignDefaults() As Boolean
    Try
      Dim intStdSellUnit As Integer
      Dim curCost As Double
      Dim curPrice As Double

      'Assign Defaults
      intStdSellUnit = Me("StdSellUnit")
      curCost = Me("NetCost")
      curPrice = Me("ListPrice")

      ' Fills the defaults before the unit factor is computed, because the conversion needs a
      ' valid unit.
      If lngQuantity = modSLGlobal.lngcSELTAVONull Then lngQuantity = 1
      If intUnit = modSLGlobal.intcSELTAVONull Then intUnit = intStdSellUnit
      ' Converts one selected unit into standard units. With chained multipliers, unit 2 against
      ' standard unit 1 with Unit2Multiplier 12 gives 12, so a 3.00 list price becomes 36.00.
      msngUnitFactor = ConvertUnitQty(1, intUnit, intStdSellUnit)
      If mcurOverrideNetCost = modSLGlobal.curcSELTAVONull Then
        mcurUnitNetCost = FormatNumber((curCost * msngUnitFactor), 2)
      Else
        mcurUnitNetCost = FormatNumber(mcurOverrideNetCost, 2)
        mstrListNetComment = "NetCost overriden.  "
      End If
      If mcurOverrideListPrice = modSLGlobal.curcSELTAVONull Then
        mcurUnitListPrice = FormatNumber((curPrice * msngUnitFactor), 2)
      Else
        mcurUnitListPrice = FormatNumber(mcurOverrideListPrice, 2)
        mstrListNetComment += "  ListPrice overriden."
      End If

      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Returns plngQty in pintToUnit when given in pintFromUnit. From-unit must be 1 to 4 and to-unit
  ''' 0 to 4, where 0 means StdSellUnit. An invalid unit returns 0 and sets mstrError.
  ''' </summary>
  Public Function ConvertUnitQty(ByVal plngQty As Long, ByVal pintFromUnit As Integer, ByVal pintToUnit As Integer) As Single
    Dim sngMulti As Single = 0
    Dim sngFactor As Single = 1.0
    Dim intLoop As Integer = 0

    Try
      sngMulti = 0
      If pintFromUnit >= 1 And pintFromUnit <= intcSELTAVOMaxUnits _
        And pintToUnit >= 0 And pintToUnit <= intcSELTAVOMaxUnits _
        Then
        If pintToUnit = 0 Then
          pintToUnit = Me("StdSellUnit")
        End If
        If (modSLGlobal.objSystemOptions.blnUseUnitMultipliers) Then
          If Val(Me("DisableMultiplier")) = 1 Then
            ' With DisableMultiplier = 1, or when unit multipliers are switched off, each
            ' multiplier is an absolute size and the factor is a simple ratio rather than a chain.
            sngFactor = (CSng(Me.intUnitMultiplier(pintFromUnit)) / CSng(Me.intUnitMultiplier(pintToUnit)))
          Else
            If pintToUnit > pintFromUnit Then
              ' Moving to a larger unit divides by each multiplier above the from-unit; from 1 to
              ' 3 with multipliers 12 and 10 gives 1/120.
              For intLoop = (pintFromUnit + 1) To pintToUnit
                sngFactor = sngFactor / Me.intUnitMultiplier(intLoop)
              Next intLoop
            ElseIf pintToUnit < pintFromUnit Then
              ' Moving to a smaller unit multiplies by each multiplier down to the to-unit; from 3
              ' to 1 gives 10 × 12 = 120.
              For intLoop = pintFromUnit To (pintToUnit + 1) Step -1
                sngFactor = sngFactor * Me.intUnitMultiplier(intLoop)
              Next intLoop
            End If
          End If
        Else
          sngFactor = (CSng(Me.intUnitMultiplier(pintFromUnit)) / CSng(Me.intUnitMultiplier(pintToUnit)))
        End If
        ' Computed in Single precision; InternalAssignDefaults rounds the prices it derives from
        ' this to two decimals.
        sngMulti = (plngQty * sngFactor)
      Else
        Throw New Exception("Invalid unit From:" & pintFromUnit & " To:" & pintToUnit.ToString)
      End If
    Catch ex As Exception
      mstrError = ex.Message
      ' A 0 result makes InternalAssignDefaults price the cost and list price at 0.00.
      sngMulti = Convert.ToSingle(0)
    End Try
    Return sngMulti
  End Function

  ''' <summary>
  ''' Converts the amount in place. The factor runs to-unit over from-unit, the reverse of
  ''' ConvertUnitQty, and both units must be 1 to 4. Returns False and sets mstrError on any failure.
  ''' </summary>
  Public Function ConvertUnit(ByRef pcurAmount As Double, ByVal pintFromUnit As Integer, ByVal pintToUnit As Integer) As Boolean
    Dim sngFactor As Single
    Dim intLoop As Integer

    sngFactor = 1.0
    intLoop = 0
    Try
      If pintFromUnit >= 1 And pintFromUnit <= intcSELTAVOMaxUnits _
        And pintToUnit >= 1 And pintToUnit <= intcSELTAVOMaxUnits _
        Then
        If pintToUnit = 0 Then
          pintToUnit = Me("StdSellUnit")
        End If
        If (modSLGlobal.objSystemOptions.blnUseUnitMultipliers) Then
          If Val(Me("DisableMultiplier")) = 1 Then
            sngFactor = (CSng(Me.intUnitMultiplier(pintToUnit)) / CSng(Me.intUnitMultiplier(pintFromUnit)))
          Else
            sngFactor = 1.0
            If pintToUnit < pintFromUnit Then
              ' Price per to-unit when the to-unit is smaller: from 3 to 1 with multipliers 12 and
              ' 10 divides by 120, so 120.00 per unit 3 becomes 1.00 per unit 1.
              For intLoop = pintToUnit + 1 To pintFromUnit
                sngFactor = sngFactor / Me.intUnitMultiplier(intLoop)
              Next intLoop
            ElseIf pintToUnit > pintFromUnit Then
              For intLoop = pintFromUnit + 1 To pintToUnit
                sngFactor = sngFactor * Me.intUnitMultiplier(intLoop)
              Next intLoop
            End If
          End If
        Else
          sngFactor = (CSng(Me.intUnitMultiplier(pintToUnit)) / CSng(Me.intUnitMultiplier(pintFromUnit)))
        End If
        ' Written back through the ByRef parameter; the amount is left as it was when the units
        ' are rejected.
        pcurAmount = pcurAmount * sngFactor
      Else
        Throw New Exception("Invalid unit From:" & pintFromUnit & " To:" & pintToUnit.ToString)
      End If
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Returns a boxed True or False, which CalculatePrice compares with True. It starts from the
  ''' unit list price and replaces it only when a non-after-tax contract's GetUnitPrice succeeds.
  ''' </summary>
  Private Function InternalCalculateContractPrice() As Object
    Try
      'default to the unit list price
      mcurUnitContractPrice = FormatNumber(mcurUnitListPrice, 2)

      ' Combo items with ComboPricedAs 2 skip contracts and keep the unit list price.
      If Val(Me("ComboItem")) = 1 And Val(Me("ComboPricedAs")) = 2 Then
      Else
        If mobjSellingContracts Is Nothing Then mobjSellingContracts = New clsSLSellingContracts
        If mobjSellingContracts.LoadObjects(lngCustomerNumber) Then
          'Global Contract or price group override not implemented yet
        Else
          ' Caught below, so the step returns False and CalculatePrice keeps the item list price.
          Throw New System.Exception("No contracts for this pricing group")
        End If

        ' The match uses item, class, category and the selected unit; with no match the unit list
        ' price is kept.
        If mobjSellingContracts.GetContract(Me("ObjID"), Me("ClassOID"), Me("CategoryOID"), mintUnit) = False Then   'ItemClassContact
          mstrContractComment = "None"
        Else
          Dim iCalcAfterTax As Integer = Val(mobjSellingContracts("CalculateAfterTax"))
          Dim iContractType As Integer = Val(mobjSellingContracts("ContractType"))  'price/%off (0=costplus/1=listpms/2=pricesched/3=flat)
          ' An after-tax contract only sets the base price: net cost for contract type 0, list
          ' price otherwise. It also sets mblnPostTaxContract and does not call GetUnitPrice.
          If iCalcAfterTax = 1 Then 'only ItemClasscontact sends income here
            mblnPostTaxContract = True
            If iContractType = 0 Then
              mcurUnitContractPrice = mcurUnitNetCost
            Else
              mcurUnitContractPrice = mcurUnitListPrice
            End If
          Else
            mblnPostTaxContract = False
            ' GetUnitPrice works from the unit net cost and list price; on False the comment is
            ' cleared and the list price stays.
            If mobjSellingContracts.GetUnitPrice(mcurUnitNetCost, mcurUnitListPrice, curUnitPrice, strComment) Then
              mcurUnitContractPrice = FormatNumber(curUnitPrice, 2)
              mstrContractComment = strComment
            Else
              mstrContractComment = ""
            End If
          End If
        End If
      End If
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Sets the per-unit stamp tax and the stamped price, which is the contract price plus that tax.
  ''' Non-stampable items and failed lookups leave the price unchanged. Values are rounded to two
  ''' decimals.
  ''' </summary>
  Private Function InternalCalculateTaxStamp() As Boolean
    '=======================================================================================
    'taxes per shipto jurisdiction get best/first Taxing Jurisdiction's Stamp Tax
    '          Available are clsSLTaxJurisdiction.collSLTaxTables(ttoNumber or ttoSequence).
    '          Stamp Tax component is a property of the TaxJur's clsSLTaxTable object
    '          but is determined (and stored) in terms of the client's TaxJurisdiction
    '
    '          get extended stamp tax and price for this extended contract price
    '          beware that prices will NOT be the same as sum of component prices if not using
    '          nominal prices (i.e. not using unit 1 price)
    Try
      ' These locals hide the class members with the same names, so lngQuantity, intUnit and
      ' strComment below mean these copies.
      Dim lngItemNumber As Long = Me("ObjID")
      Dim lngClassOID As Long = Me("ClassOID")
      Dim lngCategoryOID As Long = Me("CategoryOID")
      Dim curContractPrice As Double = mcurUnitContractPrice
      Dim lngQuantity As Long = mlngQuantity
      Dim intUnit As Integer = mintUnit
      Dim curStampTaxAmount As Double = mcurTotalStampTax
      Dim strComment As String = mstrComment
      Dim curUnitStampTax As Double = mcurUnitTaxStamp
      Dim curCompStampTax As Double = 0
      Dim curCompPriceLoad As Double = 0
      Dim curCompStampLoad As Double = 0
      Dim curCompStampPricelog As Double = 0
      Dim intStampable As Short = Val(Me("Stampable"))
      ' Val turns a blank or non-numeric Stampable into 0, so such items count as not stampable.
      If intStampable = 0 Then  'prevents .blnUnableToCalculate = True
        mblnNoTaxStamp = True
        mcurUnitTaxStamp = 0
        mcurUnitTaxStampedPrice = curContractPrice
        mstrTaxStampComment = "Not a stampable item."
        Return True
      End If

      mblnNoTaxStamp = False
      strComment = ""
      Dim intComboItem As Short = Val(Me("ComboItem"))
      Dim intComboPricedAs As Short = Val(Me("ComboPricedAs"))

      'get correct stamp tax for this item/combo type
      If intComboItem = 1 And intComboPricedAs = 2 Then  'combo item, priced by unit, some combo stamp, return components
        If mlngQuantity <> 0 Then
          ' Example: a total of 3.00 on a quantity of 4 gives 0.75 per unit.
          mcurUnitTaxStamp = FormatNumber(curStampTaxAmount / mlngQuantity, 2)
          mstrTaxStampComment = strComment
        Else
          mcurUnitTaxStamp = FormatNumber(curStampTaxAmount, 2)
          mcurTotalStampTax = 0
          mstrTaxStampComment = "Sum of components' stamp tax."
        End If
        mcurUnitTaxStampedPrice = FormatNumber(mcurUnitContractPrice + mcurUnitTaxStamp, 2)
      Else
        ' Gets the unit contract price, quantity and unit, and its total stamp tax is read back
        ' from curStampTaxAmount.
        If mobjTaxJurisdiction.CalculateTaxReturnAuthInfo(mlngTTOIDforStampTax, lngItemNumber, lngClassOID, lngCategoryOID, curContractPrice, lngQuantity, intUnit, _
                                                      curStampTaxAmount, strComment, curUnitStampTax, curCompStampTax, curCompPriceLoad, curCompStampLoad, curCompStampPricelog) Then
          If lngQuantity <> 0 Then
            ' Example: 2.40 of stamp tax on 3 units gives 0.80, so a 10.00 contract price is
            ' stamped to 10.80.
            mcurUnitTaxStamp = FormatNumber(curStampTaxAmount / lngQuantity, 2)
            mstrTaxStampComment = strComment
          Else
            mcurUnitTaxStamp = curStampTaxAmount
            mcurTotalStampTax = 0
            mstrTaxStampComment = "None."
          End If
          mcurUnitTaxStampedPrice = FormatNumber(curContractPrice + mcurUnitTaxStamp, 2)
        Else
          ' When the lookup fails, the contract price passes through with no stamp.
          mcurUnitTaxStamp = 0
          mcurUnitTaxStampedPrice = curContractPrice
          mstrTaxStampComment = "None."
        End If
      End If

      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  '
  'taxes per shipto jurisdiction get best/first other tax
  '
  Private Function InternalCalculateOtherTax() As Boolean
    Try
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  Private Function InternalCalculateUnitSurcharge() As Boolean
    Try
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  Private Function InternalCalculateCustomerItemPricing() As Boolean
    Try
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  Private Function InternalCalculateAllowance() As Boolean
    Try
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  Private Function InternalCalculatePriceOverrides() As Boolean
    Try
      ' Both fields start at 0 and nothing shown sets them, so an override equal to the final unit
      ' price, including 0 = 0, counts as no override and both are reset to curcSELTAVONull.
      If mcurOverrideUnitPrice = mcurFinalUnitPrice Then
        mcurOverrideUnitPrice = modSLGlobal.curcSELTAVONull
        mcurOverrideExtendedPrice = modSLGlobal.curcSELTAVONull
      Else
        ' Rounded to two decimals; InternalCalculateFinalTotals adds sales tax to it to make the
        ' total.
        mcurOverrideExtendedPrice = FormatNumber(mcurOverrideUnitPrice * mlngQuantity, 2)
      End If
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  Private Function InternalCalculateSalesTax() As Boolean
    Try
      ' sales tax is to be done at Shipfrom, else subtotal only.
      mcurExtendedSalesTax = 0.0 ' replaced by ship/bill/jurad,jur,state for now
      ' put back sales taxes not implemented yet.
      mstrSalesTaxComment = "Sales Tax Not implemented yet."
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  '
  '=============================================================================
  '
  Private Function InternalCalculateFinalTotals() As Boolean
    Try
      mcurFinalExtendedNetCost = FormatNumber(mcurUnitNetCost * mlngQuantity, 2)
      mcurFinalExtendedPrice = FormatNumber(mcurPrice * mlngQuantity, 2)
      ' A live override replaces the computed extended price and discount in the total.
      If mcurOverrideUnitPrice <> modSLGlobal.curcSELTAVONull Then
        mcurFinalTotalPrice = mcurOverrideExtendedPrice + mcurExtendedSalesTax
      Else
        ' Example: an extended price of 32.40, sales tax of 0 and a discount of 0 give a total of
        ' 32.40.
        mcurFinalTotalPrice = mcurFinalExtendedPrice + mcurExtendedSalesTax + FormatNumber(mcurUnitDiscount * mlngQuantity, 2)
      End If
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
#Region " Object Loader (Object's Object Collection)"
  Private mdtDBItem As DataTable

  ''' <summary>
  ''' Loads the item row for plngItemNum, joined with its object row where clsid is 2, into
  ''' mdtDBItem. Failures are logged at level 2 and stored in mstrError. It returns True whenever
  ''' the connection closes without error, even when no row was found, and then every Me(...) lookup
  ''' returns "".
  ''' </summary>
  Public Function objItem(ByVal plngItemNum As Long) As Boolean
    Dim mobjCmd As SqlClient.SqlCommand
    Dim mobjConn As SqlClient.SqlConnection
    Dim mobjDR As SqlClient.SqlDataReader
    Dim mstrSQL As String = ""

    mobjConn = New SqlClient.SqlConnection
    mobjCmd = New SqlClient.SqlCommand
    Dim m_dtDBItem As String = ""

    Try
      mobjConn.ConnectionString = modSLGlobal.gstrAdminCnn
      mobjConn.Open()

      If mobjConn.State <> ConnectionState.Open Then
        ' unable to open a connection.
      End If
    Catch excp As OleDb.OleDbException
    Catch excp As InvalidExpressionException
    Catch excp As Exception
    End Try

    Try
      mstrError = ""
      Const sSELECT1 As String = " select I.*, O.* "
      mstrSQL = sSELECT1
      mstrSQL += " from seltavo.item I "
      mstrSQL += " join seltavo.object O on (O.clsid =2 and O.objid =I.objid)"
      mstrSQL += " where I.num = @ItemNum"

      If mstrSQL.Trim.Length = 0 Then
        modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
      End If

      mobjCmd = New SqlClient.SqlCommand(mstrSQL, mobjConn)
      ' The item number is sent as a command parameter and not joined into the SQL text.
      mobjCmd.Parameters.AddWithValue("@ItemNum", plngItemNum)
      mobjDR = mobjCmd.ExecuteReader()
    Catch excp As Exception
      mstrError = excp.Message
      modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & mstrError)
    End Try

    Try
      If Not (mdtDBItem Is Nothing) Then
        mdtDBItem = Nothing
      End If

      ' A new table is built on every call, so a row from an earlier item is never read again.
      mdtDBItem = New DataTable
      ' Every matching row is loaded, but the readers use only row 0.
      mdtDBItem.Load(mobjDR)

      mobjDR.Close()
    Catch excp As Exception
      mstrError = excp.Message
      modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & mstrError)
    End Try

    Try
      mobjConn.Close()
      mobjConn.Dispose()
      mobjConn = Nothing
      Return True
    Catch excp As Exception
      mstrError = excp.Message
      modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & mstrError)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Default property, so Me("Column") returns that column of row 0 as a string; a missing table,
  ''' row or column gives "".
  ''' </summary>
  Default Public ReadOnly Property strItemValue(ByVal pstrColNmae As String) As String
    Get
      Try
        strItemValue = mdtDBItem.Rows(0).Item(pstrColNmae).ToString()
      Catch ex As Exception
        strItemValue = ""
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Val turns a blank or non-numeric multiplier column into 0, and the converters divide by these
  ''' values.
  ''' </summary>
  Public ReadOnly Property intUnitMultiplier(ByVal pintUnit As Integer) As Integer
    '------------------------------------------------------------------------------------------
    '     get the Item's UnitMultiplier for the specified unit
    '------------------------------------------------------------------------------------------
    Get
      Try
        Select Case pintUnit
          Case 1
            intUnitMultiplier = Val(mdtDBItem.Rows(0).Item("Unit1Multiplier").ToString())
          Case 2
            intUnitMultiplier = Val(mdtDBItem.Rows(0).Item("Unit2Multiplier").ToString())
          Case 3
            intUnitMultiplier = Val(mdtDBItem.Rows(0).Item("Unit3Multiplier").ToString())
          Case 4
            intUnitMultiplier = Val(mdtDBItem.Rows(0).Item("Unit4Multiplier").ToString())
          Case Else
            ' Units outside 1 to 4 count as a multiplier of 1 and leave the factor unchanged.
            intUnitMultiplier = 1
        End Select
      Catch ex As Exception
        intUnitMultiplier = 1
      End Try
    End Get
  End Property
#End Region
End Class
