' Builds the customer price file: for each customer in scope, every selling item with its four
' unit prices and its retail price, written as comma-separated lines to the path from objSettings,
' then zipped and published. CreateAndPublish runs LoadDBPrice, which queries customer-item rows;
' UpdatePrices then reprices them through clsSELTAVOPrice and writes each row with
' CreatePriceFileRow. CreateAndPublishV2 runs LoadDBPriceV2 instead, which walks the customers,
' reloads the item rows with LoadDBPriceLPCV2, and lets UpdatePricesV2 either reprice them or copy
' a template block built from strFileLine lines. Both paths read the scope from intPriceType and
' strPriceNumber, which setFileName derives from a file name, and both report through mstrError,
' the log and the progress events. The remaining methods clear files, export a grid as fixed-width
' or separated text, and record the exported file's date and size.
Option Strict Off
Option Explicit On

Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.IO
Imports Microsoft.VisualBasic
Imports VELVEVO


Public Class clsSLPrice
    ''' <summary>
    ''' Holds the last failure text. Several loaders clear it before their query, and each caught
    ''' exception overwrites it, so after a run it usually shows only the latest problem;
    ''' CreateAndPublish instead gathers several messages into it.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' Informational text set by the price-type checks and by CreateAndPublish when the file is
    ''' still current; nothing in this class clears it, so it keeps the last value written.
    ''' </summary>
    Private mstrMessage As String = ""

    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property
    Public Property strMessage() As String
        Get
            strMessage = mstrMessage
        End Get
        Set(ByVal value As String)
            mstrMessage = value
        End Set
    End Property
    ''' <summary>
    ''' Progress events. UpdateCustomer carries either a customer number, turned into text under
    ''' Option Strict Off, or a status line such as the zip and publish steps of CreateAndPublishV2.
    ''' UpdateCustomerItem fires when an item is loaded for repricing.
    ''' </summary>
    Public Event UpdateCustomer(ByVal pstrCustomer As String)
    Public Event UpdateCustomerItem(ByVal pstrCustomer As String, ByVal pstrItem As String)
    ''' <summary>
    ''' Cancel flag read after each written row. When it is True, UpdatePrices ends its row loop and
    ''' returns True, and UpdatePricesV2 stops reading rows for the current customer but still
    ''' appends the lines it has built.
    ''' </summary>
    Private mblnCancelUpdate As Boolean = False
    Property blnCancelUpdate() As Boolean
        Get
            blnCancelUpdate = mblnCancelUpdate
        End Get
        Set(ByVal value As Boolean)
            mblnCancelUpdate = value
        End Set
    End Property
    ''' <summary>
    ''' Read once, when the object is built, so objSettings must be ready before construction; a
    ''' later change to the import path is not seen by the directory checks in CreatePriceFile,
    ''' ClearFile and ClearFileNoCreate.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath

    ''' <summary>
    ''' Name and full path both come from objSettings on every read; strPathFile is the file the row
    ''' writers create and append to, and the one the publish steps send.
    ''' </summary>
    ReadOnly Property strFilename() As String
        Get
            strFilename = objSettings.strPriceFilename
        End Get
    End Property
    ReadOnly Property strPathFile() As String
        Get
            strPathFile = objSettings.strPricePathFile
        End Get
    End Property
    ''' <summary>
    ''' Splits the new name at its dots, keeps the first two parts as name and extension, and stores
    ''' both in objSettings. It then derives the pricing scope: the name minus its first character
    ''' becomes strPriceNumber; a leading C gives type 2, a number of 999 gives type 0, and anything
    ''' else gives type 1. Example: C1234.PRC gives 1234 and type 2, R999.PRC gives 999 and type 0,
    ''' R105.PRC gives 105 and type 1.
    ''' </summary>
    Function setFileName(ByVal pstrNewPriceFilename As String) As Boolean

        Try
            Dim strFile As String = ""
            Dim strExtension As String = ""
            Try
                strFile = pstrNewPriceFilename.Split(".")(0)
                strExtension = "." & pstrNewPriceFilename.Split(".")(1)

            Catch ex As Exception
                ' Reached when the name has no dot, because index 1 of the split is then missing.
                ' The whole name is kept and .PRC is assumed, and the message stays in mstrError
                ' even though the method can still return True.
                mstrError = ex.Message
                strFile = pstrNewPriceFilename
                strExtension = ".PRC"
            End Try

            objSettings.strImportPriceFile = strFile
            objSettings.strImportPriceFileExt = strExtension
            ' Takes every character after the first, measured on the trimmed length. An empty name
            ' makes the length -1 here, which throws and sends the method to its False result
            ' after objSettings was already updated.
            strPriceNumber = strFile.Substring(1, strFile.Trim.Length - 1)
            ' The C test runs first, so a name like C999 is type 2 with number 999, not type 0.
            If strFile.StartsWith("C") Then
                mintPriceType = 2
            ElseIf strPriceNumber = "999" Then
                mintPriceType = 0
            Else
                mintPriceType = 1
            End If
            setFileName = True

        Catch ex As Exception
            setFileName = False
        End Try

    End Function

    ''' <summary>
    ''' 0 prices every customer, 1 limits pricing to one sales rep code, and 2 limits it to one
    ''' customer number. Any other value only puts a warning in strMessage and is then priced like
    ''' 0, in the SQL loaders and in UpdatePricesV2 alike.
    ''' </summary>
    Public Property intPriceType() As Integer
        Get
            intPriceType = mintPriceType
        End Get
        Set(ByVal value As Integer)
            mintPriceType = value
        End Set
    End Property
    Private mintPriceType As Integer = 0

    Public Property strPriceNumber() As String
        Get
            strPriceNumber = mstrPriceNumber
        End Get
        Set(ByVal value As String)
            mstrPriceNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Default scope value used when setFileName has not run; it is read as a rep code or as a
    ''' customer number depending on intPriceType.
    ''' </summary>
    Private mstrPriceNumber As String = "100"

    Public Property dtPrice() As DataTable
        Get
            dtPrice = mdtPrice
        End Get
        Set(ByVal value As DataTable)
            mdtPrice = value
        End Set
    End Property
    Private mdtPrice As New DataTable

    'version 2

    ReadOnly Property intDBCountV2() As Integer
        Get
            ' Creating an empty table on first read makes the count 0 before LoadDBPriceLPCV2 has
            ' run, instead of failing on Nothing.
            If mdtDBPriceV2 Is Nothing Then
                mdtDBPriceV2 = New DataTable
            End If
            intDBCountV2 = mdtDBPriceV2.Rows.Count

        End Get
    End Property
    ReadOnly Property dtDBPriceV2() As DataTable
        Get
            ' Returns Nothing until LoadDBPriceLPCV2 has run once; after that it holds the rows of
            ' the most recent call, which is repeated for every active customer.
            dtDBPriceV2 = mdtDBPriceV2

        End Get
    End Property
    ReadOnly Property intPriceChangesV2() As Integer
        Get
            ' Set only when the first-customer flag is passed to UpdatePricesV2, so it counts the
            ' changes found while repricing that one customer.
            intPriceChangesV2 = mintPriceChangesV2
        End Get
    End Property

    ''' <summary>
    ''' Walks every customer object and skips deleted and inactive ones with a log line. For each
    ''' remaining customer it reloads the item rows and calls UpdatePricesV2, which applies the
    ''' price-type filter and appends that customer's lines to the price file. Failures for one
    ''' customer are only logged. The result is False only when the customer list cannot be read or
    ''' an exception escapes the loop. The file is not cleared here; the first priced customer
    ''' truncates it.
    ''' </summary>
    Function LoadDBPriceV2() As Boolean
        ' This function will load the 
        Dim blnFirstCust As Boolean = True

        Dim objCustList As New clsSELTAVOCustomers
        Dim objCust As clsSELTAVOCustomer
        Try

            With objCustList
                If Not .GetObjects() Then
                    Throw New Exception("Couldn't get customers: ")
                End If

                blnFirstCust = True
                For Each objCust In objCustList
                    ' Deleted and inactive customers are skipped before any query runs for them,
                    ' and no progress event is raised for them.
                    If objCust.isDeleted Then
                        gclsSLSettings.WriteToLogFile("...deleted skipped: " & objCust.lngNum)
                        Continue For
                    ElseIf Not objCust.blnCustomerStatus Then
                        gclsSLSettings.WriteToLogFile("...inactive skipped: " & objCust.lngNum)
                        Continue For
                    End If
                    gclsSLSettings.WriteToLogFile("Customer: " & objCust.lngNum & " - " & Now.Date)
                    ' Only a customer that is priced on its own reads these rows, but the query
                    ' still runs once per customer. A failure here is only logged, and pricing
                    ' goes ahead.
                    If Not LoadDBPriceLPCV2(objCust.lngNum) Then
                        gclsSLSettings.WriteToLogFile("...load price failed: " & objCust.lngNum)
                    End If
                    ' UpdatePricesV2 returns False for a customer the price type filters out, so
                    ' blnFirstCust stays True until a customer is actually priced. That customer's
                    ' lines become the template for later ones with its pricing group and tax
                    ' jurisdiction.
                    If Not UpdatePricesV2(objCust, blnFirstCust) Then
                        gclsSLSettings.WriteToLogFile("...update price failed: " & objCust.lngNum)
                    Else
                        blnFirstCust = False
                    End If
                    ' Raised for every active customer that gets this far, whether it was priced,
                    ' filtered out or failed, on top of the event UpdatePricesV2 raises when it
                    ' starts.
                    RaiseEvent UpdateCustomer(objCust.lngNum)
                Next
            End With

            Return True

        Catch ex As Exception
            ' Only failures outside the per-customer calls reach here, such as GetObjects failing
            ' or an exception thrown by a handler of one of the raised events.
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile("***: " & Today & ": " & strError)
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Replaces mdtDBPriceV2 with one row per selling, non-deleted item whose number is shorter
    ''' than seven characters. CustNum is fixed to the given customer, and each sellable unit's
    ''' price is converted from the list price of the standard sell unit. Each stage (open, query,
    ''' load, close) catches and logs its own failure and later stages still run, so the result is
    ''' True whenever the close succeeds; look at mstrError or the row count for earlier failures.
    ''' </summary>
    Function LoadDBPriceLPCV2(ByVal plngCustNum As Long) As Boolean
        'Purpose:   Load the customer details
        Dim SQL As String = ""
        Dim cnADO As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdOLD As New SqlClient.SqlCommand
        Dim dtrPrice As SqlClient.SqlDataReader

        Dim strCust As String = ""
        Dim strItem As String = ""

        'Open the Admin Connection
        Try

            ' gstrAdminCnn must hold a SQL Server connection string. A failure here is logged, and
            ' the query below then fails on the closed connection.
            cnADO.ConnectionString = gstrAdminCnn
            cnADO.Open()
            If cnADO.State <> ConnectionState.Open Then
            End If
        Catch excpt As OleDb.OleDbException
        Catch excpt As InvalidExpressionException
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile("Problem opening SQL connection: " & Today & ": " & strError)
        End Try

        Try
            mstrError = ""
            ' The customer number goes into the SELECT as a literal column, so every row carries
            ' it while the set of items does not depend on the customer.
            SQL = " select " & plngCustNum.ToString & " as CustNum, I.Num as ItemNum, I.StdSellUnit "
            ' Each Un column turns the list price, which is per standard sell unit, into the price
            ' of unit n using the unit multipliers; it is 0 when unit n is not sellable or a
            ' factor is null. Example: standard unit 2, list price 12, unit2Multiplier 6,
            ' unit3Multiplier 4 and unit4Multiplier 2 give U1 12/6 = 2, U2 12, U3 12*4 = 48 and U4
            ' 12*4*2 = 96.
            SQL &= " , isnull((case I.Unit1Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice when 2 then i.listprice/i.unit2Multiplier when 3 then i.listprice/(i.unit2Multiplier*i.unit3Multiplier) when 4 then i.listprice/(i.unit2Multiplier*i.unit3Multiplier*i.unit4Multiplier) end),0) else 0.00 end),0) as U1Price "
            SQL &= " , isnull((case I.Unit2Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier when 2 then i.listprice when 3 then i.listprice/i.unit3Multiplier when 4 then i.listprice/(i.unit3Multiplier*i.unit4Multiplier) end),0) else 0.00 end),0)  as U2Price "
            SQL &= " , isnull((case I.Unit3Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier*i.unit3Multiplier when 2 then i.listprice*i.unit3Multiplier when 3 then i.listprice when 4 then i.listprice/i.unit4Multiplier end),0) else 0.00 end),0) as U3Price "
            SQL &= " , isnull((case I.Unit4Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier*i.unit3Multiplier*i.unit4Multiplier when 2 then i.listprice*i.unit3Multiplier*i.unit4Multiplier when 3 then i.listprice*i.unit4Multiplier when 4 then i.listprice end),0) else 0.00 end),0) as U4Price "
            SQL &= " , isnull(i.unit1msrp, 0) as U1Retail "
            ' Only items whose object row exists and is not deleted are kept; the length test
            ' keeps item numbers to six characters or fewer, the width they are zero-padded to in
            ' the file.
            SQL &= " from seltavo.item I join seltavo.object IO on (IO.clsid = 2 and IO.objid = I.objid and Io.objdeleted=0) "
            SQL &= " where I.sellingStatus = 1 and len(I.num) < 7 "
            ' CustNum is constant here, so the rows, and the lines UpdatePricesV2 writes, come out
            ' sorted by Itemnum.
            SQL &= " order by Custnum, Itemnum "

            If SQL.Trim.Length() = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            cmd = New SqlClient.SqlCommand(SQL, cnADO)
            dtrPrice = cmd.ExecuteReader
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile("Problem with SQL reader: " & Today & ": " & strError)
        End Try

        ' Set the price datatable object
        Try
            ' The table is rebuilt on every call, so when LoadDBPriceV2 finishes it holds the rows
            ' loaded for the last active customer. If the reader was never created, Load throws
            ' and the table stays empty.
            If Not mdtDBPriceV2 Is Nothing Then
                mdtDBPriceV2 = Nothing
            End If
            mdtDBPriceV2 = New DataTable
            mdtDBPriceV2.Load(dtrPrice)
            dtrPrice.Close()
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile("Problem loading datatable: " & Today & ": " & strError)
        End Try

        Try
            ' This close also runs after a failed open; the True returned here reflects only this
            ' step.
            cnADO.Close()
            cnADO.Dispose()
            cnADO = Nothing
            Return True
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile("Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    Dim mdtDBPriceV2 As DataTable
    Dim mintDBCountV2 As Integer
    Dim mintPriceChangesV2 As Integer
    ''' <summary>
    ''' Lines built for the current customer; cleared after each append so nothing carries into the
    ''' next customer.
    ''' </summary>
    Dim mstrCustItems As String = ""
    ''' <summary>
    ''' Template shared across UpdatePricesV2 calls in one LoadDBPriceV2 run. It holds the first
    ''' priced customer's lines with that customer's number swapped for 000000; the next two fields
    ''' keep that customer's number and its pricing group code and tax jurisdiction text joined by a
    ''' bar.
    ''' </summary>
    Dim mstrFirstCustItems As String = ""
    Dim mlngFirstCustNum As Long = 0
    Dim mstrFirstCustPricing As String = ""

    ''' <summary>
    ''' Prices one customer for the V2 file and needs mdtDBPriceV2 to be loaded first. The price
    ''' type decides whether the customer is in scope, and the result is False when it is not. A
    ''' customer whose pricing group and tax jurisdiction match the first priced customer reuses
    ''' that customer's lines; any other customer is repriced item by item with clsSELTAVOPrice. The
    ''' lines are appended to strPathFile, and for the first priced customer they are also kept as
    ''' the template.
    ''' </summary>
    Function UpdatePricesV2(ByVal pobjCust As VELVEVO.clsSELTAVOCustomer, ByVal pblnFirstCust As Boolean) As Boolean
        Dim objItem As New clsSELTAVOItem
        Dim objPrice As New clsSELTAVOPrice

        Dim lngCust As Long = 0
        Dim lngItem As Long = 0
        Dim intSSU As Integer = 0

        Dim curU1Price As Single = 0, curU2Price As Single = 0
        Dim curU3Price As Single = 0, curU4Price As Single = 0
        Dim curU1Retail As Single = 0
        Dim intRowID As Integer = 0

        Dim blnPriceChange As Boolean
        Try
            ' Reset for every customer and counted only when it is priced on its own, so it
            ' reflects the last customer handled and is 0 unless that customer was priced.
            mintPriceChanges = 0
            ' Raised before the scope check, so listeners also see customers the filter then
            ' leaves out.
            RaiseEvent UpdateCustomer(pobjCust.lngNum)

            ' Exit Function below leaves the result False, which LoadDBPriceV2 reads as not
            ' priced, so its first-customer flag is unchanged. Case 0 and any unknown type fall
            ' through and price the customer.
            Select Case intPriceType
                'All customers
                Case 0
                Case 1 'salesrep
                    ' For type 1 with number 999 only customers of the Misc rep are priced here,
                    ' while the SQL in LoadDBPrice and LoadDBPriceLPC also accepts a rep coded
                    ' 999.
                    If strPriceNumber = "999" Then
                        If pobjCust.objSalesRep.strCode = "Misc" Then
                        Else
                            Exit Function
                        End If
                    Else
                        If pobjCust.objSalesRep.strCode = strPriceNumber Then
                        Else
                            Exit Function
                        End If
                    End If
                Case 2 'specific customer
                    ' Option Strict Off compares the Long with the string, so price number 1234
                    ' matches customer 1234; a non-numeric number throws, and the customer ends in
                    ' the outer Catch with False.
                    If pobjCust.lngNum = strPriceNumber Then
                    Else
                        Exit Function
                    End If
                Case Else
                    mstrMessage = "WARNING: not a valid type"
            End Select
            ' this is so we can reuse existing object
            If Not objPrice Is Nothing Then
                ' A fresh price object for each customer keeps one customer's settings from
                ' carrying into the next.
                objPrice = Nothing
            End If
            objPrice = New clsSELTAVOPrice
            objPrice.objCustomer = pobjCust
            objPrice.objPricingGroup = pobjCust.objPricingGroup
            objPrice.objTaxJurisdiction = pobjCust.objTaxJurisdiction

            lngCust = pobjCust.lngNum
            ' Customers after the first that share its pricing group and tax jurisdiction are not
            ' priced again. They get the template lines with 000000 swapped for their own padded
            ' number. Any other customer is priced on its own.
            Dim strPricing As String = pobjCust.objPricingGroup.strCode & "|" & pobjCust.objTaxJurisdiction.strDescription
            If Not pblnFirstCust AndAlso strPricing = mstrFirstCustPricing Then
                ' we can speed this up by doing the replace and not looping through the same items for different customer numbers
                mstrCustItems = mstrFirstCustItems.Replace("000000", lngCust.ToString.PadLeft(6, "0"))
            Else
                mstrCustItems = ""
                ' The padded text is converted back into the Long field, so 1234 is stored as 1234
                ' and the padding is added again where the template swap uses it.
                mlngFirstCustNum = lngCust.ToString.PadLeft(6, "0")
                ' Every row of the item table is used for this customer; the row's CustNum is
                ' ignored and lngCust is written instead.
                For Each dtrPrices As DataRow In mdtDBPriceV2.Rows
                    lngItem = dtrPrices.Item("ItemNum")
                    intSSU = dtrPrices.Item("StdSellUnit") 'This is to determine which unit price to use
                    ' Items that cannot be loaded are left out of this customer's block and do not
                    ' use up a row number.
                    If Not objItem.GetObject(lngItem) Then
                        Continue For
                    End If
                    ' Raised for every row, because V2 loads the item again for each row instead
                    ' of caching it.
                    RaiseEvent UpdateCustomerItem(pobjCust.lngNum, objItem.lngNum)
                    With objPrice
                        .objItem = objItem
                        .blnNoTaxStamp = False
                        .intUnit = intSSU
                        .lngQuantity = 1
                        .dateOfSale = Now
                    End With
                    curU1Price = dtrPrices.Item("U1Price")
                    curU2Price = dtrPrices.Item("U2Price")
                    curU3Price = dtrPrices.Item("U3Price")
                    curU4Price = dtrPrices.Item("U4Price")
                    ' Retail comes from the MSRP of the item's first unit rather than from the
                    ' U1Retail column, and a negative value becomes 0, which the line builder then
                    ' leaves blank.
                    curU1Retail = objItem.get_objUnit(0).curMSRP
                    If curU1Retail < 0 Then curU1Retail = 0

                    blnPriceChange = False
                    ' Each unit with a positive query price is repriced through GetPrice at
                    ' quantity 1. An equal result keeps the value; a different one replaces it and
                    ' adds to mintPriceChanges; a failed GetPrice gives 0, which leaves that field
                    ' empty. Units the query priced at 0 are not sent to GetPrice.
                    If curU1Price > 0 Then
                        objPrice.intUnit = 1
                        ' Only unit 1 wraps GetPrice in its own Try. An exception for units 2 to 4
                        ' ends this customer in the outer Catch, and the lines built so far are
                        ' not written.
                        Try
                            If objPrice.GetPrice Then
                                If curU1Price = objPrice.curFinalTotalPrice Then
                                Else
                                    mintPriceChanges += 1
                                    blnPriceChange = True
                                    curU1Price = objPrice.curFinalTotalPrice
                                End If
                            Else
                                curU1Price = 0
                            End If
                        Catch ex As Exception
                            curU1Price = 0
                        End Try
                    End If
                    If curU2Price > 0 Then
                        objPrice.intUnit = 2
                        If objPrice.GetPrice Then
                            If curU2Price = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                curU2Price = objPrice.curFinalTotalPrice
                            End If
                        Else
                            curU2Price = 0
                        End If
                    End If
                    If curU3Price > 0 Then
                        objPrice.intUnit = 3
                        If objPrice.GetPrice Then
                            If curU3Price = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                curU3Price = objPrice.curFinalTotalPrice
                            End If
                        Else
                            curU3Price = 0
                        End If
                    End If
                    If curU4Price > 0 Then
                        objPrice.intUnit = 4
                        If objPrice.GetPrice Then
                            If curU4Price = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                curU4Price = objPrice.curFinalTotalPrice
                            End If
                        Else
                            curU4Price = 0
                        End If
                    End If
                    ' The first priced customer truncates the price file before its first line, so
                    ' each run starts a new file with a blank first line; later customers only
                    ' append.
                    If pblnFirstCust And intRowID = 0 Then
                        ' touch the file
                        Using sw As StreamWriter = File.CreateText(strPathFile)
                            sw.WriteLine("")
                        End Using
                    End If

                    ' strFileLine ends each line with a newline, so after the WriteLine below each
                    ' customer's block is followed by one empty line.
                    mstrCustItems &= strFileLine(intRowID, lngCust, lngItem, intSSU, curU1Price, curU2Price, curU3Price, curU4Price, curU1Retail)

                    intRowID += 1
                    If blnCancelUpdate Then
                        Exit For
                    End If
                Next
            End If

            ' One append per customer; a locked file throws into the outer Catch, and the customer
            ' returns False.
            Using sw As StreamWriter = File.AppendText(strPathFile)
                sw.WriteLine(mstrCustItems)
            End Using
            ' Only the customer passed with the first-customer flag records the template, its
            ' pricing key and the change count for intPriceChangesV2.
            If pblnFirstCust Then
                mintPriceChangesV2 = mintPriceChanges
                mstrFirstCustPricing = strPricing
                ' saves the first cust with the tag of 000000
                Try
                    ' Two passes make the template. First every copy of the padded number becomes
                    ' 000000; then each 000000 that follows a comma is put back, so only the
                    ' customer field at the start of each line stays 000000. Example for customer
                    ' 51: 000051,000051,1 becomes 000000,000000,1 and then 000000,000051,1.
                    mstrFirstCustItems = mstrCustItems.Replace(mlngFirstCustNum.ToString.PadLeft(6, "0"), "000000")
                    mstrFirstCustItems = mstrFirstCustItems.Replace(",000000", "," & mlngFirstCustNum.ToString.PadLeft(6, "0"))
                Catch ex As Exception
                    mstrError = ex.Message
                End Try
            End If
            mstrCustItems = ""
            Return True

        Catch ex As Exception
            ' A failure here returns False without writing this customer's lines, and a first
            ' customer that fails is not stored as the template.
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile("Problem " & Today & ": " & strError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds one comma-separated row from the given values and writes it straight to strPathFile,
    ''' creating the file for row 0 and appending for any other row. The customer, item and unit
    ''' come first, then the four unit prices and the retail price, with a zero value left empty. A
    ''' write failure becomes a File in use exception and is returned as False.
    ''' </summary>
    Function CreatePriceFileRowV2(ByVal pintRowID As Integer, ByVal plngCustNum As Long, ByVal plngItemNum As Long, ByVal pintSSU As Integer, ByVal pcurU1Price As Single, ByVal pcurU2Price As Single, ByVal pcurU3Price As Single, ByVal pcurU4Price As Single, ByVal pcurU1Retail As Single) As Boolean
        'This function will create a single price file row
        Try
            Dim strRecord As String = ""
            Dim strFieldValue As String = ""
            strRecord = ""
            Try
                ' Option Strict Off turns the Long into text before padding, so 1234 becomes
                ' 001234.
                strFieldValue = plngCustNum
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                strFieldValue = "000000" ' invalid customer number
            End Try
            strRecord = strFieldValue & ","
            Try
                strFieldValue = plngItemNum
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                strFieldValue = ""
                ' GoTo 100 skips the write but still returns True, so a bad item leaves no row and
                ' sets no error.
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pintSSU
            Catch ex As Exception
                strFieldValue = ""
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU1Price
                ' Val reads the number back from its text; a zero price gives an empty field, so 0
                ' and a missing price look the same in the file.
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU2Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU3Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU4Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU1Retail
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            If strRecord.Trim.Length > 8 Then
            End If
            strRecord &= strFieldValue
            Try
                ' Row 0 creates or truncates the file, so callers pass 0 for the first row of a
                ' run and higher numbers after it.
                If pintRowID = 0 Then
                    Using sw As StreamWriter = File.CreateText(strPathFile)
                        sw.WriteLine(strRecord)
                    End Using
                Else
                    Using sa As StreamWriter = File.AppendText(strPathFile)
                        sa.WriteLine(strRecord)
                    End Using
                End If
            Catch ex As Exception
                Throw New Exception("File in use")
            End Try
100:
            strRecord = ""

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same field layout as the row writers, but it returns the line as text ending in a newline
    ''' instead of writing it, so UpdatePricesV2 can build a customer's block in memory and reuse
    ''' it. Example: customer 1234, item 51, unit 1, prices 2.5, 0, 0 and 0, and retail 3.99 give
    ''' 001234,000051,1,2.5,,,,3.99 followed by a newline.
    ''' </summary>
    Function strFileLine(ByVal pintRowID As Integer, ByVal plngCustNum As Long, ByVal plngItemNum As Long, ByVal pintSSU As Integer, ByVal pcurU1Price As Single, ByVal pcurU2Price As Single, ByVal pcurU3Price As Single, ByVal pcurU4Price As Single, ByVal pcurU1Retail As Single) As String
        'This function will create a single price file row
        Try
            Dim strRecord As String = ""
            Dim strFieldValue As String = ""
            Try
                strFieldValue = plngCustNum
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                strFieldValue = "000000" ' invalid customer number
            End Try
            strRecord = strFieldValue & ","
            Try
                strFieldValue = plngItemNum
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                ' A bad item or unit empties the whole line, so nothing is added for that row, and
                ' an empty string is returned.
                strRecord = ""
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pintSSU
            Catch ex As Exception
                strRecord = ""
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU1Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU2Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU3Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU4Price
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = pcurU1Retail
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & vbNewLine
100:
            Return strRecord

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds and publishes the V2 price file once a day, or on every call when forced. It
    ''' empties the price file and its zip in the local import path, runs LoadDBPriceV2 to write the
    ''' file, zips it, then publishes the zip (when zipping worked) and the price file through
    ''' objSettings.objHostServer.PublishFileInOUT. Each failed step is logged and the rest still
    ''' run; the result is True unless an exception escapes, so the log shows what failed.
    ''' </summary>
    Function CreateAndPublishV2(Optional ByVal pblnForceCreate As Boolean = False, Optional ByVal pblnLPCOnly As Boolean = False) As Boolean
        '
        Try

            Dim blnFileExpired As Boolean = isFileExpired()
            If pblnForceCreate Then blnFileExpired = True
            Dim strHost As String = "OUT"
            ' Replace is case sensitive, so the zip name differs from the file name only when the
            ' name contains .PRC in upper case.
            Dim strZip As String = strFilename.Replace(".PRC", ".ZIP")
            Dim strPathZip As String = objSettings.strLocalOutPath & "\" & strZip
            Dim blnZipFile As Boolean = False

            If blnFileExpired Then
                mstrError = ""
                ' The cleared file is dated today, so if the load then fails an empty file
                ' remains, it is not published, and a later unforced call on the same day sees it
                ' as current.
                If Not ClearFile(strFilename) Then
                    gclsSLSettings.WriteToLogFile("...Could not clear file: " & strFilename)
                End If
                If Not ClearFile(strZip) Then
                    gclsSLSettings.WriteToLogFile("...Could not clear zip: " & strZip)
                End If

                If Not LoadDBPriceV2() Then
                    gclsSLSettings.WriteToLogFile("...Could not load db: " & Now.ToString)
                Else
                    Try
                        strZip = strZip.Replace("\", "")
                        strPathZip = objSettings.strLocalImportPath & "\" & strZip
                        ' zipFile gets the archive path, the folder and the file name; its result
                        ' decides whether the zip is published.
                        If zipFile(strPathZip, objSettings.strLocalImportPath, strFilename) Then
                            RaiseEvent UpdateCustomer("Creating zip")
                            blnZipFile = True
                        Else
                            gclsSLSettings.WriteToLogFile("...Could not zip file: " & strPathZip)
                        End If
                    Catch ex As Exception
                        gclsSLSettings.WriteToLogFile("...Could not zip file: " & strPathZip & ": " & ex.Message)
                    End Try
                    If blnZipFile Then
                        'temporary just to get the orders
                        RaiseEvent UpdateCustomer("Publishing zip")
                        If Not objSettings.objHostServer.PublishFileInOUT(strPathZip, strZip) Then
                            gclsSLSettings.WriteToLogFile("...Could not publish zip: " & strZip)
                        End If
                    End If
                    RaiseEvent UpdateCustomer("Publishing PRC file")
                    ' The price file is published even when zipping failed.
                    If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                        gclsSLSettings.WriteToLogFile("...Could not publish file: " & strFilename)
                    End If
                End If
            Else
                gclsSLSettings.WriteToLogFile("...Already published file today.")
            End If
            RaiseEvent UpdateCustomer("...")

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile("*** C&P Error: " & mstrError)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Like intDBCountV2, reports 0 before LoadDBPrice or LoadDBPriceLPC has filled the table.
    ''' </summary>
    ReadOnly Property intDBCount() As Integer
        Get
            If mdtDBPrice Is Nothing Then
                mdtDBPrice = New DataTable
            End If
            intDBCount = mdtDBPrice.Rows.Count

        End Get
    End Property
    ReadOnly Property dtDBPrice() As DataTable
        Get
            dtDBPrice = mdtDBPrice

        End Get
    End Property
    ''' <summary>
    ''' Counts the unit prices that UpdatePrices found different from the query values over its
    ''' whole run.
    ''' </summary>
    ReadOnly Property intPriceChanges() As Integer
        Get
            intPriceChanges = mintPriceChanges
        End Get
    End Property
    Private mdtDBPrice As DataTable
    Private mintDBCount As Integer
    Private mintPriceChanges As Integer

    ''' <summary>
    ''' Queries every active customer paired with every selling item, narrowed by intPriceType and
    ''' strPriceNumber, then runs UpdatePrices, which reprices the rows and writes the file row by
    ''' row. Stages log their failures and carry on; the result is False when the query, the load,
    ''' UpdatePrices or the close fails. An empty table after a failed query also makes UpdatePrices
    ''' fail.
    ''' </summary>
    Function LoadDBPrice(Optional ByVal pblnLPCOnly As Boolean = False) As Boolean
        'Purpose:   Load the customer details

        Dim SQL As String = ""
        Dim cnADO As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdOLD As New SqlClient.SqlCommand
        Dim dtrPrice As SqlClient.SqlDataReader

        Dim strDBPath As String
        Dim strCust As String = ""
        Dim strItem As String = ""
        Dim blnResult As Boolean = False
        'Open the Admin Connection
        Try

            cnADO.ConnectionString = gstrAdminCnn
            cnADO.Open()
            If cnADO.State <> ConnectionState.Open Then
            End If
        Catch excpt As OleDb.OleDbException
        Catch excpt As InvalidExpressionException
        Catch excpt As Exception
        End Try
        Try
            mstrError = ""
            ' Unit prices here are the raw list price for each sellable unit, with no multiplier
            ' conversion, unlike LoadDBPriceLPC and LoadDBPriceLPCV2; UpdatePrices replaces any
            ' positive one that GetPrice prices differently.
            SQL = " select C.Num as CustNum, I.Num as ItemNum, I.StdSellUnit "
            SQL &= " , isnull((case I.Unit1Sellable when 1 then i.listprice else 0.00 end),0) as U1Price "
            SQL &= " , isnull((case I.Unit2Sellable when 1 then i.listprice else 0.00 end),0) as U2Price "
            SQL &= " , isnull((case I.Unit3Sellable when 1 then i.listprice else 0.00 end),0) as U3Price "
            SQL &= " , isnull((case I.Unit4Sellable when 1 then i.listprice else 0.00 end),0) as U4Price "
            SQL &= " , isnull(i.unit1msrp, 0) as U1Retail from seltavo.customer C join seltavo.object CO on (CO.clsid = 15 and CO.objid = C.objid and co.objdeleted=0) "
            ' The item join has no customer condition, so the result is every active customer
            ' times every selling item: 50 customers and 2,000 items give 100,000 rows before the
            ' scope filter.
            SQL &= " join seltavo.item I on (I.sellingstatus = 1) join seltavo.object IO on (IO.clsid = 2 and IO.objid = I.objid and Io.objdeleted=0) "
            SQL &= " where C.CustomerStatus = 1 and I.sellingStatus = 1 and len(I.num) < 7 "
            Select Case intPriceType
                Case 0 'Active customers
                    mstrMessage = "Pricing for all customers"
                Case 1 'salesrep
                    If strPriceNumber = "999" Then
                        ' The scope value is sent as the @PriceNumber parameter, never pasted into
                        ' the text. With 999 the rep may be Misc or a rep coded 999; because the
                        ' subquery is compared with =, it must return a single objid or the query
                        ' fails.
                        SQL &= " and C.salesrepoid = (select objid from seltavo.salesrep where code in ('Misc',@PriceNumber)) "
                    Else
                        SQL &= " and C.salesrepoid = (select objid from seltavo.salesrep where code = @PriceNumber) "
                    End If
                Case 2 'customer
                    SQL &= " and C.num = @PriceNumber"
                Case Else
                    mstrMessage = "WARNING: not a valid type"
            End Select
            SQL &= " order by Custnum, Itemnum "
            If SQL.Trim.Length() = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            cmd = New SqlClient.SqlCommand(SQL, cnADO)
            ' If sends an empty string when strPriceNumber is Nothing.
            cmd.Parameters.AddWithValue("@PriceNumber", If(strPriceNumber, ""))
            dtrPrice = cmd.ExecuteReader
            blnResult = True
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
            blnResult = False
        End Try
        Try
            ' Set the price datatable object
            If Not mdtDBPrice Is Nothing Then
                mdtDBPrice = Nothing
            End If
            mdtDBPrice = New DataTable
            mdtDBPrice.Load(dtrPrice)
            dtrPrice.Close()
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
            blnResult = False
        End Try
        Try

            ' Repricing and writing happen inside the load, so pblnLPCOnly is passed through to
            ' let UpdatePrices skip repricing.
            If Not UpdatePrices(pblnLPCOnly) Then Throw New Exception("failed to update prices")
            blnResult = True
        Catch excpt As Exception
            blnResult = False
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem updating prices: " & Today & ": " & strError)
        End Try
        Try
            cnADO.Close()
            cnADO.Dispose()
            cnADO = Nothing
            Return blnResult
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same customer-by-item query and scope filter as LoadDBPrice, but with unit prices converted
    ''' from the standard sell unit as in LoadDBPriceLPCV2. It only fills mdtDBPrice; UpdatePrices
    ''' or CreatePriceFile must be called afterwards to produce the file. Open failures are
    ''' swallowed without a log line, and the True result reflects only the close step.
    ''' </summary>
    Function LoadDBPriceLPC() As Boolean
        'Purpose:   Load the customer details
        Dim SQL As String = ""
        Dim cnADO As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdOLD As New SqlClient.SqlCommand
        Dim dtrPrice As SqlClient.SqlDataReader

        Dim strCust As String = ""
        Dim strItem As String = ""

        'Open the Admin Connection
        Try

            cnADO.ConnectionString = gstrAdminCnn
            cnADO.Open()
            If cnADO.State <> ConnectionState.Open Then
            End If
        Catch excpt As OleDb.OleDbException
        Catch excpt As InvalidExpressionException
        Catch excpt As Exception
        End Try

        Try
            mstrError = ""
            SQL = " select C.Num as CustNum, I.Num as ItemNum, I.StdSellUnit "
            SQL &= " , isnull((case I.Unit1Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice when 2 then i.listprice/i.unit2Multiplier when 3 then i.listprice/(i.unit2Multiplier*i.unit3Multiplier) when 4 then i.listprice/(i.unit2Multiplier*i.unit3Multiplier*i.unit4Multiplier) end),0) else 0.00 end),0) as U1Price "
            SQL &= " , isnull((case I.Unit2Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier when 2 then i.listprice when 3 then i.listprice/i.unit3Multiplier when 4 then i.listprice/(i.unit3Multiplier*i.unit4Multiplier) end),0) else 0.00 end),0)  as U2Price "
            SQL &= " , isnull((case I.Unit3Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier*i.unit3Multiplier when 2 then i.listprice*i.unit3Multiplier when 3 then i.listprice when 4 then i.listprice/i.unit4Multiplier end),0) else 0.00 end),0) as U3Price "
            SQL &= " , isnull((case I.Unit4Sellable when 1 then isnull((case I.stdSellUnit when 1 then i.listprice*i.unit2Multiplier*i.unit3Multiplier*i.unit4Multiplier when 2 then i.listprice*i.unit3Multiplier*i.unit4Multiplier when 3 then i.listprice*i.unit4Multiplier when 4 then i.listprice end),0) else 0.00 end),0) as U4Price "
            SQL &= " , isnull(i.unit1msrp, 0) as U1Retail from seltavo.customer C join seltavo.object CO on (CO.clsid = 15 and CO.objid = C.objid and co.objdeleted=0) "
            SQL &= " join seltavo.item I on (I.sellingstatus = 1) join seltavo.object IO on (IO.clsid = 2 and IO.objid = I.objid and Io.objdeleted=0) "
            SQL &= " where C.CustomerStatus = 1 and I.sellingStatus = 1 and len(I.num) < 7 "
            Select Case intPriceType
                Case 0 'Active customers
                    mstrMessage = "Pricing for all customers"
                Case 1 'salesrep
                    If strPriceNumber = "999" Then
                        SQL &= " and C.salesrepoid = (select objid from seltavo.salesrep where code in ('Misc',@PriceNumber)) "
                    Else
                        SQL &= " and C.salesrepoid = (select objid from seltavo.salesrep where code = @PriceNumber) "
                    End If
                Case 2 'customer
                    SQL &= " and C.num = @PriceNumber"
                Case Else
                    mstrMessage = "WARNING: not a valid type"
            End Select
            SQL &= " order by Custnum, Itemnum "
            If SQL.Trim.Length() = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            cmd = New SqlClient.SqlCommand(SQL, cnADO)
            cmd.Parameters.AddWithValue("@PriceNumber", If(strPriceNumber, ""))
            dtrPrice = cmd.ExecuteReader
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        ' Set the price datatable object
        Try
            If Not mdtDBPrice Is Nothing Then
                mdtDBPrice = Nothing
            End If
            mdtDBPrice = New DataTable
            mdtDBPrice.Load(dtrPrice)
            dtrPrice.Close()
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        Try
            cnADO.Close()
            cnADO.Dispose()
            cnADO = Nothing
            Return True
        Catch excpt As Exception
            mstrError = excpt.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Walks mdtDBPrice in order, repricing each row's positive unit prices with clsSELTAVOPrice
    ''' and writing each row to the price file through CreatePriceFileRow as it goes. With
    ''' pblnLPCOnly, or for a customer in pricing group LPC with the Non-Tax Jurisdiction, rows are
    ''' written with the query prices unchanged. Rows whose customer or item cannot be loaded are
    ''' left out. Any write failure stops the run with False.
    ''' </summary>
    Function UpdatePrices(Optional ByVal pblnLPCOnly As Boolean = False) As Boolean
        'This routine will update the prices
        Dim lngCustCache As Long = -1, lngItemCache As Long = -1
        Dim lngCust As Long = 0
        Dim lngItem As Long = 0
        Dim intSSU As Integer = 0
        Dim intRowID As Integer = 0

        Dim objCust As New clsSELTAVOCustomer
        Dim objItem As New clsSELTAVOItem
        Dim objPrice As New clsSELTAVOPrice

        Dim blnPriceChange As Boolean
        Dim blnCustLoaded As Boolean = False
        Try
            ' Columns loaded from a reader can arrive read-only; unlocking them lets repriced
            ' values be stored in the row before it is written.
            mdtDBPrice.Columns("U2Price").ReadOnly = False
            mdtDBPrice.Columns("U3Price").ReadOnly = False
            mdtDBPrice.Columns("U4Price").ReadOnly = False
            mdtDBPrice.Columns("U1Price").ReadOnly = False

            mintPriceChanges = 0
            For Each dtrPrices As DataRow In mdtDBPrice.Rows
                lngCust = dtrPrices.Item("CustNum")
                ' this just open up custs until a break down
                lngItem = dtrPrices.Item("ItemNum")
                If lngItem = 51 Then
                End If
                intSSU = dtrPrices.Item("StdSellUnit") 'This is to determine which unit price to use
                ' Rows are ordered by customer, so each customer is loaded, and its clsSELTAVOPrice
                ' built, once per run of its rows. Another order would reload customers
                ' repeatedly.
                If lngCust <> lngCustCache Then
                    If Not objCust Is Nothing Then
                        objCust = Nothing
                    End If
                    objCust = New clsSELTAVOCustomer
                    ' A failed load is kept in blnCustLoaded and skips every row of that customer
                    ' without writing it.
                    blnCustLoaded = objCust.GetObject(lngCust)
                    lngCustCache = lngCust

                    If Not objPrice Is Nothing Then
                        objPrice = Nothing
                    End If
                    objPrice = New clsSELTAVOPrice
                    objPrice.objCustomer = objCust
                    objPrice.objPricingGroup = objCust.objPricingGroup
                    objPrice.objTaxJurisdiction = objCust.objTaxJurisdiction

                    RaiseEvent UpdateCustomer(objCust.lngNum)
                End If
                If Not blnCustLoaded Then Continue For
                ' Both of these branches only raise progress; the row is then written with the
                ' query prices.
                If pblnLPCOnly Then
                    RaiseEvent UpdateCustomer(objCust.lngNum)
                ElseIf objPrice.objPricingGroup.strCode = "LPC" AndAlso objPrice.objTaxJurisdiction.strDescription = "Non-Tax Jurisdiction" Then
                    RaiseEvent UpdateCustomer(objCust.lngNum)
                Else
                    ' The item is cached across rows; with rows sorted by customer and then item,
                    ' the cache hits when consecutive rows share an item, as when one customer's
                    ' last item is the next customer's first. A failed load resets the cache so
                    ' the next row tries again.
                    If lngItem <> lngItemCache Then
                        If Not objItem.GetObject(lngItem) Then
                            lngItemCache = -1
                            Continue For
                        End If
                        lngItemCache = objItem.lngNum
                        RaiseEvent UpdateCustomerItem(objCust.lngNum, objItem.lngNum)
                    End If
                    With objPrice
                        .objItem = objItem
                        .intUnit = intSSU
                        .lngQuantity = 1
                        .dateOfSale = Now
                    End With
                    ' curU1Price is reused as the test value for all four units, while the
                    ' comparisons and the new values go to the row itself.
                    Dim curU1Price As Single = dtrPrices.Item("U1Price")
                    blnPriceChange = False
                    If curU1Price > 0 Then
                        objPrice.intUnit = 1
                        Try
                            ' Unit 1 has its own Try, so an exception there sets its price to 0
                            ' and the row is still written; an exception for units 2 to 4 reaches
                            ' the outer Catch and ends the whole run with False.
                            If objPrice.GetPrice Then
                                If dtrPrices.Item("U1Price") = objPrice.curFinalTotalPrice Then
                                    GoTo skip100
                                Else
                                    mintPriceChanges += 1
                                    blnPriceChange = True
                                    dtrPrices.Item("U1Price") = objPrice.curFinalTotalPrice
                                End If
                            Else
                                dtrPrices.Item("U1Price") = 0
                            End If
skip100:
                        Catch ex As Exception
                            dtrPrices.Item("U1Price") = 0
                        End Try
                    End If
                    curU1Price = dtrPrices.Item("U2Price")
                    If curU1Price > 0 Then
                        objPrice.intUnit = 2
                        If objPrice.GetPrice Then
                            If dtrPrices.Item("U2Price") = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                dtrPrices.Item("U2Price") = objPrice.curFinalTotalPrice
                            End If
                        Else
                            dtrPrices.Item("U2Price") = 0
                        End If
                    End If
                    curU1Price = dtrPrices.Item("U3Price")
                    If curU1Price > 0 Then
                        objPrice.intUnit = 3
                        If objPrice.GetPrice Then
                            If dtrPrices.Item("U3Price") = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                dtrPrices.Item("U3Price") = objPrice.curFinalTotalPrice
                            End If
                        Else
                            dtrPrices.Item("U3Price") = 0
                        End If
                    End If

                    curU1Price = dtrPrices.Item("U4Price")
                    If curU1Price > 0 Then
                        objPrice.intUnit = 4
                        If objPrice.GetPrice Then
                            If dtrPrices.Item("U4Price") = objPrice.curFinalTotalPrice Then
                            Else
                                mintPriceChanges += 1
                                blnPriceChange = True
                                dtrPrices.Item("U4Price") = objPrice.curFinalTotalPrice
                            End If
                        Else
                            dtrPrices.Item("U4Price") = 0
                        End If
                    End If

                    If blnPriceChange > 0 Then
                        mdtDBPrice.AcceptChanges()
                    End If
                End If
                ' Every row that was not skipped is written, repriced or not; intRowID counts
                ' written rows, so the first one creates the file.
                If Not CreatePriceFileRow(intRowID, dtrPrices) Then Throw New Exception("File in use")
                intRowID += 1

                ' Cancelling stops after the current row and returns True, leaving a partial file
                ' and skipping the final AcceptChanges.
                If blnCancelUpdate Then
                    GoTo 99
                End If

            Next
            ' Marks all edited rows Unchanged, so the table shows no pending changes after a run
            ' that repriced something.
            If mintPriceChanges > 0 Then
                mdtDBPrice.AcceptChanges()
            End If
99:
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the whole of mdtDBPrice to the price file in one pass, one line per row in
    ''' CreatePriceFileRow's layout, creating the file at row 0 and appending after it. A customer
    ''' number that cannot be read is written as CU, and a row whose item or unit cannot be read is
    ''' skipped. A write failure returns False.
    ''' </summary>
    Public Function CreatePriceFile() As Boolean
        'This function will create the prc file
        Try
            Dim strRecord As String = ""
            Dim strFieldValue As String
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            strFieldValue = ""
            strRecord = ""
            For intRow As Integer = 0 To mdtDBPrice.Rows.Count
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("CustNum")
                    strFieldValue = strFieldValue.PadLeft(6, "0")
                Catch ex As Exception
                    strFieldValue = "CU"
                End Try
                strRecord = strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("ItemNum")
                    strFieldValue = strFieldValue.PadLeft(6, "0")
                Catch ex As Exception
                    strFieldValue = ""
                    Continue For
                End Try
                strRecord &= strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("StdSellUnit")
                Catch ex As Exception
                    strFieldValue = ""
                    Continue For
                End Try
                strRecord &= strFieldValue & ","

                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("U1Price")
                    If Val(strFieldValue) = 0 Then strFieldValue = ""
                Catch ex As Exception
                    strFieldValue = " "
                End Try
                strRecord &= strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("U2Price")
                    If Val(strFieldValue) = 0 Then strFieldValue = ""
                Catch ex As Exception
                    strFieldValue = " "
                End Try
                strRecord &= strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("U3Price")
                    If Val(strFieldValue) = 0 Then strFieldValue = ""
                Catch ex As Exception
                    strFieldValue = " "
                End Try
                strRecord &= strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("U4Price")
                    If Val(strFieldValue) = 0 Then strFieldValue = ""
                Catch ex As Exception
                    strFieldValue = " "
                End Try
                strRecord &= strFieldValue & ","
                Try
                    strFieldValue = mdtDBPrice.Rows(intRow).Item("U1Retail")
                    If Val(strFieldValue) = 0 Then strFieldValue = ""
                Catch ex As Exception
                    strFieldValue = " "
                End Try
                strRecord &= strFieldValue & ","
                If strRecord.Trim.Length > 8 Then
                End If
                strRecord &= strFieldValue
                Try
                    If intRow = 0 Then
                        Using sw As StreamWriter = File.CreateText(strPathFile)
                            sw.WriteLine(strRecord)
                        End Using
                    Else
                        Using sa As StreamWriter = File.AppendText(strPathFile)
                            sa.WriteLine(strRecord)
                        End Using
                    End If
                Catch ex As Exception
                    Throw New Exception("File in use")
                End Try
                strRecord = ""
            Next intRow

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes one mdtDBPrice row as a line: customer and item zero-padded to six digits, the
    ''' standard sell unit, the four unit prices and the retail price, with a zero price left as an
    ''' empty field. Row 0 creates or truncates the file and later rows append to it, so
    ''' UpdatePrices must start counting at 0. A missing item or unit skips the line but still
    ''' returns True.
    ''' </summary>
    Public Function CreatePriceFileRow(ByVal pintRowID As Integer, ByVal prow As DataRow) As Boolean
        'This function will create a single price file row
        Try
            Dim strRecord As String = ""
            Dim strFieldValue As String = ""
            strRecord = ""
            Try
                ' Assigning a DBNull to the string throws, so a null customer becomes CU and a
                ' null item or unit skips the line.
                strFieldValue = prow.Item("CustNum")
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                strFieldValue = "CU"
            End Try
            strRecord = strFieldValue & ","
            Try
                strFieldValue = prow.Item("ItemNum")
                strFieldValue = strFieldValue.PadLeft(6, "0")
            Catch ex As Exception
                strFieldValue = ""
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("StdSellUnit")
            Catch ex As Exception
                strFieldValue = ""
                GoTo 100
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("U1Price")
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("U2Price")
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("U3Price")
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("U4Price")
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            Try
                strFieldValue = prow.Item("U1Retail")
                If Val(strFieldValue) = 0 Then strFieldValue = ""
            Catch ex As Exception
                strFieldValue = " "
            End Try
            strRecord &= strFieldValue & ","
            If strRecord.Trim.Length > 8 Then
            End If
            strRecord &= strFieldValue
            Try
                If pintRowID = 0 Then
                    ' Each row opens and closes the file, so if another process holds it open the
                    ' write fails and the run ends with File in use.
                    Using sw As StreamWriter = File.CreateText(strPathFile)
                        sw.WriteLine(strRecord)
                    End Using
                Else
                    Using sa As StreamWriter = File.AppendText(strPathFile)
                        sa.WriteLine(strRecord)
                    End Using
                End If
            Catch ex As Exception
                Throw New Exception("File in use")
            End Try
100:
            strRecord = ""

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Leaves an empty file named pstrFile in the local import path. An existing file is deleted (a
    ''' failed delete is ignored), and a new zero-length file is created and closed at once. If the
    ''' delete failed because the file is locked, Create fails as well, and the method returns False
    ''' with the message in mstrError.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            Dim strPathFile As String = objSettings.strLocalImportPath & "\" & pstrFile
            Dim strUncPath As String = objSettings.strPath
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            Dim strResult As String = ""
            If System.IO.File.Exists(strPathFile) Then
                Try
                    System.IO.File.Delete(strPathFile)
                Catch ex As Exception
                End Try
            End If
            System.IO.File.Create(strPathFile).Dispose()

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as ClearFile but leaves no file behind; a failed delete is ignored, and the result is
    ''' still True.
    ''' </summary>
    Public Function ClearFileNoCreate(ByVal pstrFile As String) As Boolean
        Try
            Dim strPathFile As String = objSettings.strLocalImportPath & "\" & pstrFile
            Dim strUncPath As String = objSettings.strPath
            If Not System.IO.Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            Dim strResult As String = ""
            If System.IO.File.Exists(strPathFile) Then
                Try
                    System.IO.File.Delete(strPathFile)
                Catch ex As Exception
                End Try
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends the grid's rows to pstrFile in the local import path as fixed-width UTF-8 lines:
    ''' column 0 left-padded with zeros to 6, column 1 right-padded with spaces to 6, and columns 2
    ''' to 5 left-padded with zeros to 10, with longer values cut to the width. Example: 51, AB and
    ''' 2.5 give 000051, AB followed by four spaces, and 00000002.5.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As System.Windows.Forms.DataGridView) As Boolean
        Try
            Dim strDir As String = objSettings.strLocalImportPath
            Dim strPathFile As String = strDir & "\" & pstrFile

            If Not System.IO.Directory.Exists(strDir) Then
                System.IO.Directory.CreateDirectory(strDir)
            End If

            Dim BufferBlockSize As Integer = 65536
            ' The True argument appends, so repeated calls add the same rows again; each line is
            ' flushed as it is written, so an error leaves the earlier lines in the file.
            Using outfile As StreamWriter = New StreamWriter(strPathFile, True, System.Text.Encoding.UTF8, BufferBlockSize)
                Dim strColumn As String = ""
                Dim strData As String = ""
                For i As Integer = 0 To dg.Rows.Count() - 1
                    ' A cell whose Value is Nothing throws on ToString and ends the export with
                    ' False.
                    strColumn = dg.Rows(i).Cells(0).Value.ToString
                    If strColumn.Trim.Length > 6 Then strColumn = strColumn.Substring(0, 6)
                    strData &= strColumn.PadLeft(6, "0")
                    strColumn = dg.Rows(i).Cells(1).Value.ToString
                    If strColumn.Trim.Length > 6 Then strColumn = strColumn.Substring(0, 6)
                    strData &= strColumn.PadRight(6, " ")
                    strColumn = dg.Rows(i).Cells(2).Value.ToString
                    If strColumn.Trim.Length > 10 Then strColumn = strColumn.Substring(0, 10)
                    strData &= strColumn.PadLeft(10, "0")
                    strColumn = dg.Rows(i).Cells(3).Value.ToString
                    If strColumn.Trim.Length > 10 Then strColumn = strColumn.Substring(0, 10)
                    strData &= strColumn.PadLeft(10, "0")
                    strColumn = dg.Rows(i).Cells(4).Value.ToString
                    If strColumn.Trim.Length > 10 Then strColumn = strColumn.Substring(0, 10)
                    strData &= strColumn.PadLeft(10, "0")
                    strColumn = dg.Rows(i).Cells(5).Value.ToString
                    If strColumn.Trim.Length > 10 Then strColumn = strColumn.Substring(0, 10)
                    strData &= strColumn.PadLeft(10, "0")
                    outfile.WriteLine(strData)
                    outfile.Flush()
                    strData = ""
                Next
            End Using
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the grid's bound table as comma-separated text to pstrFile in the local import path,
    ''' replacing any existing file, then records the file's date and size. The grid's DataSource
    ''' must be a DataTable; anything else fails the conversion and returns False.
    ''' </summary>
    Public Function WriteToFileCSV(ByVal pstrFile As String, ByVal dg As System.Windows.Forms.DataGridView) As Boolean
        Try
            Dim strDir As String = objSettings.strLocalImportPath
            Dim strPathFile As String = strDir & "\" & pstrFile

            If Not System.IO.Directory.Exists(strDir) Then
                System.IO.Directory.CreateDirectory(strDir)
            End If
            DataTable2CSV(dg.DataSource, strPathFile, ",")
            DetermineFileDate(strPathFile)
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tab is the separator when none is given.
    ''' </summary>
    Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String)
        DataTable2CSV(table, filename, vbTab)
    End Sub

    ''' <summary>
    ''' Writes one line per row with every column in table order, joined by sepChar, with no header
    ''' and no quoting, so a value that contains the separator splits into two fields. CustNum and
    ''' ItemNum are zero-padded to six. A DBNull cannot be turned into the string, so the first null
    ''' value stops the export; the error is kept in mstrError and the lines already written stay.
    ''' </summary>
    Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String, ByVal sepChar As String)
        ' Create the CSV file to which grid data will be exported.
        Dim writer As New System.IO.StreamWriter(filename)
        Try

            Dim strSep As String = ""
            Dim builder As New System.Text.StringBuilder
            Dim strTmp As String = ""
            For Each row As DataRow In table.Rows
                strSep = ""
                builder = New System.Text.StringBuilder
                For Each col As DataColumn In table.Columns
                    strTmp = row(col.ColumnName)
                    Select Case col.ColumnName
                        Case "CustNum"
                            strTmp = strTmp.PadLeft(6, "0")
                        Case "ItemNum"
                            strTmp = strTmp.PadLeft(6, "0")
                    End Select
                    builder.Append(strSep).Append(strTmp)
                    strSep = sepChar
                Next
                writer.WriteLine(builder.ToString())
            Next

        Catch ex As Exception
            mstrError = ex.Message
        End Try
        ' Runs after the Catch, so the file is released on both the normal and the failing path.
        writer.Close()

    End Sub
    ''' <summary>
    ''' File details filled by DetermineFileDate for the last CSV written through WriteToFileCSV.
    ''' </summary>
    Private mdteFile As Date = gdateNull
    ''' <summary>
    ''' Starts True and is only ever set to False, when the file was last written today.
    ''' </summary>
    Private mblnFileOutOfDate As Boolean = True
    Private mintFileCount As Integer = 0
    Private mstrFileDate As String = ""
    Private mlngFileSize As Long = 0

    ReadOnly Property intFileCount() As Integer
        Get
            intFileCount = mintFileCount
        End Get
    End Property

    ReadOnly Property strFileDate() As String
        Get
            strFileDate = mstrFileDate
        End Get
    End Property
    ReadOnly Property lngFileSize() As Int32
        Get
            lngFileSize = mlngFileSize
        End Get
    End Property
    ''' <summary>
    ''' Reads the file's last write date and its size. A missing file gives an empty date and size
    ''' 0, and an error while reading them gives Never. The date is turned into text under Option
    ''' Strict Off, so its format follows the current culture.
    ''' </summary>
    Private Function DetermineFileDate(ByVal pstrPathFile As String) As Boolean
        '
        Try

            ' Get Dates
            Try
                mlngFileSize = 0
                Dim fi As New System.IO.FileInfo(pstrPathFile)
                If fi.Exists Then
                    mdteFile = fi.LastWriteTime.Date
                    If mdteFile = Today.Date Then
                        mblnFileOutOfDate = False
                    End If
                    mstrFileDate = mdteFile.Date
                    mlngFileSize = fi.Length
                Else
                    mstrFileDate = ""
                End If
            Catch ex As Exception
                mstrFileDate = "Never"
            End Try
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Works on pstrFile exactly as given, not joined to the import folder. It creates the file
    ''' with three lines if it is missing, appends three more lines on each call, then reads every
    ''' line back and echoes it to the console.
    ''' </summary>
    Public Function WriteToTestFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean
        Try

            Dim path As String = pstrFile

            ' This text is added only once to the file.
            If Not System.IO.File.Exists(path) Then
                ' Create a file to write to.
                Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(path)
                sw.WriteLine("Hello")
                sw.WriteLine("And")
                sw.WriteLine("Welcome")
                sw.Flush()
                sw.Close()
            End If

            ' This text is always added, making the file longer over time
            ' if it is not deleted.
            Dim appendFile As System.IO.StreamWriter = System.IO.File.AppendText(path)
            appendFile.WriteLine("This")
            appendFile.WriteLine("is Extra")
            appendFile.WriteLine("Text")
            appendFile.Flush()
            appendFile.Close()

            ' Open the file to read from.
            Dim readFile As System.IO.StreamReader = System.IO.File.OpenText(path)
            ' Peek returns -1 at the end of the file, which ends the loop.
            Dim s As String = ""
            While readFile.Peek() >= 0
                s = readFile.ReadLine()
                Console.WriteLine(s)
            End While
            readFile.Close()
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same expiry check, clearing, zipping and publishing as CreateAndPublishV2, but the file is
    ''' built by LoadDBPrice and so by UpdatePrices. Problems are reported by adding lines to
    ''' mstrError instead of writing the log. The result is True whenever no exception escapes, so a
    ''' caller must read strError to see what failed; when the file is still current only strMessage
    ''' is set.
    ''' </summary>
    Public Function CreateAndPublish(Optional ByVal pblnForceCreate As Boolean = False, Optional ByVal pblnLPCOnly As Boolean = False) As Boolean
        '
        Try

            Dim blnFileExpired As Boolean = isFileExpired()
            If pblnForceCreate Then blnFileExpired = True
            Dim strHost As String = "OUT"
            Dim strZip As String = strFilename.Replace(".PRC", ".ZIP")
            Dim strPathZip As String = objSettings.strLocalOutPath & "\" & strZip
            Dim blnZipFile As Boolean = False

            If blnFileExpired Then
                mstrError = ""
                ' Each failure adds one line to mstrError; LoadDBPrice clears mstrError later,
                ' which is why this text is set aside below.
                If Not ClearFile(strFilename) Then
                    mstrError &= "Could not clear file: " & strFilename & vbNewLine
                End If
                If Not ClearFile(strZip) Then
                    mstrError &= "Could not clear zip file: " & strZip & vbNewLine
                End If
                ' LoadDBPrice starts by clearing mstrError, so the clear-file messages added above
                ' are kept aside and put back in front after it.
                Dim strClearError As String = mstrError
                If Not LoadDBPrice(pblnLPCOnly) Then
                    mstrError &= "Could not load DB. " & vbNewLine
                Else
                    Try
                        strZip = strZip.Replace("\", "")
                        strPathZip = objSettings.strLocalImportPath & "\" & strZip
                        ' An exception while zipping is ignored and leaves blnZipFile False, so
                        ' only the price file is published.
                        If zipFile(strPathZip, objSettings.strLocalImportPath, strFilename) Then
                            blnZipFile = True
                        Else
                            mstrError &= "Could not zip order history files. "
                        End If
                    Catch ex As Exception
                    End Try
                    If blnZipFile Then ' temporary just to get the orders
                        If Not objSettings.objHostServer.PublishFileInOUT(strPathZip, strZip) Then
                            mstrError &= "Could not publish file. " & vbNewLine
                        End If
                    End If
                    If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                        mstrError &= "Could not publish file. " & vbNewLine
                    End If
                End If
                ' Example: a failed clear followed by a failed zip gives the clear message first
                ' and then the zip message.
                mstrError = strClearError & mstrError
            Else
                mstrMessage = "Already published file today."
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try


    End Function
    ''' <summary>
    ''' True when the price file is missing, cannot be checked, or was last written before today. The
    ''' last write time is cut to midnight. Example: a file made yesterday at 23:00 and checked today
    ''' at 08:00 gives 32 hours, Days 1, so it is expired; a file made today gives Days 0.
    ''' </summary>
    Public Function isFileExpired() As Boolean
        '
        Try

            If System.IO.File.Exists(strPathFile) Then
                Dim ts As TimeSpan = DateTime.Now.Subtract(System.IO.File.GetLastWriteTime(strPathFile).Date)
                If ts.Days > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            Return True
        End Try
    End Function
End Class
