' Loads the tax jurisdiction tied to a customer number from SQL Server, keeps its four tax
' authority OIDs, and works out per-line tax from the jurisdiction's type and rate tables.
' LoadObjects runs InternalLoadObject to query into mdtDB, then FillFromTable copies row 0 into
' fields. CalculateTaxReturnAuthInfo then loads tax data on its first use through LoadTaxInfo:
' types keyed by mlngObjectID, then rates keyed by the authority OIDs. So LoadObjects must succeed
' before any calculation. Methods report failure by returning False and leaving the message in
' mstrError, which strError exposes.
Option Strict Off
Option Explicit On

Imports System.Math

''' <summary>
''' One instance holds one jurisdiction at a time. Loading a different customer number replaces the
''' jurisdiction row and forces the type and rate tables to be fetched again on the next
''' calculation.
''' </summary>
Public Class clsSLTaxJurisdiction

    ''' <summary>
    ''' Each internal loader clears this to "" just before building its query, so a message left by
    ''' an earlier call does not outlive a later query that runs.
    ''' </summary>
    Private mstrError As String = "" 'Holds the current error info

    ''' <summary>
    ''' Result of the jurisdiction query. FillFromTable reads it by row index, and a new table
    ''' replaces it on every load.
    ''' </summary>
    Private mdtDB As DataTable
    ''' <summary>
    ''' Set after the query succeeds and before the row is copied. mblnObjectLoaded is set only
    ''' after the copy succeeds.
    ''' </summary>
    Private mblnTableLoaded As Boolean = False
    ''' <summary>
    ''' LoadObjects returns this flag on a repeated call for the same customer number, so a load
    ''' that failed keeps reporting False until a different number is passed.
    ''' </summary>
    Private mblnObjectLoaded As Boolean = False
    Private mblnObjectChanged As Boolean = False

    'local variable(s) to hold property values
    Private mstrDescription As String = strcSELTAVONull
    ''' <summary>
    ''' Set from the jurisdiction row, or lngcSELTAVONull when the column is null. The four
    ''' authority OIDs filter the rate query, and this one also drives the state branch of the
    ''' calculation.
    ''' </summary>
    Private mlngStateTaxAuthOID As Int64 = lngcSELTAVONull
    Private mlngCountyTaxAuthOID As Int64 = lngcSELTAVONull
    Private mlngCityTaxAuthOID As Int64 = lngcSELTAVONull
    Private mlngOtherTaxAuthOID As Int64 = lngcSELTAVONull
    Private mlngTaxStampOID As Int64 = lngcSELTAVONull

    'Object properties
    Private minteClassID As Integer
    ''' <summary>
    ''' Filled from the row's ObjID. InternalLoadTaxInfo uses it as the TaxJurisdictionOID key, so
    ''' type rows can only match after FillFromTable has run.
    ''' </summary>
    Private mlngObjectID As Int64
    Private mlngObjectInstance As Int64
    Private mdateCreated As Date
    Private moidCreatedBy As Int64
    Private mdateModified As Date
    Private moidModifiedBy As Int64
    Private mblnValid As Boolean
    Private mstrInvalidMsg As String
    Private mblnDeleted As Boolean
    Private mblnReadOnly As Boolean

    ''' <summary>
    ''' Cache key for LoadObjects. It starts as lngcSELTAVONull, so the first call always loads unless
    ''' that value is passed in.
    ''' </summary>
    Private mlngCustomerNumber As Int64

    ''' <summary>
    ''' Reset by LoadObjects for each new customer, so the type and rate tables are loaded at most once per jurisdiction.
    ''' </summary>
    Private mblnRatesLoaded As Boolean
    ''' <summary>
    ''' One row per tax type for this jurisdiction, ordered by TaxTypeOID. It carries the
    ''' StateApplies, CountyApplies, CityApplies and OtherApplies flags that the calculation reads.
    ''' </summary>
    Private mdtTJTypes As DataTable
    ''' <summary>
    ''' Rate rows for any of the four authorities, ordered by TaxTypeOID, TaxTypeAuthority, Priority
    ''' and GroupingOID. CalcAuthorityTax takes the first matching row, so this order decides which
    ''' rate wins.
    ''' </summary>
    Private mdtTJRates As DataTable

    ''' <summary>
    ''' Starts every object field at its null marker. The class ID set here is replaced by the row's
    ''' ClsID once FillFromTable runs.
    ''' </summary>
    Public Sub New()
        minteClassID = 11
        mlngObjectID = lngcSELTAVONull
        mlngObjectInstance = lngcSELTAVONull
        mdateCreated = datecSELTAVONull
        moidCreatedBy = lngcSELTAVONull
        mdateModified = datecSELTAVONull
        moidModifiedBy = lngcSELTAVONull
        mblnValid = False
        mstrInvalidMsg = strcSELTAVONull
        mblnDeleted = False
        mblnReadOnly = False

        mlngCustomerNumber = lngcSELTAVONull
        mblnRatesLoaded = False

    End Sub

    ''' <summary>
    ''' Holds the message from the most recent failure. Read it after any method returns False.
    ''' </summary>
    Public Property strError() As String
        Get
            strError = mstrError
        End Get

        Set(ByVal Value As String)
            mstrError = Value

        End Set
    End Property

    ''' <summary>
    ''' Filled by FillFromTable and stays lngcSELTAVONull until a load succeeds.
    ''' </summary>
    Public ReadOnly Property lngTaxStampOID() As Int64
        Get
            lngTaxStampOID = mlngTaxStampOID
        End Get
    End Property

    ''' <summary>
    ''' Cached by customer number. For example, a first call with 1001 queries and fills, a second
    ''' call with 1001 returns the stored outcome without touching the database, and a call with
    ''' 1002 resets the flags and reloads. A customer with no matching jurisdiction row makes
    ''' FillFromTable fail, so the result is False with mstrError set.
    ''' </summary>
    Public Function LoadObjects(ByVal plngCustomerNumber As Int64) As Boolean

        Try
            'Make sure the requested class data isn't already loaded
            If mlngCustomerNumber = plngCustomerNumber Then
                LoadObjects = mblnObjectLoaded
                Exit Function
            Else
                ' The key is stored before loading, so a failed load is also cached under this
                ' number.
                mlngCustomerNumber = plngCustomerNumber
            End If

            'Initialize these in case we need to load again
            mblnTableLoaded = False
            mblnObjectLoaded = False
            mblnRatesLoaded = False

            ' Exit Function without an assignment leaves the function's default result, False.
            If Not InternalLoadObject() Then Exit Function '(Error string set in InternalLoadObject)
            mblnTableLoaded = True

            ' Only the first row is copied into the fields.
            If Not FillFromTable(0) Then Exit Function '(Error string set in FillFromTable)
            mblnObjectLoaded = True

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Opens a connection from gstrAdminCnn, reads the jurisdiction row into mdtDB and closes the
    ''' connection. Each of the three stages (open, query, load) records mstrError and returns False
    ''' on failure. The query and load stages also write a level 2 log entry.
    ''' </summary>
    Private Function InternalLoadObject() As Boolean

        Dim ConnectionAdmin As SqlClient.SqlConnection
        Dim objAdminCommand As SqlClient.SqlCommand
        Dim readerAdmin As SqlClient.SqlDataReader
        Dim strSQL As String = ""

        ConnectionAdmin = New SqlClient.SqlConnection
        objAdminCommand = New SqlClient.SqlCommand

        Try
            ConnectionAdmin.ConnectionString = gstrAdminCnn
            ' A failure to open returns False here without writing a log entry.
            ConnectionAdmin.Open()
            If ConnectionAdmin.State <> ConnectionState.Open Then
            End If
        Catch oleExc As OleDb.OleDbException
            mstrError = oleExc.Message
            Return False
        Catch insExc As InvalidExpressionException
            mstrError = insExc.Message
            Return False
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
        Try
            mstrError = ""

            strSQL = "SELECT DISTINCT O.*, TJ.* "
            ' The join on ClsID restricts the Object rows to the tax jurisdiction class, and
            ' DISTINCT removes duplicate joined rows.
            strSQL = strSQL & " FROM seltavo.TaxJurisdiction TJ JOIN seltavo.Object O ON (TJ.ObjID = O.ObjID AND O.ClsID = " & LTrim(Str(enumSELTAVOClassID.inteSELTAVOTaxJurisdictionClass)) & ") "
            ' If the customer has no row, or its TaxJurisdictionOID is null, the subquery yields
            ' NULL. The comparison then matches nothing, so mdtDB ends up empty.
            strSQL = strSQL & " WHERE O.objDeleted =0 " & _
                                " and TJ.Objid = (Select TaxJurisdictionOID from seltavo.Customer where num = " & CStr(mlngCustomerNumber) & ") "
            strSQL = strSQL & " ORDER BY TJ.Description "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & CStr(Today))
            End If

            objAdminCommand = New SqlClient.SqlCommand(strSQL, ConnectionAdmin)
            readerAdmin = objAdminCommand.ExecuteReader()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            If mdtDB IsNot Nothing Then
                ' A new DataTable is built instead of loading into the old one, so rows and
                ' columns from a previous customer cannot merge into this result.
                mdtDB = Nothing
            End If
            mdtDB = New DataTable
            mdtDB.Load(readerAdmin)
            ' The reader is closed before the connection, because the connection cannot be closed
            ' cleanly while the reader still holds it.
            readerAdmin.Close()
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            ' Only the success path disposes the connection. The earlier failure paths close it.
            ConnectionAdmin.Close()
            ConnectionAdmin.Dispose()
            ConnectionAdmin = Nothing
            ' Query and load failures above are recorded in mstrError and logged, and return
            ' False before this point.
            Return True
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & CStr(Today) & ": " & mstrError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies one row of mdtDB into the fields. pintRow must be below the row count. An
    ''' out-of-range index, or a call before any load when mdtDB is Nothing, raises an error that is
    ''' caught here, sets mstrError and returns False.
    ''' </summary>
    Public Function FillFromTable(ByVal pintRow As Integer) As Boolean

        Try

            ' An empty result is turned into an error so that callers see False and the message
            ' "No data to fill".
            If Not mdtDB.Rows.Count > 0 Then
                Throw New Exception("No data to fill")
            End If

            'Get the standard data from the row
            minteClassID = mdtDB.Rows(pintRow).Item("ClsID")
            mlngObjectID = mdtDB.Rows(pintRow).Item("ObjID")
            mlngObjectInstance = mdtDB.Rows(pintRow).Item("ObjInstance")
            mdateCreated = mdtDB.Rows(pintRow).Item("ObjCreated")
            mdateModified = mdtDB.Rows(pintRow).Item("ObjModified")

            ' Each flag column is read with Val and compared with intcSELTAVOTrue. Any other
            ' value, including text that Val reads as 0, gives False.
            If Val(mdtDB.Rows(pintRow).Item("ObjValid")) = intcSELTAVOTrue Then
                mblnValid = True
            Else
                mblnValid = False
            End If

            If Val(mdtDB.Rows(pintRow).Item("ObjDeleted")) = intcSELTAVOTrue Then
                mblnDeleted = True
            Else
                mblnDeleted = False
            End If

            If Val(mdtDB.Rows(pintRow).Item("ObjReadOnly")) = intcSELTAVOTrue Then
                mblnReadOnly = True
            Else
                mblnReadOnly = False
            End If

            If mdtDB.Rows(pintRow).Item("ObjInvalidMsg") Is Nothing Then
                mstrInvalidMsg = strcSELTAVONull
            Else
                ' Appending "" turns a database null into an empty string instead of failing the
                ' assignment.
                mstrInvalidMsg = mdtDB.Rows(pintRow).Item("ObjInvalidMsg") & ""
            End If

            'Get the data into local variables from the dataset table

            mstrDescription = mdtDB.Rows(pintRow).Item("Description") & ""
            ' A null authority column maps to lngcSELTAVONull. The state branch of the calculation
            ' tests for a value of at least 1.
            If IsDBNull(mdtDB.Rows(pintRow).Item("StateTaxAuthOID")) Then
                mlngStateTaxAuthOID = lngcSELTAVONull
            Else
                mlngStateTaxAuthOID = Val(mdtDB.Rows(pintRow).Item("StateTaxAuthOID"))
            End If
            If IsDBNull(mdtDB.Rows(pintRow).Item("CountyTaxAuthOID")) Then
                mlngCountyTaxAuthOID = lngcSELTAVONull
            Else
                mlngCountyTaxAuthOID = Val(mdtDB.Rows(pintRow).Item("CountyTaxAuthOID"))
            End If
            If IsDBNull(mdtDB.Rows(pintRow).Item("CityTaxAuthOID")) Then
                mlngCityTaxAuthOID = lngcSELTAVONull
            Else
                mlngCityTaxAuthOID = Val(mdtDB.Rows(pintRow).Item("CityTaxAuthOID"))
            End If
            If IsDBNull(mdtDB.Rows(pintRow).Item("OtherTaxAuthOID")) Then
                mlngOtherTaxAuthOID = lngcSELTAVONull
            Else
                mlngOtherTaxAuthOID = Val(mdtDB.Rows(pintRow).Item("OtherTaxAuthOID"))
            End If
            ' The tax stamp OID is only stored for the lngTaxStampOID property. The calculation
            ' does not use it.
            If IsDBNull(mdtDB.Rows(pintRow).Item("TaxStampOID")) Then
                mlngTaxStampOID = lngcSELTAVONull
            Else
                mlngTaxStampOID = Val(mdtDB.Rows(pintRow).Item("TaxStampOID"))
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the tax for one line through the ByRef outputs. All outputs are zeroed first, so
    ''' each early return leaves clean values. The method returns True with zero tax when the tax
    ''' type has no row for this jurisdiction. It returns False with mstrError when the tax data
    ''' cannot be loaded.
    ''' </summary>
    Public Function CalculateTaxReturnAuthInfo(ByVal plngTaxTypeOID As Int64, _
                                          ByVal plngItemOID As Int64, _
                                          ByVal plngClassOID As Int64, _
                                          ByVal plngCatOID As Int64, _
                                          ByVal pcurUnitPrice As Double, _
                                          ByVal plngQuantity As Int64, _
                                          ByVal pintUnit As Integer, _
                                          ByRef pcurTotalTax As Double, _
                                          ByRef pstrComment As String, _
                                          ByRef pcurUnitTax As Double, _
                                          ByRef pcurStateAuthTax As Double, _
                                          ByRef pcurCountyAuthTax As Double, _
                                          ByRef pcurCityAuthTax As Double, _
                                          ByRef pcurOtherAuthTax As Double) As Boolean

        Dim curCalcTax As Double
        ' Stays at its default of 0 unless CalcAuthorityTax finds a percentage rate. A flat rate
        ' therefore reaches the Case 0 path with a rate of 0, which adds nothing extra.
        Dim intPercentageOf As Integer
        Dim sngTaxRate As Single
        Dim dblTaxBase As Double
        Dim curUnitActCost As Double
        Dim curSeltavoUnitFee As Double
        Dim sngTotalTaxRate As Single = 0.0#
        Dim lngAdjQuantity As Int64

        ' The adjusted quantity, where 0 becomes 1, goes to CalcAuthorityTax for flat rates. The
        ' percentage formulas below use plngQuantity. With quantity 0, a flat rate of 2.50 per
        ' unit still yields 2.50, while a percentage rate yields 0.
        lngAdjQuantity = plngQuantity
        pcurTotalTax = 0
        pstrComment = ""
        pcurUnitTax = 0
        pcurStateAuthTax = 0
        pcurCountyAuthTax = 0
        pcurCityAuthTax = 0
        pcurOtherAuthTax = 0

        Try

            ' Tax data is loaded once per jurisdiction. A failed load leaves mblnRatesLoaded
            ' False, so the next call tries again.
            If Not mblnRatesLoaded Then
                If Not LoadTaxInfo() Then
                    Throw New Exception("Could not load tax rates")
                End If
            End If

            If plngQuantity = 0 Then
                lngAdjQuantity = 1
            End If

            ' The table is scanned in order and the first row whose TaxTypeOID equals the request
            ' is used. Val of ToString turns a null cell into 0.
            Dim intTaxTypeRow As Integer = -1
            For inti As Integer = 0 To mdtTJTypes.Rows.Count - 1
                If Val(mdtTJTypes.Rows(inti).Item("TaxTypeOID").ToString) = plngTaxTypeOID Then
                    intTaxTypeRow = inti
                    Exit For
                End If
            Next
            ' A tax type that is not configured for this jurisdiction is not an error. The method
            ' succeeds and every output stays 0.
            If intTaxTypeRow < 0 Then
                Return True
            End If

            ' Only the value 1 switches an authority on. A null cell reads as 0, which leaves that
            ' authority off.
            Dim intStateApplies As Short = Nothing
            Dim intCountyApplies As Short = Nothing
            Dim intCityApplies As Short = Nothing
            Dim intOtherApplies As Short = Nothing
            intStateApplies = Val(mdtTJTypes.Rows(intTaxTypeRow).Item("StateApplies").ToString)
            intCountyApplies = Val(mdtTJTypes.Rows(intTaxTypeRow).Item("CountyApplies").ToString)
            intCityApplies = Val(mdtTJTypes.Rows(intTaxTypeRow).Item("CityApplies").ToString)
            intOtherApplies = Val(mdtTJTypes.Rows(intTaxTypeRow).Item("OtherApplies").ToString)

            '***************************************************************************
            '* STATE
            '***************************************************************************
            If intStateApplies = 1 Then
                ' The state values are cleared only when the state authority OID is at least 1.
                ' CalcAuthorityTax writes only the output that matches the kind of rate it finds.
                If Me.mlngStateTaxAuthOID >= 1 Then
                    curCalcTax = 0
                    sngTaxRate = 0
                End If

                ' The results come back through ByRef. A flat rate sets curCalcTax, and a
                ' percentage rate sets sngTaxRate and intPercentageOf.
                CalcAuthorityTax(plngTaxTypeOID, Me.mlngStateTaxAuthOID, plngItemOID, plngClassOID, plngCatOID, pcurUnitPrice, lngAdjQuantity, pintUnit, curCalcTax, sngTaxRate, intPercentageOf)

                ' The flat amount goes into the total here. The percentage amount is added in the
                ' Select below.
                pcurTotalTax += curCalcTax
                sngTotalTaxRate += sngTaxRate

                If curCalcTax <> 0 Then
                    If Len(pstrComment) > 0 Then pstrComment &= ", "
                End If
                ' Str gives a positive number a leading space. For example, a 6.5 rate applied to
                ' price produces the text " 6.5 % of price", with ", " in front if a comment
                ' already exists.
                If sngTaxRate <> 0 Then
                    If Len(pstrComment) > 0 Then pstrComment &= ", "
                    Select Case intPercentageOf
                        Case 2 'special percent of act cost
                        Case 0 'unit price
                            pstrComment &= Str(sngTaxRate) & " % of price"
                        Case 1 'std act cost
                            pstrComment &= Str(sngTaxRate) & " % of act cost (" & Format(dblTaxBase, "######0.00") & ")"
                    End Select
                End If
                ' Worked example for Case 0: a unit price of 10.00, a quantity of 3 and a 6.5
                ' percent rate give 10 × 3 × 6.5 / 100 = 1.95, which is added to both the state
                ' amount and the total. For a flat rate of 0.25 and quantity 3, curCalcTax is
                ' 0.75. That amount went into the total above and reaches the state amount here
                ' through Case 0, with a rate of 0.
                Select Case intPercentageOf
                    Case 0 'unit price
                        pcurStateAuthTax += curCalcTax + pcurUnitPrice * plngQuantity * sngTaxRate / 100.0#
                        pcurTotalTax += pcurUnitPrice * plngQuantity * sngTaxRate / 100.0#
                    Case 1 'std act cost
                        pcurStateAuthTax += curCalcTax + curUnitActCost * sngTaxRate / 100.0#
                        pcurTotalTax += curUnitActCost * sngTaxRate / 100.0#
                    Case 2 'special act cost
                        pcurStateAuthTax += curCalcTax + curSeltavoUnitFee * plngQuantity * sngTaxRate / 100.0#
                        pcurTotalTax += curSeltavoUnitFee * plngQuantity * sngTaxRate / 100.0#
                End Select
            End If

            '***************************************************************************
            '* COUNTY
            '***************************************************************************
            If intCountyApplies = 1 Then

            End If

            '***************************************************************************
            '* CITY
            '***************************************************************************
            If intCityApplies = 1 Then

            End If

            '***************************************************************************
            '* OTHER
            '***************************************************************************
            If intOtherApplies = 1 Then

            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Finds the rate row for one tax type and one authority, then returns either a flat amount in
    ''' pcurTax or a percentage in psngTaxRate and pintPercentageOf. Outputs that do not apply are
    ''' not written. It returns True without writing anything when no grouping matches.
    ''' </summary>
    Private Function CalcAuthorityTax(ByVal plngTaxTypeOID As Int64, _
                                     ByVal plngTaxAuthOID As Int64, _
                                     ByVal plngItemOID As Int64, _
                                     ByVal plngClassOID As Int64, _
                                     ByVal plngCatOID As Int64, _
                                     ByVal pcurUnitPrice As Double, _
                                     ByVal plngQuantity As Int64, _
                                     ByVal pintUnit As Integer, _
                                     ByRef pcurTax As Double, _
                                     ByRef psngTaxRate As Single, _
                                     ByRef pintPercentageOf As Integer) As Boolean

        Dim blnDone As Boolean
        Dim shortGroupingCID As Short
        Dim lngGroupingOID As Int64
        Dim curRatePer As Double
        Dim shortRateType As Short
        Dim dblRate As Double
        Dim shortRateUnit As Short
        Dim shortPercentageOf As Short
        Dim intTaxRateRow As Integer
        Dim dtTaxRates As DataTable
        Dim i As Short
        Dim strError As String

        Try

            ' This local strError hides the property of the same name. It collects a trace of the
            ' inputs and of the chosen row for Debug.WriteLine, which only produces output in
            ' debug builds.
            strError = "Input Parameters" & vbNewLine
            strError &= "***TaxTypeOID: " & plngTaxTypeOID & vbNewLine
            strError &= "***TaxAuthOID: " & plngTaxAuthOID & vbNewLine
            strError &= "***ItemOID:    " & plngItemOID & vbNewLine
            strError &= "***ClassOID:   " & plngClassOID & vbNewLine
            strError &= "***CatOID:     " & plngCatOID & vbNewLine
            strError &= "***UnitPrice:  " & pcurUnitPrice & vbNewLine
            strError &= "***Quantity:   " & plngQuantity & vbNewLine
            strError &= "***Unit:       " & pintUnit & vbNewLine
            strError &= "***Tax:        " & pcurTax & vbNewLine
            strError &= "***TaxRate:    " & psngTaxRate & vbNewLine
            strError &= "***PercentOf:  " & pintPercentageOf & vbNewLine
            strError &= vbNewLine

            blnDone = False
            shortGroupingCID = 0
            lngGroupingOID = 0
            curRatePer = 0
            ' -1 means no rate row has been chosen yet.
            intTaxRateRow = -1
            dtTaxRates = New DataTable

            strError &= "Tax Rates" & vbNewLine
            ' CopyToDataTable throws when no rows match the filter. In that case the catch sets
            ' mstrError and returns False, and the caller's outputs keep their earlier values.
            dtTaxRates = mdtTJRates.Select("TaxTypeOID = " & plngTaxTypeOID & " and TaxAuthorityOID = " & plngTaxAuthOID & " ").CopyToDataTable
            For i = 0 To dtTaxRates.Rows.Count - 1
                shortGroupingCID = Val(dtTaxRates.Rows(i).Item("GroupingCID").ToString)
                lngGroupingOID = Val(dtTaxRates.Rows(i).Item("GroupingOID").ToString)

                ' The first row in rate-query order that matches wins. GroupingCID 2 must match
                ' the item OID, 4 the class OID and 3 the category OID, and any other value
                ' matches without a check. For example, with rows (2, OID 55) then (0, any) and
                ' item 77, the first row is skipped and the second is used.
                Select Case shortGroupingCID
                    Case 2
                        If lngGroupingOID = plngItemOID Then
                            intTaxRateRow = i
                            blnDone = True
                            Exit For
                        End If
                    Case 4
                        If lngGroupingOID = plngClassOID Then
                            intTaxRateRow = i
                            blnDone = True
                            Exit For
                        End If
                    Case 3
                        If lngGroupingOID = plngCatOID Then
                            intTaxRateRow = i
                            blnDone = True
                            Exit For
                        End If
                    Case Else
                        intTaxRateRow = i
                        blnDone = True
                        Exit For
                End Select
            Next

            ' When no grouping matches, the result is True and no output is touched, so the
            ' caller's zeroed values stand.
            If blnDone = False Then
                CalcAuthorityTax = True
                Exit Function
            End If

            strError &= "***GroupingCID:  " & dtTaxRates.Rows(intTaxRateRow).Item("GroupingCID").ToString & vbNewLine
            strError &= "***GroupingOID:  " & dtTaxRates.Rows(intTaxRateRow).Item("GroupingOID").ToString & vbNewLine
            strError &= "***RateType:     " & dtTaxRates.Rows(intTaxRateRow).Item("RateType").ToString & vbNewLine
            strError &= "***Rate:         " & dtTaxRates.Rows(intTaxRateRow).Item("Rate").ToString & vbNewLine
            strError &= "***RateUnit:     " & dtTaxRates.Rows(intTaxRateRow).Item("RateUnit").ToString & vbNewLine
            strError &= "***Priority:     " & dtTaxRates.Rows(intTaxRateRow).Item("Priority").ToString & vbNewLine
            strError &= "***PercentageOf: " & dtTaxRates.Rows(intTaxRateRow).Item("PercentageOf").ToString & vbNewLine
            System.Diagnostics.Debug.WriteLine(strError)
            strError = ""

            ' RateType 0 is handled as a flat amount per unit. Any other RateType is handled as a
            ' percentage.
            shortRateType = Val(dtTaxRates.Rows(intTaxRateRow).Item("RateType").ToString)
            ' Rate is held as a Double, so a fractional rate such as 6.5 keeps its fraction.
            dblRate = Val(dtTaxRates.Rows(intTaxRateRow).Item("Rate").ToString)
            shortRateUnit = Val(dtTaxRates.Rows(intTaxRateRow).Item("RateUnit").ToString)
            shortPercentageOf = Val(dtTaxRates.Rows(intTaxRateRow).Item("PercentageOf").ToString)

            If shortRateType = 0 Then
                curRatePer = dblRate

                ' When the rate's unit differs from the requested unit, the rate is only rounded
                ' to two decimals through FormatNumber, for example 1.234 becomes 1.23. The string
                ' is converted back to a number implicitly under Option Strict Off.
                If shortRateUnit <> pintUnit Then
                    curRatePer = FormatNumber(curRatePer, 2)
                End If

                ' The amount is the rate times the quantity passed in, for example 0.25 × 4 =
                ' 1.00.
                pcurTax = curRatePer * plngQuantity
            Else
                ' The Double rate is narrowed to Single for the caller, and pcurTax is left
                ' unchanged on this path.
                psngTaxRate = dblRate
                pintPercentageOf = shortPercentageOf
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Private Function InternalCalculateAvgUnitActualCost() As Boolean
        Try


            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the types first and then the rates. An empty type table counts as loaded without
    ''' querying rates, because no tax type can then be found. If either query fails, the flag stays
    ''' False and the method returns False.
    ''' </summary>
    Private Function LoadTaxInfo() As Boolean

        Try

            If Not mblnRatesLoaded Then
                If InternalLoadTaxInfo() Then
                    If mdtTJTypes.Rows.Count = 0 Then
                        mblnRatesLoaded = True
                    ElseIf InternalLoadTaxRates() Then
                        mblnRatesLoaded = True
                    End If
                End If
            End If

            Return mblnRatesLoaded

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads this jurisdiction's tax type rows into mdtTJTypes. It follows the same open, query,
    ''' load and close stages as InternalLoadObject, with the same error reporting.
    ''' </summary>
    Private Function InternalLoadTaxInfo() As Boolean

        Dim ConnectionAdmin As SqlClient.SqlConnection
        Dim objAdminCommand As SqlClient.SqlCommand
        Dim readerAdmin As SqlClient.SqlDataReader
        Dim strSQL As String = ""

        ConnectionAdmin = New SqlClient.SqlConnection
        objAdminCommand = New SqlClient.SqlCommand

        Try
            ConnectionAdmin.ConnectionString = gstrAdminCnn
            ConnectionAdmin.Open()
            If ConnectionAdmin.State <> ConnectionState.Open Then
            End If
        Catch oleExc As OleDb.OleDbException
            mstrError = oleExc.Message
            Return False
        Catch insExc As InvalidExpressionException
            mstrError = insExc.Message
            Return False
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
        Try
            mstrError = ""

            strSQL = "SELECT DISTINCT O.*, TJ.* "
            strSQL = strSQL & " FROM seltavo.TaxJurisdictionType TJ JOIN seltavo.Object O ON (TJ.ObjID = O.ObjID AND O.ClsID = " & LTrim(Str(enumSELTAVOClassID.inteSELTAVOTaxJurisdictionTypeClass)) & ") "
            ' The key is mlngObjectID from FillFromTable. Before a fill it still holds
            ' lngcSELTAVONull, so no type rows can match.
            strSQL = strSQL & " WHERE O.objDeleted =0 " & _
                                " and TJ.TaxJurisdictionOID = " & CStr(mlngObjectID) & " "
            strSQL = strSQL & " ORDER BY TJ.TaxTypeOID "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & CStr(Today))
            End If

            objAdminCommand = New SqlClient.SqlCommand(strSQL, ConnectionAdmin)
            readerAdmin = objAdminCommand.ExecuteReader()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            If mdtTJTypes IsNot Nothing Then
                mdtTJTypes = Nothing
            End If
            ' A new table is built for each load, so type rows from a previous jurisdiction do not
            ' mix in.
            mdtTJTypes = New DataTable
            mdtTJTypes.Load(readerAdmin)
            readerAdmin.Close()
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            ConnectionAdmin.Close()
            ConnectionAdmin.Dispose()
            ConnectionAdmin = Nothing
            Return True
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & CStr(Today) & ": " & mstrError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads every rate row belonging to any of this jurisdiction's four authorities into
    ''' mdtTJRates. It uses the same stages and error reporting as the other loaders.
    ''' </summary>
    Private Function InternalLoadTaxRates() As Boolean

        Dim ConnectionAdmin As SqlClient.SqlConnection
        Dim objAdminCommand As SqlClient.SqlCommand
        Dim readerAdmin As SqlClient.SqlDataReader
        Dim strSQL As String = ""

        ConnectionAdmin = New SqlClient.SqlConnection
        objAdminCommand = New SqlClient.SqlCommand

        Try
            ConnectionAdmin.ConnectionString = gstrAdminCnn
            ConnectionAdmin.Open()
            If ConnectionAdmin.State <> ConnectionState.Open Then
            End If
        Catch oleExc As OleDb.OleDbException
            mstrError = oleExc.Message
            Return False
        Catch insExc As InvalidExpressionException
            mstrError = insExc.Message
            Return False
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
        Try
            mstrError = ""

            strSQL = "SELECT DISTINCT O.*, TR.* "
            strSQL = strSQL & " FROM seltavo.TaxRate TR JOIN seltavo.Object O ON (TR.ObjID = O.ObjID AND O.ClsID = " & LTrim(Str(enumSELTAVOClassID.inteSELTAVOTaxRateClass)) & ") "
            ' The four authority OIDs come from FillFromTable. An authority left as lngcSELTAVONull is
            ' still placed in the filter as that value.
            strSQL = strSQL & " WHERE O.objDeleted =0 and ( TR.TaxAuthorityOID = " & LTrim(Str(mlngStateTaxAuthOID)) & " "
            strSQL = strSQL & " OR TR.TaxAuthorityOID = " & LTrim(Str(mlngCountyTaxAuthOID)) & " "
            strSQL = strSQL & " OR TR.TaxAuthorityOID = " & LTrim(Str(mlngCityTaxAuthOID)) & " "
            strSQL = strSQL & " OR TR.TaxAuthorityOID = " & LTrim(Str(mlngOtherTaxAuthOID)) & ") "
            ' This ordering is the precedence that CalcAuthorityTax relies on when it takes the
            ' first matching grouping row.
            strSQL = strSQL & " ORDER BY TR.TaxTypeOID, TR.TaxAuthorityOID, TR.Priority, TR.GroupingOID "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & CStr(Today))
            End If

            objAdminCommand = New SqlClient.SqlCommand(strSQL, ConnectionAdmin)
            readerAdmin = objAdminCommand.ExecuteReader()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            If mdtTJRates IsNot Nothing Then
                mdtTJRates = Nothing
            End If
            mdtTJRates = New DataTable
            mdtTJRates.Load(readerAdmin)
            readerAdmin.Close()
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & CStr(Today) & ": " & mstrError)
            ConnectionAdmin.Close()
            Return False
        End Try

        Try
            ' The connection is released only after the reader has been fully loaded into
            ' mdtTJRates.
            ConnectionAdmin.Close()
            ConnectionAdmin.Dispose()
            ConnectionAdmin = Nothing
            Return True
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & CStr(Today) & ": " & mstrError)
            Return False
        End Try

    End Function

End Class
