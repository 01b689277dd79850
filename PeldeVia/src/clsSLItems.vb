' Builds a fixed-width item file from the database and reads it back for item lookups.
' LoadDBItemsV2 or LoadDBItems pulls sellable items into mdtDBItems, and CreateItemsFile turns
' each row into an "IB" record through Validate, formatRJZeroFilled and formatYesNo.
' CreateAndPublish runs those steps when isFileExpired reports the file as stale, then passes the
' file to the host server to publish. On the reading side, dtItems and LoadItems parse the same
' file into mdtItems, keyed on warehouse and item number, and Item, FindItem, FindWhseItem and
' Filter look rows up and wrap them in clsSLItem. ClearFile followed by WriteToFile writes records
' from a DataGridView instead, collecting over-long values in a problem file, and failures are
' reported through strError with a False or empty result rather than thrown.
Imports System.Data.SqlClient
Imports System
Imports System.Data
Imports System.IO
Imports PeldeVia.modSLGlobal
Imports PeldeVia.modSLItems
Imports System.Text
Imports System.Text.RegularExpressions


Public Class clsSLItems

  ''' <summary>
  ''' Holds the last error text. Most methods catch exceptions, store the message here and return
  ''' False or an empty clsSLItem, so callers must check the return value and then read strError.
  ''' </summary>
  Private mstrError As String = ""
  Private mstrMessage As String = ""
  ''' <summary>
  ''' Evaluated once when an instance is created, so later changes to the import path in objSettings
  ''' are not seen through this field.
  ''' </summary>
  Private mstrDirectory As String = objSettings.strLocalImportPath
  ''' <summary>
  ''' Parsed item file rows, keyed on warehouse and item number once InternalLoadItems sets the
  ''' primary key. It is created and filled on first use by dtItems, LoadItems, Item and the Find
  ''' methods.
  ''' </summary>
  Private mdtItems As DataTable
  ''' <summary>
  ''' Result of the last successful Filter call; it stays Nothing until Filter succeeds once.
  ''' </summary>
  Private mdrFilteredRows() As DataRow
  ''' <summary>
  ''' Rows read from the database by LoadDBItems or LoadDBItemsV2, which CreateItemsFile writes
  ''' from. Each load replaces the whole table.
  ''' </summary>
  Private mdtDBItems As DataTable
  Private mintDBCount As Integer
  Private mstrFile As String = ""
  ''' <summary>
  ''' Problem file path, set only by ClearFile. WriteToFile appends to it, so ClearFile must run
  ''' first on the same instance.
  ''' </summary>
  Private mstrProblemFile As String = ""
  ''' <summary>
  ''' List of over-long values. Validate appends to it, WriteToFile resets it at its start and
  ''' writes it out, and strProblems exposes it.
  ''' </summary>
  Private mstrProblemContents As String = ""

#Region "Properties & Methods"
  Public Property strError() As String
    Get
      Return mstrError
    End Get
    Set(ByVal Value As String)
      mstrError = Value
    End Set
  End Property
  Public Property strMessage() As String
    Get
      Return mstrMessage
    End Get
    Set(ByVal Value As String)
      mstrMessage = Value
    End Set
  End Property

  Public ReadOnly Property strFilename() As String
    Get
      Return objSettings.strItemFilename
    End Get

  End Property
  ''' <summary>
  ''' Read from objSettings on every access, so it follows settings changes. The loader,
  ''' CreateItemsFile and CreateAndPublish all work on this same path.
  ''' </summary>
  Public ReadOnly Property strPathFile() As String
    Get
      Return objSettings.strItemPathFile
    End Get
  End Property
#End Region

#Region "Items Collection"



  ''' <summary>
  ''' Reading this loads the item file on first use: a fresh table is made and LoadItems parses the
  ''' file into it. A load failure shows only in strError, and the table is still returned.
  ''' </summary>
  Public Property dtItems() As DataTable
    Get
      If mdtItems Is Nothing Then
        mdtItems = New DataTable
        LoadItems()
      End If


      Return mdtItems
    End Get
    Set(ByVal Value As DataTable)
      ' An assigned table is used as it is. FindWhseItem needs it to carry a primary key of
      ' warehouse and item number, and LoadItems will not reload it while it has rows.
      mdtItems = Value
    End Set
  End Property
  Public ReadOnly Property intCount() As Integer
    Get
      ' Reads the field directly and does not load the file. Before any load the field is Nothing,
      ' so the exception is caught and 0 is returned.
      Try
        Return mdtItems.Rows.Count
      Catch ex As Exception
        mstrError = ex.Message
        Return 0
      End Try
    End Get
  End Property

#Region "Preferred Methods for traversing and displaying"
  ''' <summary>
  ''' Selects rows of the loaded table that match a DataTable filter expression, sorted by the item
  ''' number column descending; it does not load the file itself. An invalid expression or an
  ''' unloaded table returns False with the message in strError and leaves the previous result in
  ''' place.
  ''' </summary>
  Public Function Filter(ByVal pstrSelect As String) As Boolean
    Try
      Dim pstrSort As String
      pstrSort = strIDTColumn(2) & " DESC"
      mdrFilteredRows = mdtItems.Select(pstrSelect, pstrSort)
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function
  Public ReadOnly Property objFilteredRows() As DataRow()
    Get
      ' With no earlier filter, an empty expression selects every row. If that Filter call fails,
      ' the property still returns Nothing.
      If mdrFilteredRows Is Nothing Then
        Filter("")
      End If

      Return mdrFilteredRows
    End Get
  End Property

#End Region

  ''' <summary>
  ''' Parses the item file only while the table has no rows, so repeated calls do not re-read it; to
  ''' reload, clear or replace the table first. A False from InternalLoadItems is rethrown and
  ''' caught here, giving False with strError set.
  ''' </summary>
  Public Function LoadItems() As Boolean
    Try
      If mdtItems Is Nothing Then
        mdtItems = New DataTable
      End If
      If mdtItems.Rows.Count = 0 Then
        If InternalLoadItems() = False Then
          Throw New Exception(mstrError)
        End If
      End If

      Return True

    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Returns a clsSLItem filled from the row at this zero-based position in file order, loading the
  ''' file first if needed. An index out of range is caught and gives an empty clsSLItem with
  ''' strError set.
  ''' </summary>
  Public Function Item(ByVal pintIndex As Integer) As clsSLItem
    Try
      Dim clsItemTemp As New clsSLItem
      Dim drCurrentRow As DataRow
      If mdtItems Is Nothing Then
        mdtItems = New DataTable
      End If
      If mdtItems.Rows.Count = 0 Then
        LoadItems()
      End If


      drCurrentRow = mdtItems.Rows(pintIndex)
      clsItemTemp.Fill(drCurrentRow)


      Return clsItemTemp
    Catch ex As Exception
      mstrError = ex.Message
      Return New clsSLItem
    End Try
  End Function

  Public Function FindItem(ByVal pstrItemNum As String) As clsSLItem
    Try
      Dim dr As DataRow
      Dim aobjKey(0) As String
      Dim objTempItem As New clsSLItem


      ' The item number is left-padded with zeros to the width of column 2, as stored in the file;
      ' with a width of 6, "123" becomes "000123".
      aobjKey(0) = pstrItemNum.PadLeft(Val(strIDTColumnLength(2)), "0")
      If mdtItems Is Nothing Then
        mdtItems = New DataTable
      End If
      If mdtItems.Rows.Count = 0 Then
        LoadItems()
      End If


      ' Searches by item number only, across all warehouses, and takes the first match. Quotes are
      ' doubled so the value stays a literal inside the filter expression.
      Dim adrFound() As DataRow = mdtItems.Select(strIDTColumn(2) & " = '" & aobjKey(0).Replace("'", "''") & "'")
      If adrFound.Length > 0 Then
        dr = adrFound(0)
      Else
        dr = Nothing
      End If
      ' A missing item gets a detached row that is never added to the table. The row carries the
      ' key and a placeholder name, and FillNew fills the item from it.
      If dr Is Nothing Then
        dr = mdtItems.NewRow
        dr.Item(2) = aobjKey(0)
        dr.Item(3) = "New Item Not in Item File"
        objTempItem.FillNew(dr)
      Else
        objTempItem.Fill(dr)
      End If

      Return objTempItem
    Catch ex As Exception
      ' Any failure returns an empty clsSLItem without setting strError.
      Return New clsSLItem
    End Try
  End Function

  Public Function FindWhseItem(ByVal pstrWhseCd As String, ByVal pstrItemNum As String) As clsSLItem
    Try
      Dim drTemp As DataRow
      Dim aobjKey(1) As String
      Dim clsItemTemp As New clsSLItem

      ' The warehouse code is right-padded with spaces and the item number left-padded with zeros,
      ' matching how the file stores them; with widths of 6, warehouse "1" and item "45" give "1
      ' " and "000045".
      aobjKey(0) = pstrWhseCd.PadRight(Val(strIDTColumnLength(1)), " ")
      aobjKey(1) = pstrItemNum.PadLeft(Val(strIDTColumnLength(2)), "0")
      If mdtItems Is Nothing Then
        mdtItems = New DataTable
      End If
      If mdtItems.Rows.Count = 0 Then
        LoadItems()
      End If


      ' Rows.Find uses the two-column primary key set by InternalLoadItems. Without a key it
      ' throws, and the catch returns an empty clsSLItem.
      drTemp = mdtItems.Rows.Find(aobjKey)
      If drTemp Is Nothing Then
        drTemp = mdtItems.NewRow
        drTemp.Item(2) = aobjKey(1)
        drTemp.Item(3) = "New Item Not in Item File"
        clsItemTemp.FillNew(drTemp)
      Else
        clsItemTemp.Fill(drTemp)

      End If
      Return clsItemTemp
    Catch ex As Exception
      Return New clsSLItem
    End Try
  End Function

  Public Function FindViaDACLogic(ByVal tstrBarcode As String, Optional ByVal pstrBCType As String = "None") As clsSLItem
    Try
      Dim pstrBarcode As String = tstrBarcode

      ' The barcode is trimmed, and codes shorter than six characters are left-padded with zeros,
      ' so "45" becomes "000045".
      tstrBarcode = tstrBarcode.Trim()

      pstrBarcode = tstrBarcode
      If tstrBarcode.Length < 6 Then
        tstrBarcode = tstrBarcode.PadLeft(6, "0")
        pstrBarcode = tstrBarcode
      End If

      Dim objTempItem As New clsSLItem

      Return objTempItem


    Catch ex As Exception
      mstrError = ex.Message()
      Return New clsSLItem
    End Try
  End Function


  Private Function FindScan(ByVal pstrBarcode As String) As clsSLItem
    Try
      Dim pclsItem As New clsSLItem

      Return pclsItem

    Catch ex As Exception
      mstrError = ex.Message
      Return New clsSLItem
    End Try
  End Function

#End Region
#Region "Populate Items Collection"


  ''' <summary>
  ''' Builds the 29 columns named by strIDTColumn, parses the item file, then sets the warehouse and
  ''' item number columns as the primary key. The column and key stages stop with False and their
  ''' own message in strError.
  ''' </summary>
  Private Function InternalLoadItems() As Boolean
    Dim intCtr As Integer
    ' Load table structure
    Try
      ' Columns are added only on the first load, so a table that already has columns keeps its
      ' layout.
      If mdtItems.Columns.Count = 0 Then
        For intCtr = 0 To 28
          mdtItems.Columns.Add(strIDTColumn(intCtr))
        Next
      End If
    Catch ex As Exception
      mstrError = "Error: InternalLoadItems - problem with columns. " & ex.Message
      Return False
    End Try

    Try
      If InternalLoadItemsFromFile(strPathFile) = False Then
        mstrError = "Error: InternalLoadItems - problem with item file. "
      End If

    Catch ex As Exception
      mstrError = "Error: InternalLoadItems - problem with Item.DAT file. " & ex.Message
      Return False
    End Try
    ' Setting the key checks the rows already loaded, so a duplicate warehouse and item number
    ' pair in the file makes this throw and the load reports duplicates.
    Try
      Dim aCols(2) As DataColumn
      aCols(0) = mdtItems.Columns(1)
      aCols(1) = mdtItems.Columns(2)

      mdtItems.PrimaryKey = aCols
    Catch ex As Exception
      mstrError = "Error: InternalLoadItems - duplicates in items file. " & ex.Message
      Return False
    End Try

    Return True
  End Function

  ''' <summary>
  ''' Reads the file line by line as fixed-width records. Each field starts where the previous one
  ''' ended, and its width comes from strIDTColumnLength.
  ''' </summary>
  Private Function InternalLoadItemsFromFile(ByVal pstrPathFile As String) As Boolean
    Try

      Dim strFromFile As String = ""
      Dim intValueLength As Integer = 0

      Dim intColNum As Integer = 0
      Dim strValue As String = ""

      Dim swFile As StreamReader
      Dim drTempRow As DataRow
      Dim intFileRowNum As Integer = 0
      Dim intCurentRowLen As Integer = 0

      Dim intLastCharPosition As Integer = 0
      Dim intNextCharPosition As Integer = 0
      Dim intFileRowLen As Integer = 0
      Dim strCurrentLine As String
      Dim strOldKey As String

      intLastCharPosition = 0
      strValue = ""

      intNextCharPosition = 0

      intFileRowNum = 0
      intFileRowLen = 0

      swFile = File.OpenText(pstrPathFile)
      strOldKey = ""

      Do While swFile.Peek() <> -1
        ' Uses the dtItems property, which returns the existing table here without loading again,
        ' because mdtItems already exists when this runs.
        drTempRow = dtItems.NewRow
        ' The offset is reset for each line. The width read for a field is added to the offset
        ' before the next field is read, so with widths 2 and 6 the third field starts at position
        ' 8.
        intLastCharPosition = 0
        strFromFile = swFile.ReadLine()
        For intColNum = 0 To 28
          Try
            If intColNum = 0 Then ' must start with IB
              Try
                intValueLength = Val(strIDTColumnLength(intColNum))
                strValue = strFromFile.Substring(intLastCharPosition, intValueLength)

                drTempRow.Item(intColNum) = strValue.PadLeft(intValueLength)

                ' Only lines whose first field is "IB" become rows. Other lines are dropped before
                ' the row is added.
                If drTempRow.Item(intColNum) <> "IB" Then
                  Continue Do
                End If

              Catch ex2 As Exception
                ' A line too short to hold the topic, such as an empty line, is skipped, and
                ' reading goes on with the next line.
                Continue Do
              End Try
            ElseIf intColNum = 1 Then ' whse
              Try
                intLastCharPosition = intLastCharPosition + intValueLength
                intValueLength = Val(strIDTColumnLength(intColNum))
                strValue = strFromFile.Substring(intLastCharPosition, intValueLength)
                drTempRow.Item(intColNum) = strValue.PadLeft(intValueLength)
                If strOldKey = "" Then
                  strOldKey = drTempRow.Item(intColNum)
                Else
                  If strOldKey <> drTempRow.Item(intColNum) Then
                    strOldKey = drTempRow.Item(intColNum)
                  End If
                End If
              Catch ex As Exception
                ' A line too short for this field gets "?" padded to the field width. Because the
                ' offset keeps advancing, every later field of that line also becomes "?", yet the
                ' line still becomes a row.
                strValue = "?"
                drTempRow.Item(intColNum) = strValue.PadLeft(intValueLength)
              End Try
            Else

              Try
                intLastCharPosition = intLastCharPosition + intValueLength
                intValueLength = Val(strIDTColumnLength(intColNum))
                ' Substring returns exactly the field width, so the padding only has an effect in
                ' the catch path below.
                strValue = strFromFile.Substring(intLastCharPosition, intValueLength)
                drTempRow.Item(intColNum) = strValue.PadLeft(intValueLength)


              Catch ex As Exception
                strValue = "?"
                drTempRow.Item(intColNum) = strValue.PadLeft(intValueLength)
              End Try
            End If
          Catch ex As Exception
            ' Keeps one bad column from aborting the line. Only the last such message stays in
            ' strError.
            mstrError = ex.Message
          End Try
        Next
        dtItems.Rows.Add(drTempRow)
        intFileRowLen = intFileRowLen + 1

      Loop
      swFile.Close()
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

#End Region


#Region "Load all DB Items into temp table for Type in"
  ''' <summary>
  ''' Creates an empty table when nothing is loaded, so the count is 0 before a database load runs.
  ''' </summary>
  Public ReadOnly Property intDBCount() As Integer
    Get
      If mdtDBItems Is Nothing Then
        mdtDBItems = New DataTable
      End If
      Return mdtDBItems.Rows.Count
    End Get
  End Property

  ''' <summary>
  ''' Returns Nothing until LoadDBItems or LoadDBItemsV2 succeeds, unlike intDBCount, which creates
  ''' an empty table.
  ''' </summary>
  Public ReadOnly Property dtDBItems() As DataTable
    Get
      Return mdtDBItems
    End Get
  End Property

  ''' <summary>
  ''' Reads every non-deleted, sellable item whose number is at most six characters into a new
  ''' mdtDBItems, with constants for warehouse, returns, sub-item, quantities and status. This query
  ''' has no QOHSSU, CatNo, SCNo, PCNo, Brand or PHNo columns, so after this load CreateItemsFile
  ''' writes zero-filled defaults for those fields.
  ''' </summary>
  Public Function LoadDBItems() As Boolean
    Try
      Dim pstrSQL As String = ""

      Dim pSqlConnection As New SqlConnection
      Dim pSqlCommand As New SqlCommand
      Dim pSqlDataReader As SqlDataReader
      Dim pstrLogo As String = ""

      Try

        ' Any open failure is rethrown as a plain Exception, which the outer catch turns into
        ' False with the message logged.
        pSqlConnection.ConnectionString = gstrAdminCnn
        pSqlConnection.Open()
        If pSqlConnection.State <> ConnectionState.Open Then
        End If
      Catch oleDBe As System.Data.OleDb.OleDbException
        Throw New Exception(oleDBe.Message)
      Catch idEx As System.Data.InvalidExpressionException
        Throw New Exception(idEx.Message)
      Catch ex As Exception

        Throw New Exception(ex.Message)
      End Try
      Try
        mstrError = ""
        pstrSQL = " select 'IB' as Topic, '1' as Whse, I.num, I.name, "
        pstrSQL = pstrSQL & " I.Unit1UM as UM1, I.Unit2UM as UM2, I.Unit3UM as UM3, I.Unit4UM as UM4,"
        pstrSQL = pstrSQL & " I.Unit1Sellable as U1S,I.Unit2Sellable as U2S,I.Unit3Sellable as U3S,I.Unit4Sellable as U4S,"
        pstrSQL = pstrSQL & " I.Unit1Multiplier as QM1,I.Unit2Multiplier as QM2,I.Unit3Multiplier as QM3,I.Unit4Multiplier as QM4,"
        ' Each UPC column is a scalar subquery that takes one scan code for that unit number. An
        ' item with no code for a unit gets NULL, which CreateItemsFile writes as blanks.
        pstrSQL = pstrSQL & " UPC1=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 1),"
        pstrSQL = pstrSQL & " UPC2=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 2),"
        pstrSQL = pstrSQL & " UPC3=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 3),"
        pstrSQL = pstrSQL & " UPC4=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 4),"
        pstrSQL = pstrSQL & " ' ' as RtlPak, 'Y' as GRet, '000000' as SubItem, "
        pstrSQL = pstrSQL & " '0' as QOH1, '0' as QOH2, '0' as QOH3, '0' as QOH4, "
        pstrSQL = pstrSQL & " 'A' as status, I.stdsellUnit as SSU"
        pstrSQL = pstrSQL & " from seltavo.item I join seltavo.object O on (O.clsid =2 and O.objid =I.objid)"
        ' The length test keeps item numbers within the six-character field the file uses.
        pstrSQL = pstrSQL & " where (O.objdeleted = 0 And I.sellingstatus = 1 and len(I.num) < 7) order by num "

        If pstrSQL.Trim.Length = 0 Then
          gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
          Throw New Exception("Problem with SQL query: ")
        Else
          ' begin - form sql query:

          pSqlCommand = New SqlCommand(pstrSQL, pSqlConnection)
          pSqlDataReader = pSqlCommand.ExecuteReader()
        End If
      Catch exSQL As Exception
        mstrError = exSQL.Message
        gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        pSqlConnection.Dispose()
        Throw New Exception(mstrError)
      End Try

      Try
        If mdtDBItems IsNot Nothing Then
          mdtDBItems = Nothing
        End If
        ' A new table is built on each load, so its columns always match the query just run.
        mdtDBItems = New DataTable
        mdtDBItems.Load(pSqlDataReader)

        pSqlDataReader.Close()

      Catch exLoad As Exception
        mstrError = exLoad.Message
        gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        pSqlDataReader.Close()
        pSqlConnection.Dispose()
        Throw New Exception(mstrError)

      End Try

      Try
        ' A failure while closing is logged, but the method still returns True because the data is
        ' already loaded.
        pSqlConnection.Close()
        pSqlConnection.Dispose()
        pSqlConnection = Nothing
      Catch ex2 As Exception
        mstrError = ex2.Message
        gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
      End Try
      Return True

    Catch ex As Exception
      mstrError = ex.Message
      gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)

      Return False
    End Try

  End Function
  ''' <summary>
  ''' Same flow as LoadDBItems, but RtlPak comes from the item description and six more columns are
  ''' read, so every field CreateItemsFile writes has a source. CreateAndPublish uses this version.
  ''' </summary>
  Public Function LoadDBItemsV2() As Boolean
    Try
      Dim pstrSQL As String = ""

      Dim pSqlConnection As New SqlConnection
      Dim pSqlCommand As New SqlCommand
      Dim pSqlDataReader As SqlDataReader
      Dim pstrLogo As String = ""

      Try

        pSqlConnection.ConnectionString = gstrAdminCnn
        pSqlConnection.Open()
        If pSqlConnection.State <> ConnectionState.Open Then
        End If
      Catch oleDBe As System.Data.OleDb.OleDbException
        Throw New Exception(oleDBe.Message)
      Catch idEx As System.Data.InvalidExpressionException
        Throw New Exception(idEx.Message)
      Catch ex As Exception

        Throw New Exception(ex.Message)
      End Try
      Try
        mstrError = ""

        pstrSQL = " select 'IB' as Topic, '1' as Whse, I.num, I.name, "
        pstrSQL = pstrSQL & " I.Unit1UM as UM1, I.Unit2UM as UM2, I.Unit3UM as UM3, I.Unit4UM as UM4,"
        pstrSQL = pstrSQL & " I.Unit1Sellable as U1S,I.Unit2Sellable as U2S,I.Unit3Sellable as U3S,I.Unit4Sellable as U4S,"
        pstrSQL = pstrSQL & " I.Unit1Multiplier as QM1,I.Unit2Multiplier as QM2,I.Unit3Multiplier as QM3,I.Unit4Multiplier as QM4,"
        pstrSQL = pstrSQL & " UPC1=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 1),"
        pstrSQL = pstrSQL & " UPC2=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 2),"
        pstrSQL = pstrSQL & " UPC3=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 3),"
        pstrSQL = pstrSQL & " UPC4=(select top 1 scancode from seltavo.scancode S where S.Itemoid = I.objid and S.Unit = 4),"
        ' Isnull keeps a missing description from arriving as DBNull, which would fail the string
        ' conversion in CreateItemsFile and fall back to blanks.
        pstrSQL = pstrSQL & " Isnull(I.Description, ' ') as RtlPak, 'Y' as GRet, '000000' as SubItem, "
        pstrSQL = pstrSQL & " '0' as QOH1, '0' as QOH2, '0' as QOH3, '0' as QOH4, "
        pstrSQL = pstrSQL & " 'A' as status, I.stdsellUnit as SSU, "
        ' QOHSSU and PHNo are constants, and the class, manufacturer and brand ids default to 0
        ' when NULL. CatNo has no Isnull, so a NULL category reaches CreateItemsFile as DBNull and
        ' is written as its zero default.
        pstrSQL = pstrSQL & " '0' as QOHSSU, CategoryOID as CatNo, Isnull(I.ClassOID, 0) as SCNo, Isnull(I.MnfrOID, 0) as PCNo, isnull(I.BrandOID,0) as Brand, '0' as PHNo "
        pstrSQL = pstrSQL & " from seltavo.item I join seltavo.object O on (O.clsid =2 and O.objid =I.objid)"
        pstrSQL = pstrSQL & " where (O.objdeleted = 0 And I.sellingstatus = 1 and len(I.num) < 7 ) order by I.num "

        If pstrSQL.Trim.Length = 0 Then
          gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
          Throw New Exception("Problem with SQL query: ")
        Else
          ' begin - form sql query:

          pSqlCommand = New SqlCommand(pstrSQL, pSqlConnection)
          pSqlDataReader = pSqlCommand.ExecuteReader()
        End If
      Catch exSQL As Exception
        mstrError = exSQL.Message
        gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        ' Unlike LoadDBItems, the failing SQL text is also written to the log.
        gclsSLSettings.WriteToLogFile(2, "*** " & pstrSQL)
        pSqlConnection.Dispose()
        Throw New Exception(mstrError)
      End Try

      Try
        If mdtDBItems IsNot Nothing Then
          mdtDBItems = Nothing
        End If
        mdtDBItems = New DataTable
        mdtDBItems.Load(pSqlDataReader)

        pSqlDataReader.Close()

      Catch exLoad As Exception
        mstrError = exLoad.Message
        gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        pSqlDataReader.Close()
        pSqlConnection.Dispose()
        Throw New Exception(mstrError)

      End Try

      Try
        pSqlConnection.Close()
        pSqlConnection.Dispose()
        pSqlConnection = Nothing
      Catch ex2 As Exception
        mstrError = ex2.Message
        gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
      End Try
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)

      Return False
    End Try

  End Function

  ''' <summary>
  ''' Rewrites the item file from mdtDBItems, which must already be loaded, or the loop throws and
  ''' False is returned. Each "IB" row becomes one record of 35 fixed-width fields in a set order;
  ''' when every value fits its width, a record is 226 characters.
  ''' </summary>
  Public Function CreateItemsFile() As Boolean
    Dim strLocalImportPath, strPathFile, strRecord, strTopic As String
    Dim rowCtr As Integer

    Try
      strLocalImportPath = objSettings.strLocalImportPath
      strPathFile = objSettings.strItemPathFile

      strRecord = ""
      If Not System.IO.Directory.Exists(strLocalImportPath) Then
        System.IO.Directory.CreateDirectory(strLocalImportPath)
      End If

      ' The file is deleted and recreated on every build, so its last write time is the time of
      ' the last rebuild, which isFileExpired reads.
      If System.IO.File.Exists(strPathFile) Then
        System.IO.File.Delete(strPathFile)
      End If
      Using sw As System.IO.StreamWriter = System.IO.File.CreateText(strPathFile)

        ' The file starts with an empty line, which the loader skips because it is too short to
        ' hold the topic.
        sw.WriteLine("")
      End Using

      strTopic = ""
      strRecord = ""


      ' Each field is read in its own Try, so a missing column or a DBNull value, which cannot
      ' convert to String, gives that field's default instead of losing the record.
      For rowCtr = 0 To mdtDBItems.Rows.Count - 1
        Try
          strTopic = mdtDBItems.Rows(rowCtr).Item("Topic")
          If Not strTopic = "IB" Then
            Continue For
          End If
        Catch ex4 As Exception
          strTopic = ""
          Continue For
        End Try

        strRecord = strTopic

        Try
          ' Text fields are right-padded with spaces and cut to width by Validate. Numeric fields
          ' go through formatRJZeroFilled, which pads with zeros but does not cut.
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("Whse"), 6, "R")

        Catch ex As Exception
          strRecord = strRecord & Validate("1", 6, "R")
        End Try
        Try
          ' Item numbers are left-padded with zeros to six characters, matching the key padding
          ' that FindItem and FindWhseItem apply.
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("Num"), 6, "L", "0")
        Catch ex As Exception
          strRecord = strRecord & Validate("0", 6, "L", "0")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("Name"), 35, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 35, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UM1"), 3, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 3, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UM2"), 3, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 3, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UM3"), 3, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 3, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UM4"), 3, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 3, "R")
        End Try
        Try
          strRecord = strRecord & formatYesNo(mdtDBItems.Rows(rowCtr).Item("U1S"))
        Catch ex As Exception
          strRecord = strRecord & "N"
        End Try
        Try
          strRecord = strRecord & formatYesNo(mdtDBItems.Rows(rowCtr).Item("U2S"))
        Catch ex As Exception
          strRecord = strRecord & "N"
        End Try
        Try
          strRecord = strRecord & formatYesNo(mdtDBItems.Rows(rowCtr).Item("U3S"))
        Catch ex As Exception
          strRecord = strRecord & "N"
        End Try
        Try
          strRecord = strRecord & formatYesNo(mdtDBItems.Rows(rowCtr).Item("U4S"))
        Catch ex As Exception
          strRecord = strRecord & "N"
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("QM1"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("QM2"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("QM3"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("QM4"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UPC1"), 15, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 15, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UPC2"), 15, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 15, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UPC3"), 15, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 15, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("UPC4"), 15, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 15, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("RtlPak"), 10, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 10, "R")
        End Try
        Try
          strRecord = strRecord & formatYesNo(mdtDBItems.Rows(rowCtr).Item("GRet"))
        Catch ex As Exception
          ' GRet defaults to "Y" on failure, unlike the sellable flags, which default to "N".
          strRecord = strRecord & "Y"
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("SubItem"), 6)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 6)
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("QOH1"), 7, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 7, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("QOH2"), 7, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 7, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("QOH3"), 7, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 7, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("QOH4"), 7, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate(" ", 7, "R")
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("Status"), 1, "R")
        Catch ex As Exception
          ' Status falls back to "A", the same constant both queries select.
          strRecord = strRecord & "A"
        End Try
        Try
          strRecord = strRecord & Validate(mdtDBItems.Rows(rowCtr).Item("SSU"), 1, "R")
        Catch ex As Exception
          strRecord = strRecord & Validate("1", 1, "R")
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("QOHSSU"), 8)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 8)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("CatNo"), 2)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 2)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("SCNo"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try

        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("PCNo"), 5)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 5)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("Brand"), 10)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 10)
        End Try
        Try
          strRecord = strRecord & formatRJZeroFilled(mdtDBItems.Rows(rowCtr).Item("PHNo"), 4)
        Catch ex As Exception
          strRecord = strRecord & formatRJZeroFilled("0", 4)
        End Try

        ' The file is reopened in append mode for each record, after the empty first line written
        ' above.
        Using sw As StreamWriter = File.AppendText(strPathFile)

          sw.WriteLine(strRecord)
        End Using
      Next

      ' strRecord holds the last record built, so the message reports "file saved." once any "IB"
      ' row has been written. The method returns True in either case.
      If strRecord.Length = 0 Then
        mstrMessage = "file could not be created."
      Else
        mstrMessage = "file saved."
      End If
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Right-justifies by padding with spaces, then turning every space into "0", including any
  ''' inside the value; "12" at width 5 gives "00012". A value longer than the width is returned
  ''' uncut, and Nothing gives all zeros through the catch.
  ''' </summary>
  Private Function formatRJZeroFilled(ByVal pstrvalue As String, ByVal pintLength As Integer) As String
    Try
      pstrvalue = pstrvalue.PadLeft(pintLength)
      pstrvalue = pstrvalue.Replace(" ", "0")
    Catch ex As Exception
      pstrvalue = ""
      pstrvalue = pstrvalue.PadLeft(pintLength)
      pstrvalue = pstrvalue.Replace(" ", "0")
    End Try
    Return pstrvalue

  End Function

  Private Function formatYesNo(ByVal pstrvalue As String) As String
    Try
      ' Only "1" or "Y" gives "Y". "0", any other text and Nothing all give "N".
      Select Case pstrvalue

        Case "0"
          pstrvalue = "N"
        Case "1", "Y"
          pstrvalue = "Y"
        Case Else
          pstrvalue = "N"
      End Select

    Catch ex As Exception
      pstrvalue = "N"
    End Try
    Return pstrvalue

  End Function


#End Region
#Region "Create the Item file (Item.DAT)"

  ''' <summary>
  ''' The contents build up across Validate calls from both CreateItemsFile and WriteToFile, and are
  ''' reset only when WriteToFile starts.
  ''' </summary>
  Public ReadOnly Property strProblems() As String
    Get
      Return mstrProblemContents
    End Get
  End Property


#End Region

#Region "Old Routines to create item file"
  ''' <summary>
  ''' Sets the data and problem file paths in the import folder and recreates both as empty files;
  ''' for "Item.DAT", the problem file is "ProblemItem.DAT". A failed delete is ignored, and the
  ''' recreate then fails if the file is still locked, giving False.
  ''' </summary>
  Public Function ClearFile(ByVal pstrFile As String) As Boolean
    Try


      mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
      mstrProblemFile = objSettings.strLocalImportPath & "\" & "Problem" & pstrFile
      Dim strPath As String = objSettings.strLocalImportPath
      Dim strErr As String = ""

      ' Check if exists... if not create path.
      If Not System.IO.Directory.Exists(strPath) Then
        System.IO.Directory.CreateDirectory(strPath)
      End If

      ' check to see if the file exists.

      If System.IO.File.Exists(mstrFile) Then
        Try
          System.IO.File.Delete(mstrFile)
        Catch ex As Exception
        End Try
      End If

      System.IO.File.Create(mstrFile).Close()
      If System.IO.File.Exists(mstrProblemFile) Then
        Try
          System.IO.File.Delete(mstrProblemFile)
        Catch ex As Exception
        End Try

      End If
      System.IO.File.Create(mstrProblemFile).Close()
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Builds one record per grid row from cells 0 to 34 in a fixed-width layout, collects all
  ''' records in memory, then appends them and the problem list in one write each. Because it
  ''' appends, ClearFile is expected to run first to empty both files and set the problem file path.
  ''' </summary>
  Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As System.Windows.Forms.DataGridView) As Boolean
    Try

      mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
      Dim strPath As String = objSettings.strLocalImportPath
      Dim rowCtr As Integer

      ' Check if exists... if not create path.
      If Not System.IO.Directory.Exists(strPath) Then
        System.IO.Directory.CreateDirectory(strPath)
      End If

      Dim strLine As String = ""
      Dim strField As String = ""
      mstrProblemContents = ""

      strLine = ""
      strField = ""


      For rowCtr = 0 To dg.Rows.Count - 1
        ' Rows whose item number is longer than six characters after trimming are listed as
        ' problems and left out of the file.
        strField = dg.Rows(rowCtr).Cells(2).Value.ToString
        If strField.Trim.Length > 6 Then
          mstrProblemContents = mstrProblemContents & "Too Long (6): " & strField & vbCrLf
          Continue For
        End If
        ' The topic cell is written as it is, without a width check.
        strLine = strLine & dg.Rows(rowCtr).Cells(0).Value.ToString
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(1).Value.ToString, 6, "R")
        strLine = strLine & Validate(strField, 6, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(3).Value.ToString, 35, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(4).Value.ToString, 3, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(5).Value.ToString, 3, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(6).Value.ToString, 3, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(7).Value.ToString, 3, "R")
        ' Only the exact text "1" gives "Y"; any other text, including "Y", gives "N".
        If dg.Rows(rowCtr).Cells(8).Value.ToString = "1" Then
          strLine = strLine & "Y"
        Else
          strLine = strLine & "N"
        End If
        If dg.Rows(rowCtr).Cells(9).Value.ToString = "1" Then
          strLine = strLine & "Y"
        Else
          strLine = strLine & "N"
        End If
        If dg.Rows(rowCtr).Cells(10).Value.ToString = "1" Then
          strLine = strLine & "Y"
        Else
          strLine = strLine & "N"
        End If
        If dg.Rows(rowCtr).Cells(11).Value.ToString = "1" Then
          strLine = strLine & "Y"
        Else
          strLine = strLine & "N"
        End If
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(12).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(13).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(14).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(15).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(16).Value.ToString, 15, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(17).Value.ToString, 15, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(18).Value.ToString, 15, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(19).Value.ToString, 15, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(20).Value.ToString, 10, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(21).Value.ToString, 1, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(22).Value.ToString, 6, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(23).Value.ToString, 7, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(24).Value.ToString, 7, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(25).Value.ToString, 7, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(26).Value.ToString, 7, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(27).Value.ToString, 1, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(28).Value.ToString, 1, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(29).Value.ToString, 8, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(30).Value.ToString, 2, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(31).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(32).Value.ToString, 5, "L", "0")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(33).Value.ToString, 10, "R")
        strLine = strLine & Validate(dg.Rows(rowCtr).Cells(34).Value.ToString, 4, "L", "0")
        ' Records are joined with CR LF and written together after the loop, so a Nothing cell
        ' value fails the whole call before anything is written.
        strLine = strLine & vbCrLf

      Next

      File.AppendAllText(mstrFile, strLine)
      File.AppendAllText(mstrProblemFile, mstrProblemContents)
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Replaces each character outside letters, digits, space and . &amp; # ( ) - / with a space,
  ''' then fits the result to pintLen and pads it left or right with pstrPadChar. A trimmed value
  ''' that is still too long is logged to the problem text and cut; for example, "AB*C" at width 6,
  ''' right-padded, gives "AB C  ".
  ''' </summary>
  Private Function Validate(ByVal pstrValue As String, ByVal pintLen As Integer, ByVal pstrLorR As String, Optional ByVal pstrPadChar As String = " ") As String
    Dim strRegExCharsName As String = "[^A-Za-z0-9. &#()\-/]"

    Try

      Dim strTest As String = System.Text.RegularExpressions.Regex.Replace(pstrValue, strRegExCharsName, " ")

      ' check length.
      If strTest.Trim.Length > pintLen Then

        mstrProblemContents = mstrProblemContents & "Too Long (" & pintLen.ToString & "): " & pstrValue & vbCrLf

        ' The cut is taken after trimming, so at width 3 the value "  ABCDE" becomes "ABC".
        strTest = strTest.Trim.Substring(0, pintLen)
      End If
      ' Reached when only surrounding spaces make the value too long; "  AB  " at width 3 trims to
      ' "AB" and is then padded to "AB ".
      If strTest.Length > pintLen Then
        strTest = strTest.Trim
      End If
      If strTest.Length <= pintLen Then
        If pstrLorR = "L" Then
          strTest = strTest.PadLeft(pintLen, pstrPadChar)

        Else
          strTest = strTest.PadRight(pintLen, pstrPadChar)
        End If

      End If
      Return strTest
    Catch ex As Exception
      mstrError = ex.Message
      ' A Nothing value makes Regex.Replace throw, so an empty string comes back instead of a
      ' padded field.
      Return ""
    End Try


  End Function


#End Region
#Region "Create Item.DAT and send to Host or Expresso"
  ''' <summary>
  ''' Rebuilds the item file from the database when it has expired or pblnForceCreate is set, then
  ''' publishes it through the host server; an unexpired file is published as it is. The steps run
  ''' in the order load, create, publish, and the first failure stops the rest with the reasons
  ''' joined in strError.
  ''' </summary>
  Public Function CreateAndPublish(Optional ByVal pblnForceCreate As Boolean = False) As Boolean
    Try
      ' check for file
      Dim blnFileExpired As Boolean = isFileExpired()

      If pblnForceCreate Then
        blnFileExpired = True
      End If
      If blnFileExpired Then 'old or forced update
        ' Create
        mstrError = ""
        ' LoadDBItemsV2 supplies every column that CreateItemsFile writes.
        If LoadDBItemsV2() = False Then
          mstrError = mstrError & "Could not load DB. " & vbCrLf
          Throw New Exception(mstrError)
        End If

        If CreateItemsFile() = False Then
          mstrError = mstrError & "Could not create file. " & vbCrLf
          Throw New Exception(mstrError)
        End If
        ' Publish
        If objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) = False Then
          mstrError = mstrError & "Could not publish file. " & vbCrLf
          Throw New Exception(mstrError)
        End If
      Else
        ' The message says "today" because isFileExpired counts calendar days since the last
        ' write.
        mstrMessage = "Already created file today."
        ' Publish
        If objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) = False Then
          mstrError = mstrError & "Could not publish file. " & vbCrLf
          Throw New Exception(mstrError)
        End If
      End If
      Return True
    Catch ex As Exception
      mstrError = ex.Message
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Reports whether the item file needs rebuilding. A missing file, or any error reading its write
  ''' time, counts as expired.
  ''' </summary>
  Public Function isFileExpired() As Boolean
    Try
      If Not File.Exists(strPathFile) Then
        Return True
      End If
      Dim mdt1 As Date
      Dim mdt2 As Date
      Dim mts As TimeSpan
      mdt1 = DateTime.Now
      mdt2 = File.GetLastWriteTime(strPathFile)

      ' The span is measured from midnight of the last write day. Written yesterday at 23:50 and
      ' checked today at 00:05 gives 1 day, so the file has expired. Written today at 08:00 and
      ' checked at 17:00 gives 0 days, so it has not.
      mts = mdt1.Subtract(mdt2.Date)

      If mts.Days > 0 Then
        Return True
      Else
        Return False
      End If
    Catch ex As Exception
      Return True
    End Try
  End Function


#End Region
End Class
