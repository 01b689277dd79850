' Exchanges inventory counts between a SQL Server database and local files, in two directions.
' Outbound, LoadDB fills mdtDB with every non-deleted item and its on-hand quantity in its
' standard sell unit, UpdateSSU can set a count in each row's unit column, CreateFile writes those
' counts as item,unit,qty lines, and CreateAndPublish runs the load, write and publish steps when
' the file is out of date. Inbound, LoadInvFiles lists count files, LoadInvFile or ImportFile
' parses one into mdtINVFile with an item lookup per line, CreateInvBatch writes that table as one
' batch in a single transaction, and DeleteFile archives the processed file. ClearFile,
' WriteToFile and Validate separately turn DataGridView rows into fixed-width records and collect
' over-long values as problem text. Most methods catch their own errors and report them through a
' Boolean result and strError.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.VisualBasic.FileIO


Public Class clsSLInvSnapshot


    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Read once when the instance is created, so objSettings must already be set up, and a later
    ''' change to strLocalExportPath is not seen by CreateFile or ClearFile.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalExportPath
    ''' <summary>
    ''' Filled only by LoadDB, which replaces it on each call; UpdateSSU and CreateFile work on it
    ''' in place, so calling them before LoadDB raises an error that each turns into a False return.
    ''' </summary>
    Private mdtDB As DataTable
    Private mintDBCount As Integer
    ''' <summary>
    ''' Import-folder path of the file last named to ClearFile or WriteToFile.
    ''' </summary>
    Private mstrFile As String = ""
    ''' <summary>
    ''' Set only by ClearFile; WriteToFile appends to it, so ClearFile must run on this instance
    ''' before WriteToFile for the problem text to land in a named file.
    ''' </summary>
    Private mstrProblemFile As String = ""
    ''' <summary>
    ''' Filled by Validate during one WriteToFile call, cleared at the start of the next, and
    ''' exposed through strProblems.
    ''' </summary>
    Private mstrProblemContents As String = ""

    ''' <summary>
    ''' One-column list of file names built by LoadInvFiles, from which a caller picks the value for
    ''' strSelInvFile.
    ''' </summary>
    Private mdtINVFiles As DataTable
    Private mstrSelInvFile As String
    ''' <summary>
    ''' Parsed rows of the chosen count file, rebuilt by LoadInvFile or ImportFile and read row by
    ''' row by CreateInvBatch.
    ''' </summary>
    Private mdtINVFile As DataTable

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

    ''' <summary>
    ''' Both names come from objSettings on every read; CreateFile writes to strPathFile,
    ''' isFileExpired checks its write time, and CreateAndPublish passes both to the publish call.
    ''' </summary>
    Public ReadOnly Property strFilename() As String
        Get
            Return objSettings.strInventoryFilename
        End Get
    End Property

    Public ReadOnly Property strPathFile() As String
        Get
            Return objSettings.strInventoryPathFile
        End Get

    End Property
    ''' <summary>
    ''' Creates an empty table when none exists yet, so it returns 0 before LoadDB instead of
    ''' failing, and dtDB then returns that empty table rather than Nothing.
    ''' </summary>
    Public ReadOnly Property intDBCount() As Integer
        Get
            If mdtDB Is Nothing Then
                mdtDB = New DataTable
            End If

            Return mdtDB.Rows.Count
        End Get

    End Property
    Public ReadOnly Property dtDB() As DataTable
        Get
            Return mdtDB
        End Get
    End Property

    ''' <summary>
    ''' Opens its own connection with gstrAdminCnn, runs one item query and loads the result into a
    ''' fresh mdtDB. Each inner Try rewraps its exception with the same message, so the outer Catch
    ''' logs it, sets strError and returns False; True means the table was loaded.
    ''' </summary>
    Public Function LoadDB() As Boolean

        Dim strSQL As String = ""
        Dim cnn As New SqlConnection
        Dim cmdSQL As New SqlCommand
        Dim rd As SqlDataReader
        Dim strAdditional As String = ""
        Dim intClsOID As Integer

        Try
            ' check to make sure there is a connection
            Try

                cnn.ConnectionString = gstrAdminCnn
                cnn.Open()
                If cnn.State <> ConnectionState.Open Then
                    ' couldn't connect to the DB
                End If

            Catch oexc As OleDb.OleDbException
                Throw New Exception(oexc.Message)
            Catch Iexc As InvalidExpressionException
                Throw New Exception(Iexc.Message)
            Catch exc As Exception
                Throw New Exception(exc.Message)
            End Try

            Try
                mstrError = ""
                ' The value 1 is written into every tax-stamp filter of the query and returned as
                ' the constant TSOID column, so only stock held under tax stamp 1 is counted.
                intClsOID = 1


                ' Columns come back under these aliases; CreateFile reads ItemNum and UpdateSSU
                ' reads SSU by name, so renaming an alias breaks them.
                strSQL = " select I.CategoryOID as CatOID, T.Num as CatNum, T.name as Category, " & _
                         " C.objID as ClassOID, C.num as ClassNum, C.name as Class, " & _
                         " I.objID as ItemOID, I.num as ItemNum, I.name as Item, " & intClsOID.ToString & " as TSOID "
                strSQL = strSQL & " , I.stdsellunit as SSU "
                ' SSQOH sums quantityremaining for the item under the tax stamp and divides it
                ' down to the standard sell unit, a missing multiplier counting as 1 and a sell
                ' unit outside 1 to 4 giving 0. For example, with sell unit 3, 240 on hand,
                ' Unit2Multiplier 12 and Unit3Multiplier 2, the result is 240 / 12 / 2 = 10.
                strSQL = strSQL & " , (case I.StdSellUnit when 1 then isnull((select sum(H.quantityremaining) from seltavo.iteminventoryonhand H where H.itemoid = I.objid and H.taxstampoid =" & intClsOID.ToString & " ),0) "
                strSQL = strSQL & " when 2 then isnull((select sum(H.quantityremaining) from seltavo.iteminventoryonhand H where H.itemoid = I.objid and H.taxstampoid =" & intClsOID.ToString & " ),0) / isnull(I.Unit2Multiplier,1) "
                strSQL = strSQL & " when 3 then isnull((select sum(H.quantityremaining) from seltavo.iteminventoryonhand H where H.itemoid = I.objid and H.taxstampoid =" & intClsOID.ToString & " ),0) / isnull(I.Unit2Multiplier,1) / isnull(I.Unit3Multiplier,1) "
                strSQL = strSQL & " when 4 then isnull((select sum(H.quantityremaining) from seltavo.iteminventoryonhand H where H.itemoid = I.objid and H.taxstampoid =" & intClsOID.ToString & " ),0) / isnull(I.Unit2Multiplier,1) / isnull(I.Unit3Multiplier,1) / isnull(I.Unit4Multiplier,1) "
                strSQL = strSQL & " else 0 end) as SSQOH "
                ' SlotLoc is the item's own slot location, else the one in the location table for
                ' tax stamp 1, else 'XXX'; the subquery is used as a scalar, so SQL Server raises
                ' an error if it finds more than one row.
                strSQL = strSQL & " , isnull(I.SlotLocation, isnull((Select slotlocation from seltavo.itemInventorylocation where itemoid =I.objid and taxstampoid=" & intClsOID.ToString & " ),'XXX')) as SlotLoc "
                ' Constant zeros, so every row starts with no quantity in any unit column until
                ' UpdateSSU sets one.
                strSQL = strSQL & " , 0 as Unit1Qty, 0 as Unit2Qty, 0 as Unit3Qty, 0 as Unit4Qty "
                strSQL = strSQL & " from seltavo.item I "
                ' The object join supplies the ObjDeleted flag used in the where clause, and items
                ' with no matching object row of class id 2 are left out.
                strSQL = strSQL & " join seltavo.object O on (O.clsid =2 and O.objid =I.objid) "
                strSQL = strSQL & " join seltavo.Category T on (T.objid = I.categoryoid) "
                strSQL = strSQL & " join seltavo.class C on (C.objid = I.classoid) "
                strSQL = strSQL & " where O.objdeleted = 0 "
                ' This order becomes the order of the lines in the file CreateFile writes.
                strSQL = strSQL & " order by slotloc, catnum, classnum, itemnum "

                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                cmdSQL = New SqlCommand(strSQL, cnn)
                ' The reader stays open on cnn past this Try and is consumed by the load below.
                rd = cmdSQL.ExecuteReader()

            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem with SQL reader: " & Today & ": " & strError)
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "*** " & strSQL)
                Throw New Exception(mstrError)
            End Try

            ' load datatable
            Try
                ' A new table on each call, so quantities set by an earlier UpdateSSU are
                ' discarded.
                If mdtDB IsNot Nothing Then
                    mdtDB = Nothing
                End If
                mdtDB = New DataTable
                ' Load takes the column names from the query aliases, among them the Unit1Qty to
                ' Unit4Qty that UpdateSSU fills and CreateFile writes.
                mdtDB.Load(rd)
                rd.Close()

            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            ' A failure while closing is only logged; LoadDB still returns True because the data
            ' is already loaded.
            Try
                cnn.Close()
                cnn.Dispose()
                cnn = Nothing
            Catch exc As Exception
                mstrError = exc.Message
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try

            Return True
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "*** Error: " & Today & ": " & strError)
            ' On failure the reader and connection are released before False is returned.
            If rd IsNot Nothing Then rd.Close()
            If cnn IsNot Nothing Then cnn.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets a fixed count of 10 in the one unit column that matches each row's standard sell unit;
    ''' rows with any other SSU keep all four zeros. For example, a row with SSU 2 ends with
    ''' Unit2Qty 10 and the rest 0, which CreateFile writes as one line with unit 2. Returns False
    ''' on any error, including mdtDB not yet loaded.
    ''' </summary>
    Public Function UpdateSSU() As Boolean

        Try
            Dim intRow As Integer
            Dim strValue As String = ""
            Dim intSSU As Integer = 0

            ' The four columns are made writable first so the assignments below are allowed on the
            ' loaded table.
            mdtDB.Columns("Unit1Qty").ReadOnly = False
            mdtDB.Columns("Unit2Qty").ReadOnly = False
            mdtDB.Columns("Unit3Qty").ReadOnly = False
            mdtDB.Columns("Unit4Qty").ReadOnly = False

            For intRow = 0 To (mdtDB.Rows.Count - 1)
                ' A non-numeric or null SSU throws here and ends the whole loop with False,
                ' leaving the rows before it already changed.
                intSSU = CInt(mdtDB.Rows(intRow).Item("SSU"))
                Select Case intSSU
                    Case 1
                        mdtDB.Rows(intRow).Item("Unit1Qty") = "10"
                    Case 2
                        mdtDB.Rows(intRow).Item("Unit2Qty") = "10"
                    Case 3
                        mdtDB.Rows(intRow).Item("Unit3Qty") = "10"
                    Case 4
                        mdtDB.Rows(intRow).Item("Unit4Qty") = "10"
                End Select

            Next

            ' Accepting changes makes the new values the table's current, unchanged state.
            mdtDB.AcceptChanges()

            Return True

        Catch exc As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Turns each mdtDB row into one text line per unit column with a quantity above zero, in the
    ''' form ItemNum,unit,qty followed by CR LF, and writes them all at once to strPathFile. A row
    ''' with ItemNum A100 and Unit2Qty 10 gives the line A100,2,10. Returns False, with strMessage
    ''' set, when no line qualifies or any step fails.
    ''' </summary>
    Public Function CreateFile() As Boolean

        Try

            Dim strRow As String

            Dim strLine As String = ""
            Dim strUnit As String = ""
            Dim strQty As String = ""
            Dim intRow As Integer
            Dim intCnt As Integer = 0

            ' The export directory is created if it is missing, before anything is written.
            If Not Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If


            strLine = ""


            strUnit = ""
            strQty = ""
            Dim strValue As String = ""

            strRow = ""
            intCnt = 0

            For intRow = 0 To (mdtDB.Rows.Count - 1)
                Try
                    ' A null ItemNum cannot be assigned to a String, so the Catch skips that row
                    ' entirely.
                    strLine = mdtDB.Rows(intRow).Item("ItemNum")
                Catch exc As Exception
                    strLine = ""
                    Continue For
                End Try
                Try
                    strQty = mdtDB.Rows(intRow).Item("Unit1Qty")
                    ' Val reads the leading number of the text, so a quantity that is 0, blank or
                    ' non-numeric produces no line.
                    If Val(strQty) > 0 Then
                        strRow = strRow & strLine & ",1," & strQty & vbCrLf
                        intCnt += 1
                    End If
                Catch exc As Exception
                    strQty = ""
                End Try
                Try
                    strQty = mdtDB.Rows(intRow).Item("Unit2Qty")
                    If Val(strQty) > 0 Then
                        strRow = strRow & strLine & ",2," & strQty & vbCrLf
                        intCnt += 1
                    End If
                Catch exc As Exception
                    strQty = ""
                End Try
                Try
                    strQty = mdtDB.Rows(intRow).Item("Unit3Qty")
                    If Val(strQty) > 0 Then
                        strRow = strRow & strLine & ",3," & strQty & vbCrLf
                        intCnt += 1
                    End If
                Catch exc As Exception
                    strQty = ""
                End Try
                Try
                    strQty = mdtDB.Rows(intRow).Item("Unit4Qty")
                    If Val(strQty) > 0 Then
                        strRow = strRow & strLine & ",4," & strQty & vbCrLf
                        intCnt += 1
                    End If
                Catch exc As Exception
                    strQty = ""
                End Try

            Next

            ' With no line to write, the exception leads to a False return and any earlier file at
            ' strPathFile is left as it was.
            If strRow.Length = 0 Then
                mstrMessage = "file could not be created."
                Throw New Exception("problem with file.")
            End If


            ' WriteAllText replaces the whole file in one step.
            System.IO.File.WriteAllText(strPathFile, strRow)
            mstrMessage = "file was saved but not sent."

            Return True

        Catch exc As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Problem lines from the most recent WriteToFile call.
    ''' </summary>
    Public ReadOnly Property strProblems() As String
        Get
            Return mstrProblemContents
        End Get
    End Property

    ''' <summary>
    ''' Prepares an import run: deletes and recreates an empty file named pstrFile and another named
    ''' Problem followed by pstrFile in the local import folder, creating folders as needed.
    ''' WriteToFile then appends to both, so it must follow this call. A failed delete is ignored,
    ''' but if a file still cannot be created the method returns False with strError set.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean

        Try
            Dim strFile As String
            Dim strFolder As String

            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            ' Kept in a field so WriteToFile can append to the problem file without being given
            ' its name again.
            mstrProblemFile = objSettings.strLocalImportPath & "\" & "Problem" & pstrFile

            strFolder = objSettings.strPath

            If Not Directory.Exists(mstrDirectory) Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            If Not Directory.Exists(objSettings.strLocalImportPath) Then Directory.CreateDirectory(objSettings.strLocalImportPath)

            strFile = ""

            If File.Exists(mstrFile) Then
                Try
                    System.IO.File.Delete(mstrFile)
                Catch exc As Exception

                End Try
            End If


            ' File.Create returns an open stream; closing it at once frees the file for the
            ' appends in WriteToFile.
            System.IO.File.Create(mstrFile).Close()

            If File.Exists(mstrProblemFile) Then
                Try
                    System.IO.File.Delete(mstrProblemFile)
                Catch exc As Exception

                End Try
            End If

            System.IO.File.Create(mstrProblemFile).Close()

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds one fixed-width record per grid row, in grid column order: column 0 as it stands,
    ''' then six fields cut or padded by Validate to 6, 35, 30, 30, 2, 6 and 6 characters. The
    ''' records are appended to pstrFile in the import folder and Validate's problem lines to the
    ''' problem file from ClearFile. Any error returns False with strError set.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean

        Try


            Dim strContents As String, strPath As String
            Dim intRow As Integer

            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            strPath = objSettings.strLocalImportPath

            If Not Directory.Exists(strPath) Then
                System.IO.Directory.CreateDirectory(strPath)
            End If

            strContents = ""
            mstrProblemContents = ""

            ' Each cell's Value is converted with ToString, so a row whose cell holds Nothing
            ' throws and the whole call returns False before anything is appended.
            For intRow = 0 To (dg.Rows.Count - 1)

                strContents = strContents & dg.Rows(intRow).Cells(0).Value.ToString
                ' Zero padding on the left turns a service center of 123 into 000123.
                strContents = strContents & Validate(dg.Rows(intRow).Cells(1).Value.ToString, 6, "L", "0") 'Service Center
                strContents = strContents & Validate(dg.Rows(intRow).Cells(2).Value.ToString, 35, "R", " ") 'Account Name
                strContents = strContents & Validate(dg.Rows(intRow).Cells(3).Value.ToString, 30, "R", " ") 'Address 1
                strContents = strContents & Validate(dg.Rows(intRow).Cells(4).Value.ToString, 30, "R", " ") 'Address 2
                strContents = strContents & Validate(dg.Rows(intRow).Cells(5).Value.ToString, 2, "R", " ") 'State
                strContents = strContents & Validate(dg.Rows(intRow).Cells(6).Value.ToString, 6, "R", " ") 'Zip
                ' A distance of 0, blank or non-numeric is written as 999 padded to six
                ' characters.
                If Val(dg.Rows(intRow).Cells(7).Value.ToString) = 0 Then
                    strContents = strContents & Validate("999", 6, "R", " ") 'Distance
                Else
                    strContents = strContents & Validate(dg.Rows(intRow).Cells(7).Value.ToString, 6, "R", " ") 'Distance
                End If


                strContents = strContents & vbCrLf
            Next

            ' Everything is built in memory first, so a failure on any row appends nothing.
            ' mstrProblemContents is reset at the start of each call, so each call appends only
            ' its own problem text.
            System.IO.File.AppendAllText(mstrFile, strContents)
            System.IO.File.AppendAllText(mstrProblemFile, mstrProblemContents)

            Return True
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns pstrValue fitted to exactly pintLen characters. When the trimmed value is too long,
    ''' it records a Too Long line in mstrProblemContents and keeps the first pintLen characters;
    ''' when only surrounding spaces make it too long, it just trims. Shorter values are padded on
    ''' the left for L and on the right otherwise, with the first character of pstrPadChar. For
    ''' example, ABCDEFGH at 6 gives ABCDEF plus a problem line, and 7 at 6 with L and 0 gives
    ''' 000007.
    ''' </summary>
    Private Function Validate(ByVal pstrValue As String, _
                              ByVal pintLen As Integer, _
                              ByVal pstrLorR As String, _
                              ByVal pstrPadChar As String) As String
        Try
            Dim strTemp As String

            strTemp = pstrValue

            If strTemp.Trim.Length > pintLen Then
                mstrProblemContents = mstrProblemContents & "Too Long (" & pintLen.ToString & "): " & pstrValue & vbCrLf
                strTemp = strTemp.Trim.Substring(0, pintLen)
            ElseIf strTemp.Length > pintLen Then
                ' Spaces are trimmed only when the raw value is over length, so a short value
                ' keeps a leading space: ' AB' at 6, right padded, becomes ' AB   '.
                strTemp = strTemp.Trim
            End If

            If strTemp.Length < pintLen Then

                If pstrLorR = "L" Then
                    strTemp = strTemp.PadLeft(pintLen, pstrPadChar)
                Else
                    strTemp = strTemp.PadRight(pintLen, pstrPadChar)
                End If

            End If

            Return strTemp

        Catch exc As Exception
            mstrError = exc.Message
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Makes sure the inventory file is in place and publishes it. Reloading runs LoadDB and then
    ''' CreateFile, stopping at the first step that fails; any failure returns False with the step
    ''' message in strError.
    ''' </summary>
    Public Function CreateAndPublish() As Boolean

        Try

            Dim blnExp As Boolean

            ' The file is rebuilt only when it is missing or was last written before today. Otherwise
            ' the existing file is published again.
            blnExp = isFileExpired()
            If blnExp Then
                'need to load, create and publish it


                mstrError = ""

                ' strError was cleared just above, so after a failed step it holds that step's own
                ' error followed by the step name.
                If Not LoadDB() Then
                    mstrError = mstrError & "Could not load DB. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                If Not CreateFile() Then
                    mstrError = mstrError & "Could not create file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                ' Publishing goes through the host server object with the full path and the bare
                ' file name; a False result fails the call.
                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError = mstrError & "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

            Else
                ' Nothing is reloaded here; the file from the earlier run today is sent again.
                mstrMessage = "Already created file today."

                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError = mstrError & "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If


            End If

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns True when the file is missing, was last written on an earlier day, or its write time
    ''' cannot be read, so any doubt leads to a rebuild. A write time on a later day than now gives
    ''' a negative day count and so False.
    ''' </summary>
    Public Function isFileExpired() As Boolean
        Try

            If Not File.Exists(strPathFile) Then
                Return True
            Else


                Dim fcDateTime As DateTime = DateTime.Now
                Dim flDateTime As DateTime = File.GetLastWriteTime(strPathFile)
                Dim diff As System.TimeSpan
                ' Measures from midnight of the last write date, so any file written before today
                ' gives at least one day. For example, written yesterday at 23:50 and checked
                ' today at 00:10 gives 24h10m, which is 1 day and so expired. Written today at
                ' 00:01 and checked at 23:59 gives 0 days.
                diff = fcDateTime.Subtract(flDateTime.Date)
                Dim dd As Integer = 0
                dd = diff.Days

                If dd > 0 Then
                    Return True
                Else
                    Return False
                End If

            End If


        Catch exc As Exception
            Return True
        End Try
    End Function

#Region "Pick up Inv File"

    Public ReadOnly Property dtINVFiles() As DataTable
        Get
            Return mdtINVFiles
        End Get
    End Property

    Public Function LoadInvFiles() As Boolean

        ' Sets the default result, so the Catch path, which has no Return, gives False.
        LoadInvFiles = False
        Try
            Dim dr As DataRow

            If mdtINVFiles IsNot Nothing Then
                mdtINVFiles = Nothing
            End If

            mdtINVFiles = New DataTable
            If mdtINVFiles.Columns.Count = 0 Then
                mdtINVFiles.Columns.Add("Filename")
            End If

            ' load in files in drecat - process
            Dim di As New IO.DirectoryInfo(objSettings.strPath)
            ' Only names matching INV*.CSV directly in strPath are listed; subfolders, such as the
            ' archive folders DeleteFile writes to, are not searched.
            Dim aryFi As IO.FileInfo() = di.GetFiles("INV*.CSV")

            For Each fi As IO.FileInfo In aryFi
                dr = mdtINVFiles.NewRow
                dr.Item("Filename") = fi.Name
                mdtINVFiles.Rows.Add(dr)
            Next

            Return True
        Catch exc As Exception
            mstrError = exc.Message
        End Try


    End Function
    ''' <summary>
    ''' Name of the file LoadFile reads from strPath; set it from a dtINVFiles entry before calling
    ''' LoadInvFile.
    ''' </summary>
    Public Property strSelInvFile() As String
        Get
            Return mstrSelInvFile
        End Get
        Set(ByVal Value As String)
            mstrSelInvFile = Value
        End Set
    End Property
    Public ReadOnly Property dtINVFile() As DataTable
        Get
            Return mdtINVFile
        End Get
    End Property
    ''' <summary>
    ''' Starts a fresh six-column text table for the file named by strSelInvFile, which must already
    ''' be set, and fills it through LoadFile. The default False also covers the Catch path.
    ''' </summary>
    Public Function LoadInvFile() As Boolean
        LoadInvFile = False
        Try

            If mdtINVFile IsNot Nothing Then
                mdtINVFile = Nothing
            End If

            mdtINVFile = New DataTable
            If mdtINVFile.Columns.Count = 0 Then
                mdtINVFile.Columns.Add("ItemNum")
                mdtINVFile.Columns.Add("Unit")
                mdtINVFile.Columns.Add("Qty")
                mdtINVFile.Columns.Add("ItemOID")
                mdtINVFile.Columns.Add("SSU")
                mdtINVFile.Columns.Add("Notes")
            End If

            ' False is returned when the file could not be read.
            If Not LoadFile() Then Return False

            Return True
        Catch exc As Exception
            mstrError = exc.Message
        End Try

    End Function

    ''' <summary>
    ''' Reads strSelInvFile as comma-separated text, copies each line's fields into the first
    ''' columns of a new row and stores the item lookup result in the three columns after the last
    ''' field. Returns False with strError set if the file cannot be opened or a row cannot be
    ''' filled.
    ''' </summary>
    Private Function LoadFile() As Boolean

        Dim iFile As FileIO.TextFieldParser
        Dim sLine As String()
        Dim dr As DataRow

        Dim intRow As Integer
        Dim intQty As Integer
        Dim intItem As Integer
        Dim intSSU As Integer
        Dim intNote As Integer
        Dim objItem As clsSLItem

        Try

            ' Reads from objSettings.strPath, where LoadInvFiles lists the files.
            iFile = New FileIO.TextFieldParser(objSettings.strPath & "\" & strSelInvFile)
            iFile.TextFieldType = FieldType.Delimited
            iFile.SetDelimiters(",")

            'need to load import file
            While Not iFile.EndOfData

                Try

                    sLine = iFile.ReadFields
                    intQty = sLine.GetUpperBound(0)

                    If sLine IsNot Nothing Then

                        dr = mdtINVFile.NewRow
                        For intRow = 0 To intQty
                            dr.Item(intRow) = sLine(intRow).ToString
                        Next

                        ' After the loop intRow equals the field count, so the lookup columns
                        ' depend on the line. With the usual three fields they are ItemOID, SSU
                        ' and Notes; with two they shift one column left into Qty, ItemOID and
                        ' SSU; with four or more they move right and may fall past the last
                        ' column, which throws and ends the load with False.
                        intItem = intRow
                        intSSU = intRow + 1
                        intNote = intRow + 2

                        objItem = New clsSLItem
                        ' A failed lookup marks the row with ItemOID -1, SSU 0 and a note;
                        ' CreateInvBatch skips every row that has a note.
                        If Not objItem.LoadItemByNumber(dr.Item(0)) Then
                            ' item not found
                            dr.Item(intItem) = "-1"
                            dr.Item(intSSU) = "0"
                            dr.Item(intNote) = "Item not found"
                        Else


                            dr.Item(intItem) = objItem.intObjID
                            dr.Item(intSSU) = objItem.intStdSellUnit
                            ' A deleted item keeps its id and sell unit but gets a note, which is
                            ' enough for CreateInvBatch to leave it out.
                            If objItem.intObjDeleted = 1 Then
                                dr.Item(intNote) = "Item has been deleted"
                            End If

                        End If
                        objItem = Nothing

                        mdtINVFile.Rows.Add(dr)
                    End If

                Catch ex As Global.Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A malformed line shows a message box and parsing goes on with the next line,
                    ' so only that line is lost.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try

            End While

            ' The parser holds the file open until it is disposed, here or in the Catch below.
            iFile.Dispose()

            Return True
        Catch exc As Exception
            mstrError = exc.Message
            If iFile IsNot Nothing Then iFile.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Moves a processed file from strPath into the pstrDestFolder subfolder under a timestamped
    ''' name by copying first and then deleting the original, so a failed copy leaves the original
    ''' in place. File.Copy does not overwrite, so a second call for the same name within the same
    ''' second fails at the copy. Returns False with a message in strError naming the failed step.
    ''' </summary>
    Public Function DeleteFile(ByVal pstrDestFolder As String, _
                               ByVal pstrFilename As String) As Boolean
        Try
            Dim strSaveFile As String
            Dim strSaveFilename As String
            Dim strOldFilename As String


            strOldFilename = objSettings.strPath & "\" & pstrFilename
            ' Inserts yyyyMMddHHmmss before the extension, so INV01.CSV becomes INV01 plus 14
            ' digits plus .CSV. The match ignores case, so a name ending in ".csv" gets the
            ' timestamp too.
            strSaveFilename = Strings.Replace(pstrFilename, ".CSV", Now.Year & Now.Month.ToString.PadLeft(2, "0") & Now.Day.ToString.PadLeft(2, "0") & _
                                                            Now.Hour.ToString.PadLeft(2, "0") & Now.Minute.ToString.PadLeft(2, "0") & Now.Second.ToString.PadLeft(2, "0") & ".CSV", 1, -1, CompareMethod.Text)

            strSaveFile = objSettings.strPath & "\" & pstrDestFolder & "\" & strSaveFilename

            If Not File.Exists(strOldFilename) Then
                Throw New Exception("***Could not delete file- doesn't exist: " & pstrFilename)
            End If

            If Not Directory.Exists(objSettings.strPath & "\" & pstrDestFolder) Then
                System.IO.Directory.CreateDirectory(objSettings.strPath & "\" & pstrDestFolder)
            End If

            Try
                System.IO.File.Copy(strOldFilename, strSaveFile)
            Catch exc As Exception
                Throw New Exception("***Could not copy file: " & pstrFilename)
            End Try

            Try
                ' If the delete fails after a good copy, both the original and its archived copy
                ' remain.
                System.IO.File.Delete(strOldFilename)
            Catch exc As Exception
                Throw New Exception("***Could not delete file: " & pstrFilename)
            End Try

            Return True

        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Parses the file named by pstrFilename in strPath the same way as LoadInvFile, but finds the
    ''' ItemOID, SSU and Notes columns by name. The parser is opened before mdtINVFile is replaced,
    ''' so a missing file leaves the previous table untouched and returns False.
    ''' </summary>
    Public Function ImportFile(ByVal pstrFilename As String) As Boolean

        Try

            Dim iFile As FileIO.TextFieldParser
            Dim sLine As String()
            Dim dr As DataRow

            Dim intRow As Integer
            Dim intQty As Integer
            Dim intItem As Integer
            Dim intSSU As Integer
            Dim intNote As Integer
            Dim objItem As clsSLItem

            Try

                iFile = New FileIO.TextFieldParser(objSettings.strPath & "\" & pstrFilename)
                iFile.TextFieldType = FieldType.Delimited
                iFile.SetDelimiters(",")

                If mdtINVFile IsNot Nothing Then
                    mdtINVFile = Nothing
                End If

                mdtINVFile = New DataTable

                mdtINVFile.Columns.Add("ItemNum")
                mdtINVFile.Columns.Add("Unit")
                mdtINVFile.Columns.Add("Qty")
                mdtINVFile.Columns.Add("ItemOID")
                mdtINVFile.Columns.Add("SSU")
                mdtINVFile.Columns.Add("Notes")

                'need to load import file
                While Not iFile.EndOfData

                    Try

                        sLine = iFile.ReadFields
                        ' Lookup results always go into the ItemOID, SSU and Notes columns.
                        intQty = sLine.GetUpperBound(0)

                        If sLine IsNot Nothing Then

                            dr = mdtINVFile.NewRow
                            ' A line with more than six fields throws here and stops the import
                            ' with False; a line with fewer fills only the leading columns.
                            For intRow = 0 To intQty
                                dr.Item(intRow) = sLine(intRow).ToString
                            Next

                            intItem = mdtINVFile.Columns("ItemOID").Ordinal
                            intSSU = mdtINVFile.Columns("SSU").Ordinal
                            intNote = mdtINVFile.Columns("Notes").Ordinal

                            objItem = New clsSLItem
                            If Not objItem.LoadItemByNumber(dr.Item(0)) Then
                                ' item not found
                                dr.Item(intItem) = "-1"
                                dr.Item(intSSU) = "0"
                                dr.Item(intNote) = "Item not found"
                            Else

                                dr.Item(intItem) = objItem.intObjID
                                dr.Item(intSSU) = objItem.intStdSellUnit
                                If objItem.intObjDeleted = 1 Then
                                    dr.Item(intNote) = "Item has been deleted"
                                End If

                            End If
                            objItem = Nothing

                            mdtINVFile.Rows.Add(dr)
                        End If

                    Catch ex As Global.Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try

                End While

                iFile.Dispose()

                Return True
            Catch exc As Exception
                mstrError = exc.Message
                If iFile IsNot Nothing Then iFile.Dispose()
                Return False
            End Try

        Catch exc As Exception
            ' Reached only by errors outside the inner Try; strError is not set on this path.
            Return False
        End Try

    End Function

    Public Function CreateInvBatches() As Boolean

    End Function

    ''' <summary>
    ''' Writes mdtINVFile to the database as one batch inside one transaction: the batch header, the
    ''' fix of its BatchID, an object row for it, and one detail line per usable row. A failed step
    ''' jumps to CustomerExit, which rolls back all of them; otherwise everything commits.
    ''' mdtINVFile must already be loaded by LoadInvFile or ImportFile, and the result is blnGood.
    ''' </summary>
    Public Function CreateInvBatch() As Boolean

        Dim cnn As New SqlConnection
        Dim cmd As New SqlCommand
        Dim cmdOHD As New SqlCommand
        Dim cmdObj As New SqlCommand
        Dim cmdIBD As New SqlCommand
        Dim trans As SqlTransaction
        Dim rd As SqlDataReader
        Dim strSQL As String = ""
        Dim intRows As Integer = 0
        Dim blnGood As Boolean = True
        Dim intObjID As Integer = -1
        Dim intCnt As Integer
        Try
            ' setup connection
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If cnn.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Connection not open: " & Today & ": " & cnn.State.ToString)
            End If

        Catch oexc As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Connection exception: " & Today & ": " & oexc.Message)
        Catch Iexc As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Connection exception: " & Today & ": " & Iexc.Message)
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Connection exception: " & Today & ": " & exc.Message)
        End Try

        ' Connection failures above are only logged. If the connection is not open, False is
        ' returned with nothing to roll back.
        If cnn.State <> ConnectionState.Open Then
            cnn.Dispose()
            Return False
        End If
        ' Each command below is given this transaction, as SqlClient requires for commands on a
        ' connection with an open local transaction.
        trans = cnn.BeginTransaction()
        mstrError = ""


        ' add audit batch
        Try
            strSQL = sqlCreateInvBatch()
            cmd = New SqlCommand(strSQL, cnn)
            cmd.Transaction = trans
            ' The header query returns the new identity as its only result, and the loop keeps the
            ' last value read; the reader must be closed before the next command runs on this
            ' connection.
            rd = cmd.ExecuteReader()
            While rd.Read()
                intObjID = CInt(rd.Item(0))
            End While
            rd.Close()
            ' With no value read, intObjID stays -1, so this throw also covers an empty result.
            If intObjID > 0 Then
            Else
                Throw New Exception("couldn't create audit batch " & intObjID.ToString)
            End If

        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem adding audit batch")
            blnGood = False
            GoTo CustomerExit
        End Try

        Try
            ' Only a thrown error fails this step; any row count, including the negative one
            ' reported when row counting is off, is just logged.
            strSQL = sqlUpdateBatchID(intObjID)
            cmdOHD = New SqlCommand(strSQL, cnn)
            cmdOHD.Transaction = trans
            intRows = cmdOHD.ExecuteNonQuery()
            If intRows = 1 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added so object ")
            ElseIf intRows > 1 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added All so object's")
            ElseIf intRows = 0 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem adding so object ")
            End If
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem adding so object")
            blnGood = False
            GoTo CustomerExit
        End Try

        ' add audit object
        Try
            ' Unlike the step above, a negative row count here fails the step and rolls back the
            ' batch.
            strSQL = sqlCreateObject(39, intObjID)
            cmdObj = New SqlCommand(strSQL, cnn)
            cmdObj.Transaction = trans
            intRows = cmdObj.ExecuteNonQuery()
            If intRows = 1 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added so object ")
            ElseIf intRows > 1 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added All so object's")
            ElseIf intRows = 0 Then
                gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem adding so object ")
                blnGood = False
                GoTo CustomerExit
            End If
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem adding inv batch object")
            blnGood = False
            GoTo CustomerExit
        End Try


        Try

            ' now add lines
            Dim intLine As Integer
            Dim intLine2 As Integer
            Dim drInvLine As DataRow
            Dim intPI As Integer

            intLine = 0
            intLine2 = 0
            ' Rows with a note, which covers items not found or deleted, and rows whose ItemOID
            ' reads as 0 or is not a number are logged and counted in intLine2 but not inserted.
            For intCnt = 0 To (mdtINVFile.Rows.Count - 1)
                drInvLine = mdtINVFile.Rows(intCnt)

                If drInvLine.Item("Notes").ToString.Trim.Length > 0 Then
                    gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "*** Problem line: " & intObjID & "-" & drInvLine.Item("ItemNum"))
                    intLine2 += 1
                ElseIf Val(drInvLine.Item("ItemOID")) = 0 Then
                    gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "*** Problem Item: " & intObjID & "-" & drInvLine.Item("ItemNum"))
                    intLine2 += 1
                Else

                    intLine = intCnt + 1
                    'add invbatchdetail
                    strSQL = sqlCreateInvBatchDetail(drInvLine, intObjID, intLine)
                    cmdIBD = New SqlCommand(strSQL, cnn)
                    cmdIBD.Transaction = trans
                    intRows = cmdIBD.ExecuteNonQuery()
                    If intRows = 1 Then
                        gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added RO Lines " & drInvLine.Item("ItemNum") & " Line: " & intCnt.ToString)
                    ElseIf intRows > 1 Then
                        gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "Added All RO Lines's for " & drInvLine.Item("ItemNum") & " Line: " & intCnt.ToString)
                    ElseIf intRows = 0 Then
                        gclsSLSettings.WriteToLogFile(LogFile.invCountImport, "No RO Lines exist for " & drInvLine.Item("ItemNum") & " Line: " & intCnt.ToString)
                    Else
                        gclsSLSettings.WriteToLogFile(LogFile.Debug, "Problem Adding RO Lines " & drInvLine.Item("ItemNum") & " Line: " & intCnt.ToString)
                        blnGood = False
                        GoTo CustomerExit
                    End If
                End If
            Next

        Catch exc As Exception
            blnGood = False
            GoTo CustomerExit

        End Try

' Every path reaches here with the transaction still open, and blnGood picks commit or rollback.
CustomerExit:

        If blnGood Then
            trans.Commit()
        Else
            trans.Rollback()
        End If

        ' close connection
        Try
            ' All four commands were created with New, so they can be disposed even when their
            ' step never ran.
            cmd.Dispose()
            cmdIBD.Dispose()
            cmdOHD.Dispose()
            cmdObj.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing
            Return blnGood
        Catch exc As Exception
            mstrError = "Problem adding ib" & exc.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds, but does not run, an insert for one object-table row with fixed creation values,
    ''' user 1 and the message text 'Remote', for the given class id and object id.
    ''' </summary>
    Private Function sqlCreateObject(ByVal pintClassID As Int16, ByVal pintObjID As Integer) As String
        Dim strSQL As String = ""
        Try
            ' Row counting is switched back on first because the header query leaves it off on
            ' this connection, and CreateInvBatch checks the count ExecuteNonQuery returns.
            strSQL = " SET NOCOUNT OFF "
            strSQL = strSQL & " INSERT INTO [seltavo].[Object] "
            strSQL = strSQL & " ([ClsID]"
            strSQL = strSQL & " ,[ObjID]"
            strSQL = strSQL & " ,[ObjInstance]"
            strSQL = strSQL & " ,[ObjCreated]"
            strSQL = strSQL & " ,[ObjCreatedByOID]"
            strSQL = strSQL & " ,[ObjModified]"
            strSQL = strSQL & " ,[ObjModifiedByOID]"
            strSQL = strSQL & " ,[ObjDeleted]"
            strSQL = strSQL & " ,[ObjReadOnly]"
            strSQL = strSQL & " ,[ObjValid]"
            strSQL = strSQL & " ,[ObjInvalidMsg])"
            strSQL = strSQL & "  VALUES "

            strSQL = strSQL & " ( " & pintClassID.ToString
            strSQL = strSQL & " , " & pintObjID.ToString
            strSQL = strSQL & " , 1"
            strSQL = strSQL & " , getDate() "
            strSQL = strSQL & " , 1"
            strSQL = strSQL & " , getDate() "
            strSQL = strSQL & " , 1"
            strSQL = strSQL & " , 0"
            strSQL = strSQL & " , 0"
            strSQL = strSQL & " , 0"
            strSQL = strSQL & " , 'Remote')"

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "sqlCreateObject add Error: " & Today & ": " & strError)
            Return strSQL
        End Try
    End Function

    ''' <summary>
    ''' Builds the header insert for a new batch with BatchID set to 999999 as a placeholder,
    ''' followed by a select of the identity value the insert generated; CreateInvBatch reads that
    ''' value and then replaces the placeholder through sqlUpdateBatchID.
    ''' </summary>
    Private Function sqlCreateInvBatch() As String
        Dim strSQL As String = ""
        Try

            strSQL = " SET NOCOUNT ON "
            strSQL = strSQL & " INSERT INTO [seltavo].[InvBatch] "
            strSQL = strSQL & " ([BatchID]"
            strSQL = strSQL & " ,[BatchStatus]"
            strSQL = strSQL & " ,[VendorOID]"
            strSQL = strSQL & " ,[BatchType]"
            strSQL = strSQL & " ,[BatchDate]"
            strSQL = strSQL & " ,[BatchDesc]"
            strSQL = strSQL & " ,[DefaultInvTranReasonOID]"
            strSQL = strSQL & " ,[SystemUserOID]"
            strSQL = strSQL & " ,[SystemLineTotal]"
            strSQL = strSQL & " ,[SystemItemTotal]"
            strSQL = strSQL & " ,[CountingBy]"
            strSQL = strSQL & " ,[CountingThe]"
            strSQL = strSQL & " ,[SortBy]"
            strSQL = strSQL & " ,[AuditDetailsCreated]"
            strSQL = strSQL & " ,[DefaultTaxStampOID]"
            strSQL = strSQL & " ,[NegInvOnly])"
            strSQL = strSQL & "  VALUES "
            strSQL = strSQL & " ( 999999"
            strSQL = strSQL & " , 2"   '  0 = Create Instance, 1 = Active, 2 = POSTED
            strSQL = strSQL & " , -1"  ' vendor oid
            strSQL = strSQL & " , 3"   'Batch Type  PERPETUAL INVENTORY [1] , Cycle Count [2], Cycle Count Snap shot [3]
            strSQL = strSQL & " , getDate() "    ' batch date
            strSQL = strSQL & " , 'ROM Import' " ' batch desc
            strSQL = strSQL & " , -1 " 'default reason
            strSQL = strSQL & " , 1 " 'User
            strSQL = strSQL & " , 0 "   ' line total
            strSQL = strSQL & " , 0 "   ' item total
            strSQL = strSQL & " , 2 "   ' LOT Count BY = [0], SKU Count By = [1], Both =[2]
            strSQL = strSQL & " , 2 " ' Counting The = [0], SS Unit = [1], Both = [2]
            strSQL = strSQL & " , 1 " ' Sort by = [0], Slot Locator = [1]
            strSQL = strSQL & " , 1 " '  AuditDetails 0 = not Created, 1 =  Created
            strSQL = strSQL & " , 1 " '  Default Tax Stamp all
            strSQL = strSQL & " , 0 ) "
            strSQL = strSQL & " SELECT @@IDENTITY SET NOCOUNT ON "


            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "sqlCreateInvfromRO add Error: " & Today & ": " & strError)
            Return strSQL
        End Try
    End Function

    ''' <summary>
    ''' Sets BatchID to the new identity on every header still holding the 999999 placeholder, not
    ''' only the one just inserted.
    ''' </summary>
    Private Function sqlUpdateBatchID(ByVal pintObjID As Integer) As String
        Dim strSQL As String = ""
        Try

            strSQL = " Update [seltavo].[InvBatch] set BatchID = " & pintObjID.ToString & " where BatchID = 999999 "

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "sqlUpdateBatchID add Error: " & Today & ": " & strError)
            Return strSQL
        End Try
    End Function

    Private Function sqlCreateInvBatchDetail(ByVal dr As DataRow, _
                                        ByVal pintOrderID As Integer, _
                                        ByVal pintLine As Integer) As String

        Dim strSQL As String = ""
        Try
            strSQL = " SET NOCOUNT OFF "
            strSQL = strSQL & " INSERT INTO [seltavo].[InvBatchDetail]"
            strSQL = strSQL & " ([BatchOID]"
            strSQL = strSQL & " ,[LineNum]"
            strSQL = strSQL & " ,[SubLineNum]"
            strSQL = strSQL & " ,[Status]"
            strSQL = strSQL & " ,[ItemOID]"
            ' Unit must be "0", a single space, an empty field, or "1" to "4". Any other value
            ' adds no quantity column while a quantity value is still appended. The column
            ' and value counts then differ, and the insert fails and rolls back the batch.
            Select Case dr.Item("Unit")
                Case "0", " ", "" ' if no unit selected in file then use SSU
                    ' For unit "0", a space or an empty field, the item's standard sell unit picks the column. SSU
                    ' 0 only occurs on not-found rows, which never reach here.
                    Select Case dr.Item("SSU")
                        Case 1
                            strSQL = strSQL & " ,[Unit1Qty]"
                        Case 2
                            strSQL = strSQL & " ,[Unit2Qty]"
                        Case 3
                            strSQL = strSQL & " ,[Unit3Qty]"
                        Case 4
                            strSQL = strSQL & " ,[Unit4Qty]"
                    End Select
                Case "1"
                    strSQL = strSQL & " ,[Unit1Qty]"
                Case "2"
                    strSQL = strSQL & " ,[Unit2Qty]"
                Case "3"
                    strSQL = strSQL & " ,[Unit3Qty]"
                Case "4"
                    strSQL = strSQL & " ,[Unit4Qty]"
            End Select
            strSQL = strSQL & " ,[InvTranReasonOID]"
            strSQL = strSQL & " ,[TaxStampOID])"
            strSQL = strSQL & " VALUES"
            strSQL = strSQL & " ( " & pintOrderID.ToString
            strSQL = strSQL & " , " & pintLine.ToString
            strSQL = strSQL & " , 0 "   'subline
            strSQL = strSQL & " , 2 "   'StatusCreateInstance = 0, Active = 1, Positing = 2
            Try
                ' ItemOID goes into the text as it stands in the row, so it must be numeric for
                ' the insert to succeed.
                strSQL += " , " & dr.Item("ItemOID")
            Catch ex As Exception
                MsgBox("problem with line " & pintLine)
            End Try
            ' Val takes the leading number of Qty, so 12.5 stays 12.5, 3 cases becomes 3, and a
            ' blank or non-numeric quantity becomes 0.
            strSQL = strSQL & " , " & Val(dr.Item("Qty")) 'qty
            strSQL = strSQL & " , -1 "
            strSQL = strSQL & " , 1 )"   'taxstamp oid

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(LogFile.Debug, "sqlCreateInvLinefromROL add Error: " & Today & ": " & strError)
            Return strSQL
        End Try

    End Function

#End Region

End Class
