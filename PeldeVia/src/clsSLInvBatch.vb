' Exports the non-deleted item list from the SQL database as a comma-separated file of item
' number, unit and quantity, and publishes that file through the settings' host server at most
' once a day, using the file's last-write date. It also writes fixed-width records from a grid
' into a local import file and a companion problem file. It reads INV*.CSV files from the host
' path into a table and looks up each item with clsSLItem. It then turns that table into one
' InvBatch header, its object row and its detail lines, all inside one SQL transaction. State is
' shared through member fields: LoadDB fills mdtDB for UpdateSSU and CreateFile, ClearFile sets
' the problem-file path that WriteToFile appends to, and LoadInvFile (after strSelInvFile is set)
' or ImportFile fills mdtINVFile for CreateInvBatch. Failures are reported by a False return, with
' text left in strError or strMessage.
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Data.OleDb
Imports System.IO

Public Class clsSLInvBatch

    ''' <summary>
    ''' Holds the text of the last failure, read through strError; UpdateSSU and CreateFile return
    ''' False without setting it, so after those it may still hold older text.
    ''' </summary>
    Dim mstrError As String = ""
    ''' <summary>
    ''' Status text for the caller rather than an error: CreateFile and CreateAndPublish set it to
    ''' say whether a file was written, not written, or already made today.
    ''' </summary>
    Dim mstrMessage As String = ""

    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public Property strMessage() As String
        Get
            strMessage = mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' A field initializer, so the export path is read from the settings once, when the instance is
    ''' created; a later change to the setting is not seen by this instance.
    ''' </summary>
    Dim mstrDirectory As String = objSettings.strLocalExportPath
    ''' <summary>
    ''' Item table filled by LoadDB, edited by UpdateSSU and read row by row by CreateFile.
    ''' </summary>
    Dim mdtDB As DataTable
    Dim mintDBCount As Integer
    ''' <summary>
    ''' Full path of the import file; ClearFile and WriteToFile both rebuild it from the file name
    ''' they are given.
    ''' </summary>
    Dim mstrFile As String = ""
    ''' <summary>
    ''' Set only by ClearFile, so WriteToFile appends its problem text to the problem file of the
    ''' most recent ClearFile call.
    ''' </summary>
    Dim mstrProblemFile As String = ""
    ''' <summary>
    ''' Problem lines collected by Validate during one WriteToFile call; WriteToFile empties it at
    ''' its start.
    ''' </summary>
    Dim mstrProblemContents As String = ""

    Public ReadOnly Property strFilename() As String
        Get
            ' Read from the settings on each access, so it always matches the name handed to the
            ' host server when publishing.
            strFilename = objSettings.strInventoryFilename
        End Get
    End Property

    Public ReadOnly Property strPathFile() As String
        Get
            ' Target of CreateFile and the file whose last-write date isFileExpired checks.
            strPathFile = objSettings.strInventoryPathFile
        End Get
    End Property

    Public ReadOnly Property intDBCount() As Integer
        Get
            ' Replaces a missing table with an empty one, so the count is 0 before LoadDB rather
            ' than an exception.
            If mdtDB Is Nothing Then mdtDB = New DataTable
            intDBCount = mdtDB.Rows.Count
        End Get
    End Property


    Public ReadOnly Property dtDB() As DataTable
        Get
            ' Nothing until LoadDB has run.
            dtDB = mdtDB
        End Get
    End Property


    ''' <summary>
    ''' Loads every non-deleted item with its category and class into mdtDB, replacing any earlier
    ''' table. Each stage rethrows its error into the outer catch, which logs the error, disposes
    ''' the connection and returns False.
    ''' </summary>
    Public Function LoadDB() As Boolean

        Dim strSQL As String = ""
        Dim sqlConnect As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlReader As SqlClient.SqlDataReader

        Try

            'Open Connection
            Try

                'create/open db
                'open connection
                sqlConnect.ConnectionString = gstrAdminCnn
                sqlConnect.Open()
                If sqlConnect.State <> ConnectionState.Open Then
                End If

            Catch OleDbEx As OleDbException
                ' Each inner catch rethrows a plain Exception carrying only the message, so the
                ' outer catch logs and stores the same text whatever the original type was.
                Throw New Exception(OleDbEx.Message)
            Catch IvdExp As InvalidExpressionException
                Throw New Exception(IvdExp.Message)
            Catch err As Exception
                Throw New Exception(err.Message)
            End Try


            Try
                mstrError = ""
                ' The category, class and item keys and names, the standard sell unit and the four
                ' units' sellable flags and units of measure are selected for each item.
                strSQL = " select I.CategoryOID as CatOID, T.Num as CatNum, T.name as Category, "
                strSQL += " C.objID as ClassOID, C.num as ClassNum, C.name as Class, "
                strSQL += " I.objID as ItemOID, I.num as ItemNum, I.name as Item, I.stdsellunit as SSU, "
                strSQL += " I.Unit1Sellable, I.Unit2Sellable, I.Unit3Sellable, I.Unit4Sellable, "
                strSQL += " I.Unit1UM, I.Unit2UM, I.Unit3UM, I.Unit4UM, "
                ' Four constant zero quantity columns give UpdateSSU and CreateFile a place for
                ' quantities that are not stored in the item table.
                strSQL += " 0 as Unit1Qty, 0 as Unit2Qty, 0 as Unit3Qty, 0 as Unit4Qty "
                strSQL += " from seltavo.item I"
                strSQL += " join seltavo.object O on (O.clsid =2 and O.objid =I.objid)"
                strSQL += " join seltavo.Category T on (T.objid = I.categoryoid)"
                strSQL += " join seltavo.class C on (C.objid = I.classoid)"
                strSQL += " where O.objdeleted = 0 "
                ' Rows come out ordered by category name, class name and item number, which
                ' becomes the line order of the exported file.
                strSQL += " order by category, class, itemNum "

                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                'get records from db
                sqlCmd = New SqlClient.SqlCommand(strSQL, sqlConnect)
                ' The reader stays open on this connection until the DataTable has consumed it
                ' below.
                sqlReader = sqlCmd.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New Exception(mstrError)
            End Try

            Try
                If mdtDB IsNot Nothing Then mdtDB = Nothing
                mdtDB = New DataTable
                ' DataTable.Load reads the reader to the end, so the whole result set is in memory
                ' before the reader is closed.
                mdtDB.Load(sqlReader)

                'close reader
                sqlReader.Close()

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
                Throw New Exception(mstrError)
            End Try

            Try
                ' A failure while closing the connection is only logged; the data is already
                ' loaded, so the method still returns True.
                sqlConnect.Close()
                sqlConnect.Dispose()
                sqlConnect = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & Me.strError)
            If sqlConnect IsNot Nothing Then sqlConnect.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes a quantity of 10 into the quantity column of each item's standard sell unit, so that
    ''' CreateFile has a positive quantity to export. It needs LoadDB to have run first; any
    ''' exception, such as a missing table or a non-numeric SSU, returns False without an error
    ''' message.
    ''' </summary>
    Public Function UpdateSSU() As Boolean

        Try
            Dim strError As String = ""
            Dim intSSU As Integer = 0

            'make qty cols editable
            mdtDB.Columns("Unit1Qty").ReadOnly = False
            mdtDB.Columns("Unit2Qty").ReadOnly = False
            mdtDB.Columns("Unit3Qty").ReadOnly = False
            mdtDB.Columns("Unit4Qty").ReadOnly = False

            'update db
            For i As Integer = 0 To mdtDB.Rows.Count - 1
                ' A DBNull or non-numeric SSU throws here, and the whole update then ends with
                ' False.
                intSSU = mdtDB.Rows(i).Item("SSU")
                ' Example: SSU 3 sets Unit3Qty to 10, which CreateFile writes as "ItemNum,3,10";
                ' an SSU outside 1 to 4 leaves all four quantities at 0, so that item is left out
                ' of the file.
                Select Case intSSU
                    Case 1
                        mdtDB.Rows(i).Item("Unit1Qty") = "10"
                    Case 2
                        mdtDB.Rows(i).Item("Unit2Qty") = "10"
                    Case 3
                        mdtDB.Rows(i).Item("Unit3Qty") = "10"
                    Case 4
                        mdtDB.Rows(i).Item("Unit4Qty") = "10"
                End Select
            Next

            ' Marks the edited rows as unchanged; the file is built from the current values, so
            ' this does not affect what is written.
            mdtDB.AcceptChanges()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds one "ItemNum,Unit,Qty" line for each unit quantity above zero in mdtDB and writes
    ''' them to strPathFile, replacing that file. It returns False if no line qualifies; mstrMessage
    ''' then says the file was not created.
    ''' </summary>
    Public Function CreateFile() As Boolean

        Try
            'create file

            Dim strError As String = ""

            ' The export folder is created when needed, because WriteAllText does not create
            ' missing folders.
            If Not Directory.Exists(mstrDirectory) Then Directory.CreateDirectory(mstrDirectory)

            Dim strItemNum As String = ""
            Dim strQty As String = ""
            Dim strContents As String = ""
            Dim intFieldCounter As Integer = 0

            ' Rows are taken in the table's order, which is the category, class and item order
            ' from LoadDB.
            For i As Integer = 0 To mdtDB.Rows.Count - 1
                Try
                    ' A row whose item number cannot be read as text, such as DBNull, is skipped
                    ' entirely.
                    strItemNum = mdtDB.Rows(i).Item("ItemNum")
                Catch ex As Exception
                    strItemNum = ""
                    Continue For
                End Try

                Try
                    strQty = mdtDB.Rows(i).Item("Unit1Qty")
                    ' Val reads the leading number of the text, so "10" passes and "0", "" or
                    ' "abc" all give 0 and that unit is left out. Example: item A100 with Unit2Qty
                    ' 10 adds "A100,2,10".
                    If Val(strQty) > 0 Then
                        strContents &= strItemNum & ",1," & strQty & vbCrLf
                        intFieldCounter += 1
                    End If
                Catch ex As Exception
                    ' A quantity that cannot be read only drops that one unit; the other units of
                    ' the same row are still checked.
                    strQty = ""
                End Try

                Try
                    strQty = mdtDB.Rows(i).Item("Unit2Qty")
                    If Val(strQty) > 0 Then
                        strContents &= strItemNum & ",2," & strQty & vbCrLf
                        intFieldCounter += 1
                    End If
                Catch ex As Exception
                    strQty = ""
                End Try

                Try
                    strQty = mdtDB.Rows(i).Item("Unit3Qty")
                    If Val(strQty) > 0 Then
                        strContents &= strItemNum & ",3," & strQty & vbCrLf
                        intFieldCounter += 1
                    End If
                Catch ex As Exception
                    strQty = ""
                End Try

                Try
                    strQty = mdtDB.Rows(i).Item("Unit4Qty")
                    If Val(strQty) > 0 Then
                        strContents &= strItemNum & ",4," & strQty & vbCrLf
                        intFieldCounter += 1
                    End If
                Catch ex As Exception
                    strQty = ""
                End Try

            Next

            ' An empty result is treated as failure, so an empty file never replaces the previous
            ' export.
            If strContents.Length = 0 Then
                mstrMessage = "file could not be created."
                Throw New Exception("problem with file.")
            End If

            ' WriteAllText overwrites any existing file, and that resets the last-write time used
            ' by isFileExpired.
            System.IO.File.WriteAllText(strPathFile, strContents)
            ' The message records that writing succeeded; publishing is left to CreateAndPublish.
            mstrMessage = "file was saved but not sent."

            Return True


        Catch ex As Exception
            Return False
        End Try

    End Function


    Public ReadOnly Property strProblems() As String
        Get
            strProblems = mstrProblemContents
        End Get
    End Property

    ''' <summary>
    ''' Prepares empty copies of the named import file and its problem file, "Problem" plus the same
    ''' name, in the local import folder. WriteToFile later appends to these files. It returns False
    ''' with strError set if either file cannot be created.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            ' Example: for pstrFile "Items.txt", the files are <import path>\Items.txt and <import
            ' path>\ProblemItems.txt.
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\" & "Problem" & pstrFile
            Dim strHostFile As String = objSettings.strPath

            If Not Directory.Exists(mstrDirectory) Then Directory.CreateDirectory(mstrDirectory)
            If Not Directory.Exists(objSettings.strLocalImportPath) Then Directory.CreateDirectory(objSettings.strLocalImportPath)

            Dim strContents As String = ""

            'delete local file
            'create new file

            If System.IO.File.Exists(mstrFile) Then
                Try
                    ' A failed delete is ignored because File.Create below replaces the contents
                    ' of an existing file anyway.
                    System.IO.File.Delete(mstrFile)
                Catch ex As Exception
                    'don't need to delete
                End Try
            End If

            ' Close releases the handle at once, so that the later AppendAllText calls can open
            ' the file.
            System.IO.File.Create(mstrFile).Close()

            If System.IO.File.Exists(mstrProblemFile) Then
                Try
                    System.IO.File.Delete(mstrProblemFile)
                Catch ex As Exception
                    'don't need to delete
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
    ''' Writes one fixed-width record per grid row. Cell 0 is not padded. Cells 1 to 7 take 6, 35,
    ''' 30, 30, 2, 6 and 6 characters. Cell 1 is zero-filled on the left and the rest are
    ''' space-filled on the right. The lines are appended to the file from ClearFile, together with
    ''' the problem text found in this call.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean

        Try
            'create file
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile

            ' The folder is ensured again here, because WriteToFile can run without ClearFile on
            ' the same path.
            Dim strLocalPath As String = objSettings.strLocalImportPath

            If Not Directory.Exists(strLocalPath) Then Directory.CreateDirectory(strLocalPath)

            Dim strContents As String = ""
            ' Problem text is kept per call, so the problem file receives only what this grid
            ' produced.
            mstrProblemContents = ""

            For i As Integer = 0 To dg.Rows.Count - 1
                ' Cell 0 is written without padding or length checks, so its width sets where the
                ' fixed-width fields begin on each line.
                strContents &= dg.Rows(i).Cells(0).Value.ToString

                'pad 0 for UM (unit of measure)
                strContents &= Validate(dg.Rows(i).Cells(1).Value.ToString, 6, "L", "0")

                strContents &= Validate(dg.Rows(i).Cells(2).Value.ToString, 35, "R", " ")
                strContents &= Validate(dg.Rows(i).Cells(3).Value.ToString, 30, "R", " ")
                strContents &= Validate(dg.Rows(i).Cells(4).Value.ToString, 30, "R", " ")
                strContents &= Validate(dg.Rows(i).Cells(5).Value.ToString, 2, "R", " ")
                strContents &= Validate(dg.Rows(i).Cells(6).Value.ToString, 6, "R", " ")

                ' Val gives 0 for a zero, blank or non-numeric value, and each such case is
                ' written as "999" padded to six characters.
                If Val(dg.Rows(i).Cells(7).Value.ToString) = 0 Then
                    strContents &= Validate("999", 6, "R", " ")
                Else
                    strContents &= Validate(dg.Rows(i).Cells(7).Value.ToString, 6, "R", " ")
                End If


                strContents &= vbCrLf

            Next

            ' AppendAllText creates the file if it is missing, so lines are added after anything
            ' already in the file, including output of earlier calls after one ClearFile.
            System.IO.File.AppendAllText(mstrFile, strContents)
            ' An empty problem text still appends, which leaves the problem file as it was.
            System.IO.File.AppendAllText(mstrProblemFile, mstrProblemContents)


            Return True


        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fits a value to exactly pintLen characters for the fixed-width records. Too-long values are
    ''' cut and recorded in mstrProblemContents; shorter values are padded to the left or right with
    ''' the pad character. On an exception it stores the message and returns "", which shifts the
    ''' following fields on that line.
    ''' </summary>
    Private Function Validate(ByVal pstrValue As String, ByVal pintLen As Integer, ByVal pstrLorR As String, ByVal pstrPadChar As String) As String
        Try
            Dim strValue As String = pstrValue
            ' The length test uses the trimmed text, so surrounding spaces alone never count as
            ' too long. Example: "ABCDEFGH" with length 6 logs "Too Long (6): ABCDEFGH" and keeps
            ' "ABCDEF".
            If strValue.Trim.Length > pintLen Then
                mstrProblemContents &= "Too Long (" & pintLen.ToString & "): " & pstrValue & vbCrLf
                strValue = strValue.Trim.Substring(0, pintLen)
            ElseIf strValue.Length > pintLen Then
                strValue = strValue.Trim
            End If

            If strValue.Length < pintLen Then
                If pstrLorR = "L" Then
                    ' pstrPadChar is passed where a Char is expected, so only its first character
                    ' is used for padding.
                    strValue = strValue.PadLeft(pintLen, pstrPadChar)
                Else
                    strValue = strValue.PadRight(pintLen, pstrPadChar)
                End If
            End If

            Return strValue
        Catch ex As Exception
            mstrError = ex.Message
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Publishes the inventory file through the host server. It rebuilds the file first, through
    ''' LoadDB and CreateFile, only when isFileExpired reports it missing or from an earlier day.
    ''' Otherwise it sends the file already on disk. Each failed step adds its own line to
    ''' mstrError, and that text is returned through strError with False.
    ''' </summary>
    Public Function CreateAndPublish() As Boolean

        Try
            'if file exists check create-date, if different delete file and create new file

            Dim blnExpired As Boolean = isFileExpired()

            ' Example: a file last written earlier today is not expired, so the database is not
            ' queried and the same file is sent again.
            If blnExpired Then
                'delete
                'create new

                mstrError = ""

                ' LoadDB leaves its own error text in mstrError, so the final message holds that
                ' cause followed by "Could not load DB.".
                If Not LoadDB() Then
                    mstrError &= "Could not load DB. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                If Not CreateFile() Then
                    mstrError &= "Could not create file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                ' Publishing gets both the full local path and the bare file name of the file to
                ' send.
                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError &= "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

            Else
                mstrMessage = "Already created file today."
                ' In this branch mstrError was not cleared first, so a publish failure's message
                ' follows any text left from an earlier call.
                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError &= "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

            End If

            Return True

        Catch ex As Exception
            ' The thrown message is the accumulated mstrError, so this keeps the full text that
            ' was built up.
            mstrError = ex.Message
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Returns True when the file is missing, was last written before today, or its date cannot be read.
    ''' The difference is measured from midnight of the day it was written. Example: written yesterday at
    ''' 23:00 and checked at 08:00 gives 1 day 8 hours, so Days is 1 and the file is expired.
    ''' Created today at 06:00 gives under one day, so it is not expired.
    ''' </summary>
    Public Function isFileExpired() As Boolean
        Try
            Dim tspDiff As TimeSpan

            If File.Exists(strPathFile) Then

                Dim dtmToday As DateTime = Date.Now
                ' The last-write time is used, so each rewrite by CreateFile counts as a new file
                ' for the once-a-day check.
                Dim dtmCreated As DateTime = File.GetLastWriteTime(strPathFile)

                tspDiff = dtmToday.Subtract(dtmCreated.Date)

                'older than today?
                If tspDiff.Days > 0 Then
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


    ''' <summary>
    ''' One-column table of file names filled by LoadInvFiles.
    ''' </summary>
    Dim mdtINVFiles As DataTable

    Public ReadOnly Property dtINVFiles() As DataTable
        Get
            dtINVFiles = mdtINVFiles
        End Get
    End Property

    ''' <summary>
    ''' Lists the names of the INV*.CSV files in the host folder, objSettings.strPath, in a new
    ''' one-column table. A missing or unreadable folder returns False with strError set, and the
    ''' previous list is already discarded by then.
    ''' </summary>
    Public Function LoadInvFiles() As Boolean

        LoadInvFiles = False

        Dim myDirInfo As DirectoryInfo
        Dim fiFiles() As FileInfo
        Dim dr As DataRow

        Try
            If mdtINVFiles IsNot Nothing Then mdtINVFiles = Nothing
            mdtINVFiles = New DataTable
            If mdtINVFiles.Columns.Count = 0 Then
                mdtINVFiles.Columns.Add("Filename")
            End If

            myDirInfo = New DirectoryInfo(objSettings.strPath)
            ' Only the top folder is searched, and only names are kept, not paths, so callers join
            ' the name to strPath again, as LoadFile and DeleteFile do.
            fiFiles = myDirInfo.GetFiles("INV*.CSV")

            For Each fiFile As FileInfo In fiFiles
                dr = mdtINVFiles.NewRow
                dr("Filename") = fiFile.Name
                mdtINVFiles.Rows.Add(dr)
            Next

            LoadInvFiles = True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Name of the file, relative to strPath, that LoadFile reads; it has to be set before
    ''' LoadInvFile is called.
    ''' </summary>
    Dim mstrSelInvFile As String

    Public Property strSelInvFile() As String
        Get
            strSelInvFile = mstrSelInvFile
        End Get
        Set(ByVal Value As String)
            mstrSelInvFile = Value
        End Set
    End Property


    ''' <summary>
    ''' Table of imported lines, with ItemNum, Unit, Qty, ItemOID, SSU and Notes, filled by
    ''' LoadInvFile or ImportFile and consumed by CreateInvBatch.
    ''' </summary>
    Dim mdtINVFile As DataTable

    Public ReadOnly Property dtINVFile() As DataTable
        Get
            dtINVFile = mdtINVFile
        End Get
    End Property

    ''' <summary>
    ''' Builds the six-column table in the same layout that LoadFile fills, with the first column
    ''' named ItemNum as ImportFile names it, which CreateInvBatch reads.
    ''' </summary>
    Public Function LoadInvFile() As Boolean

        LoadInvFile = False

        Try
            If mdtINVFile IsNot Nothing Then mdtINVFile = Nothing
            mdtINVFile = New DataTable
            If mdtINVFile.Columns.Count = 0 Then
                mdtINVFile.Columns.Add("ItemNum")
                mdtINVFile.Columns.Add("Unit")
                mdtINVFile.Columns.Add("Qty")
                mdtINVFile.Columns.Add("ItemOID")   'add ItemOIDs
                mdtINVFile.Columns.Add("SSU")       'add SSU
                mdtINVFile.Columns.Add("Notes")     'add notes/errors
            End If

            ' The new empty table has to exist before LoadFile runs, because LoadFile adds its
            ' rows to it.
            If Not LoadFile() Then Return False

            LoadInvFile = True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the selected file from the host path, as ImportFile does.
    ''' </summary>
    Private Function LoadFile() As Boolean

        Try
            Dim FileReader As Microsoft.VisualBasic.FileIO.TextFieldParser
            Dim Line As String()
            Dim dr As DataRow
            Dim intCol As Integer
            Dim intTotalColumns As Integer
            Dim intItemColumn As Integer
            Dim intSSUColumn As Integer
            Dim intNotesColumn As Integer

            ' The selected name is joined to the host folder with a backslash, so strSelInvFile
            ' has to be a bare name such as one listed by LoadInvFiles.
            FileReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(objSettings.strPath & "\" & strSelInvFile)
            FileReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            FileReader.SetDelimiters(",")

            While Not FileReader.EndOfData
                Try

                    ' Each CSV line becomes an array of its comma-separated fields; the parser
                    ' also handles quoted fields.
                    Line = FileReader.ReadFields()
                    intTotalColumns = Line.GetUpperBound(0)

                    ' only rows have values
                    If Line IsNot Nothing Then

                        'Add a row for each batch id
                        dr = mdtINVFile.NewRow

                        ' After this loop intCol equals the number of fields read, so the three
                        ' lookup columns are placed right after the last field.
                        For intCol = 0 To intTotalColumns
                            dr.Item(intCol) = Line(intCol).ToString
                        Next

                        ' will fail if change is # of fields in file
                        intItemColumn = intCol
                        ' Example: a line "A100,2,5" fills columns 0 to 2, so intCol is 3 and the
                        ' lookup results go to columns 3, 4 and 5: ItemOID, SSU and Notes. They
                        ' land there only when the line has exactly three fields.
                        intSSUColumn = intCol + 1
                        intNotesColumn = intCol + 2

                        Dim mySLitem As New clsSLItem

                        ' Field 0 is looked up as the item number, with a new clsSLItem for each
                        ' line.
                        If Not mySLitem.LoadItemByNumber(dr(0)) Then
                            ' An unknown item gets ItemOID -1 and a note; CreateInvBatch skips any
                            ' row that has a note.
                            dr.Item(intItemColumn) = "-1"
                            dr.Item(intSSUColumn) = "0"
                            dr.Item(intNotesColumn) = "Item not found"
                        Else
                            dr.Item(intItemColumn) = mySLitem.intObjID
                            dr.Item(intSSUColumn) = mySLitem.intStdSellUnit
                            ' A deleted item keeps its ID and SSU but gets a note, so
                            ' CreateInvBatch also leaves it out.
                            If mySLitem.intObjDeleted = 1 Then
                                dr.Item(intNotesColumn) = "Item has been deleted"
                            End If
                        End If

                        mySLitem = Nothing

                        mdtINVFile.Rows.Add(dr)
                    End If

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' Only malformed CSV lines are skipped with a message box; any other error
                    ' leaves the loop and ends the whole load with False.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try

            End While

            FileReader.Dispose()

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Moves a file from the host folder into a subfolder of it, adding a timestamp to the name so
    ''' that repeated archives of the same name do not collide. Copying comes before deleting, so a
    ''' failed copy leaves the original in place. Each failure returns False with a message naming
    ''' the file.
    ''' </summary>
    Public Function DeleteFile(ByVal pstrDestFolder As String, ByVal pstrFilename As String) As Boolean
        Try
            Dim strSourceFname = objSettings.strPath & "\" & pstrFilename
            ' The stamp is year, month, day, hour, minute and second, each part after the year
            ' padded to two digits, giving 14 digits.
            Dim strNow As String = Now.Year() & Now.Month().ToString.PadLeft(2, "0") & Now.Day().ToString.PadLeft(2, "0") & Now.Hour().ToString.PadLeft(2, "0") & Now.Minute().ToString.PadLeft(2, "0") & Now.Second().ToString.PadLeft(2, "0")
            ' Replace is case-sensitive, so only an upper-case ".CSV" gets the stamp; a name
            ' ending in ".csv" is archived under its original name.
            Dim strFilename = pstrFilename.Replace(".CSV", strNow & ".CSV")
            Dim strDestFname = objSettings.strPath & "\" & pstrDestFolder & "\" & strFilename

            'check if file exists to delete
            If Not System.IO.File.Exists(strSourceFname) Then
                Throw New Exception("***Could not delete file- doesn't exist: " & pstrFilename)
            End If

            ' The archive subfolder is created on first use.
            If Not Directory.Exists(objSettings.strPath & "\" & pstrDestFolder) Then
                Directory.CreateDirectory(objSettings.strPath & "\" & pstrDestFolder)
            End If

            'copy file to archive
            Try
                ' File.Copy without overwrite fails when the target already exists, and that case
                ' is reported as "Could not copy file".
                System.IO.File.Copy(strSourceFname, strDestFname)
            Catch ex As Exception
                Throw New Exception("***Could not copy file: " & pstrFilename)
            End Try

            'delete file from original folder
            Try
                ' A delete failure after a successful copy leaves the file in both places.
                System.IO.File.Delete(strSourceFname)
            Catch ex As Exception
                Throw New Exception("***Could not delete file: " & pstrFilename)
            End Try


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Same parsing and item lookup as LoadFile, from the same host path.
    ''' </summary>
    Public Function ImportFile(ByVal pstrFilename As String) As Boolean

        Try

            ' Unlike LoadFile, the file name comes in as a parameter, and strSelInvFile is not
            ' used.
            Dim strFullFilename As String = objSettings.strPath & "\" & pstrFilename
            Dim FileReader As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing

            Try
                Dim Line As String()
                Dim dr As DataRow
                Dim intCol As Integer
                Dim intTotalColumns As Integer
                Dim intItemColumn As Integer
                Dim intSSUColumn As Integer
                Dim intNotesColumn As Integer

                'open file for reading
                FileReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(strFullFilename)
                FileReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                FileReader.SetDelimiters(",")

                ' The table is rebuilt here with the six columns, so ImportFile needs no earlier
                ' LoadInvFile call.
                If mdtINVFile IsNot Nothing Then mdtINVFile = Nothing
                mdtINVFile = New DataTable
                mdtINVFile.Columns.Add("ItemNum")
                mdtINVFile.Columns.Add("Unit")
                mdtINVFile.Columns.Add("Qty")
                mdtINVFile.Columns.Add("ItemOID")   'add ItemOIDs
                mdtINVFile.Columns.Add("SSU")       'add SSU
                mdtINVFile.Columns.Add("Notes")     'add notes/errors

                ' The loop body follows LoadFile's steps line by line: fields by position, then
                ' item ID, SSU and notes from the item lookup.
                While Not FileReader.EndOfData
                    Try
                        'one record for each line

                        Line = FileReader.ReadFields()
                        intTotalColumns = Line.GetUpperBound(0)

                        ' only rows have values
                        If Line IsNot Nothing Then

                            'Add a row for each batch id
                            dr = mdtINVFile.NewRow

                            For intCol = 0 To intTotalColumns
                                dr.Item(intCol) = Line(intCol).ToString
                            Next

                            ' will fail if change is # of fields in file
                            intItemColumn = intCol
                            intSSUColumn = intCol + 1
                            intNotesColumn = intCol + 2

                            Dim mySLitem As New clsSLItem

                            If Not mySLitem.LoadItemByNumber(dr(0)) Then
                                dr.Item(intItemColumn) = "-1"
                                dr.Item(intSSUColumn) = "0"
                                dr.Item(intNotesColumn) = "Item not found"
                            Else
                                dr.Item(intItemColumn) = mySLitem.intObjID
                                dr.Item(intSSUColumn) = mySLitem.intStdSellUnit
                                If mySLitem.intObjDeleted = 1 Then
                                    dr.Item(intNotesColumn) = "Item has been deleted"
                                End If
                            End If

                            mySLitem = Nothing

                            mdtINVFile.Rows.Add(dr)

                        End If

                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While

                'close file
                FileReader.Dispose()

            Catch ex As Exception
                mstrError = ex.Message
                ' The reader is disposed on this error path as well, so the file is not left open
                ' after a failed import.
                If FileReader IsNot Nothing Then FileReader.Dispose()
                Return False
            End Try

            Return True

        Catch ex As Exception
            ' This outer catch returns False without setting strError.
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Writes mdtINVFile into the database as one inventory batch: a header row, the placeholder
    ''' batch number swapped for the new ID, an object row of class 39 for that ID, then one detail
    ''' row for each clean line. All commands share one transaction, so any failed step rolls
    ''' everything back. Connection failures are only logged; they show up as a closed connection
    ''' and a False return.
    ''' </summary>
    Public Function CreateInvBatch() As Boolean

        'Open Connection
        Dim sqlConnect As New SqlConnection
        Dim sqlCreateInv As New SqlCommand
        Dim sqlCreateLines As New SqlCommand
        Dim sqlUpdateBatch As New SqlCommand
        Dim sqlCreateLineObjects As New SqlCommand

        Dim strSQL As String = ""
        Dim intOrderID As Integer
        Dim intLine As Integer
        Dim sqlTran As SqlClient.SqlTransaction
        Dim blnOK As Boolean = True
        Dim sqlReader As SqlClient.SqlDataReader
        Dim intStatus As Integer

        intLine = 0
        blnOK = True
        intOrderID = -1

        Try
            sqlConnect.ConnectionString = gstrAdminCnn
            ' Open errors are caught and logged below rather than thrown; the state check after
            ' the catches decides whether to go on.
            sqlConnect.Open()
            If sqlConnect.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & sqlConnect.State.ToString)
            End If
        Catch OleDbEx As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleDbEx.Message)
        Catch IvdExp As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & IvdExp.Message)
        Catch err As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & err.Message)
        End Try

        'Begin the SQL Transaction
        If sqlConnect.State <> ConnectionState.Open Then
            ' Without an open connection no transaction can begin, so the method stops here and no
            ' rows are written.
            sqlConnect.Dispose()
            Return False
        End If
        ' Each command below is bound to this transaction; nothing is visible to others until the
        ' commit.
        sqlTran = sqlConnect.BeginTransaction
        mstrError = ""

        'Create the Header record
        Try
            ' The header command ends by selecting @@IDENTITY, so the reader returns the new
            ' header's identity value.
            strSQL = sqlCreateInvBatch()

            sqlCreateInv = New SqlCommand(strSQL, sqlConnect)
            sqlCreateInv.Transaction = sqlTran
            sqlReader = sqlCreateInv.ExecuteReader

            'get order number for return
            While sqlReader.Read
                ' If more than one row comes back, the last value read is kept.
                intOrderID = CInt(sqlReader.Item(0))
            End While

            sqlReader.Close()

            ' Zero or a negative ID, including the starting value of -1 when no row came back,
            ' marks the header as failed, and every later step is skipped.
            If intOrderID <= 0 Then
                Throw New Exception("couldn't create audit batch " & intOrderID.ToString)
            End If

        Catch ex As Exception
            'Response back with the error
            gclsSLSettings.WriteToLogFile(2, "Problem adding audit batch")
            mstrError = ex.Message
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            blnOK = False
        End Try

        If blnOK Then
            Try
                ' Swaps the placeholder BatchID 999999 written by the header insert for the new
                ' identity value.
                strSQL = sqlUpdateBatchID(intOrderID)

                sqlUpdateBatch = New SqlCommand(strSQL, sqlConnect)
                sqlUpdateBatch.Transaction = sqlTran
                ' The count only selects the log text; in this step only an exception clears
                ' blnOK.
                intStatus = sqlUpdateBatch.ExecuteNonQuery

                'Response back with the Status
                If intStatus = 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added so object ")
                ElseIf intStatus > 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added All so object's")
                ElseIf intStatus = 0 Then
                    gclsSLSettings.WriteToLogFile(1, "No so object exist ")
                Else
                    gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                End If
            Catch ex As Exception
                'Response back with the error
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object")
                blnOK = False
            End Try
        End If


        If blnOK Then
            Try
                ' Adds the object-table row for the new batch, with class ID 39 and the batch
                ' identity as its object ID.
                strSQL = sqlCreateObject(39, intOrderID)

                sqlCreateLineObjects = New SqlCommand(strSQL, sqlConnect)
                sqlCreateLineObjects.Transaction = sqlTran
                intStatus = sqlCreateLineObjects.ExecuteNonQuery

                'Response back with the Status
                If intStatus = 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added so object ")
                ElseIf intStatus > 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added All so object's")
                ElseIf intStatus = 0 Then
                    gclsSLSettings.WriteToLogFile(1, "No so object exist ")
                Else
                    gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                    ' A count below zero fails this step, and the transaction then rolls back.
                    blnOK = False
                End If
            Catch ex As Exception
                'Response back with the error
                gclsSLSettings.WriteToLogFile(2, "Problem adding inv batch object")
                blnOK = False
            End Try
        End If

        If blnOK Then

            Try
                Dim intItemOID As Integer = 0
                Dim intLineProblem As Integer = 0
                Dim mySecLine As DataRow
                Dim intRow As Integer
                ' now add the detail lines
                For intRow = 0 To mdtINVFile.Rows.Count - 1

                    ' Rows are read in table order, which is the order of the lines in the source
                    ' file.
                    mySecLine = mdtINVFile.Rows(intRow)

                    ' don't load problem lines
                    If mySecLine("Notes").ToString.Trim.Length > 0 Then
                        ' A row with any note, such as an unknown or deleted item, is logged and
                        ' skipped without failing the batch.
                        gclsSLSettings.WriteToLogFile(1, "*** Problem line: " & intOrderID & "-" & mySecLine!ItemNum)
                        intLineProblem += 1
                    ElseIf Val(mySecLine.Item("ItemOID")) = 0 Then
                        gclsSLSettings.WriteToLogFile(1, "*** Problem Item: " & intOrderID & "-" & mySecLine!ItemNum)
                        intLineProblem += 1
                    Else

                        ' only load good lines
                        intLine = intRow + 1

                        strSQL = sqlCreateInvBatchDetail(mySecLine, intOrderID, intLine)

                        sqlCreateLines = New SqlCommand(strSQL, sqlConnect)
                        sqlCreateLines.Transaction = sqlTran
                        intStatus = sqlCreateLines.ExecuteNonQuery

                        'Response back with the Status
                        If intStatus = 1 Then
                            gclsSLSettings.WriteToLogFile(1, "Added RO Lines " & mySecLine!ItemNum & " Line: " & intRow.ToString)
                        ElseIf intStatus > 1 Then
                            gclsSLSettings.WriteToLogFile(1, "Added All RO Lines's for " & mySecLine!ItemNum & " Line: " & intRow.ToString)
                        ElseIf intStatus = 0 Then
                            gclsSLSettings.WriteToLogFile(1, "No RO Lines exist for " & mySecLine!Item & " Line: " & intRow.ToString)
                        Else
                            gclsSLSettings.WriteToLogFile(2, "Problem Adding RO Lines " & mySecLine!Item & " Line: " & intRow.ToString)
                            ' A negative count for a line stops the loop, and the whole batch then
                            ' rolls back.
                            blnOK = False
                            Exit For
                        End If

                    End If
                Next

            Catch ex As Exception

                ' Any exception while adding lines rolls back the whole batch; strError is not set
                ' in that case.
                blnOK = False

            End Try

        End If

        'Check if line has been added
        Try
            If blnOK Then
                ' The commit happens only when every step succeeded, so the header, object row and
                ' lines are stored together or not at all.
                sqlTran.Commit()
            Else
                sqlTran.Rollback()
            End If
        Catch ex As Exception
            mstrError = ex.Message
            blnOK = False
        End Try

        Try

            ' The commands are all created when declared, so each can be disposed even when its
            ' step never ran.
            sqlCreateInv.Dispose()
            sqlCreateLines.Dispose()
            sqlUpdateBatch.Dispose()
            sqlCreateLineObjects.Dispose()

            sqlConnect.Close()
            sqlConnect.Dispose()
            sqlConnect = Nothing

            Return blnOK

        Catch ex As Exception
            mstrError = "Problem adding ib" & ex.Message
            Return False
        End Try

    End Function

    'This function is used to add the record into object table for the audit batch
    Private Function sqlCreateObject(ByVal pintClassID As Short, ByVal pintObjID As Integer) As String
        ' Builds the insert for one object-table row with the given class and object IDs. The
        ' creation and modification times come from the server's getDate, and the remaining
        ' columns take the fixed values in the VALUES list.
        Dim strSQL As String = ""

        Try
            ' NOCOUNT OFF makes ExecuteNonQuery return the inserted row count, which the caller
            ' checks.
            strSQL = " SET NOCOUNT OFF "

            strSQL += " INSERT INTO [seltavo].[Object] "
            strSQL += " ([ClsID]"
            strSQL += " ,[ObjID]"
            strSQL += " ,[ObjInstance]"
            strSQL += " ,[ObjCreated]"
            strSQL += " ,[ObjCreatedByOID]"
            strSQL += " ,[ObjModified]"
            strSQL += " ,[ObjModifiedByOID]"
            strSQL += " ,[ObjDeleted]"
            strSQL += " ,[ObjReadOnly]"
            strSQL += " ,[ObjValid]"
            strSQL += " ,[ObjInvalidMsg])"
            strSQL += "  VALUES "
            ' Both IDs are numeric and are placed straight into the SQL text.
            strSQL += " ( " & pintClassID.ToString
            strSQL += " , " & pintObjID.ToString
            strSQL += " , 1"
            strSQL += " , getDate() "
            strSQL += " , 1"
            strSQL += " , getDate() "
            strSQL += " , 1"
            strSQL += " , 0"
            strSQL += " , 0"
            strSQL += " , 0"
            strSQL += " , 'Remote')"

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateObject add Error: " & Today & ": " & strError)
            Return strSQL
        End Try

    End Function


    'This function is used to create the inventory batch header record into the audit table
    Private Function sqlCreateInvBatch() As String

        ' Builds the batch header insert with fixed values and the placeholder BatchID 999999,
        ' followed by a select of the new identity value. CreateInvBatch reads that value as the
        ' batch ID.
        Dim strSQL As String = ""

        Try
            ' NOCOUNT ON suppresses the insert's row-count message, so the reader's result is the
            ' identity select that follows.
            strSQL = " SET NOCOUNT ON "

            strSQL += " INSERT INTO [seltavo].[InvBatch] "
            strSQL += " ([BatchID]"
            strSQL += " ,[BatchStatus]"
            strSQL += " ,[VendorOID]"
            strSQL += " ,[BatchType]"
            strSQL += " ,[BatchDate]"
            strSQL += " ,[BatchDesc]"
            strSQL += " ,[DefaultInvTranReasonOID]"
            strSQL += " ,[SystemUserOID]"
            strSQL += " ,[SystemLineTotal]"
            strSQL += " ,[SystemItemTotal]"
            strSQL += " ,[CountingBy]"
            strSQL += " ,[CountingThe]"
            strSQL += " ,[SortBy]"
            strSQL += " ,[AuditDetailsCreated]"
            strSQL += " ,[DefaultTaxStampOID]"
            strSQL += " ,[NegInvOnly])"
            strSQL += "  VALUES "

            ' 999999 is the placeholder that sqlUpdateBatchID later replaces with the identity
            ' value.
            strSQL += " ( 999999"
            strSQL += " , 2"
            strSQL += " , -1"
            strSQL += " , 3"
            strSQL += " , getDate() "
            strSQL += " , 'ROM Import' "
            strSQL += " , -1 "
            strSQL += " , 1 "
            strSQL += " , 0 "
            strSQL += " , 0 "
            strSQL += " , 2 "
            strSQL += " , 2 "
            strSQL += " , 1 "
            strSQL += " , 1 "
            strSQL += " , 1 "
            strSQL += " , 0 ) "
            ' @@IDENTITY returns the last identity value created in this session, which here is
            ' the header row just inserted.
            strSQL += " SELECT @@IDENTITY SET NOCOUNT ON "

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateInvfromRO add Error: " & Today & ": " & strError)
            Return strSQL
        End Try

    End Function

    ''' <summary>
    ''' Builds the update that puts the new identity value into the header's BatchID. Example: ID
    ''' 512 gives "set BatchID = 512 where BatchID = 999999".
    ''' </summary>
    Private Function sqlUpdateBatchID(ByVal pintObjID As Integer) As String
        Dim strSQL As String = ""

        Try
            ' The update matches every row that still has the placeholder number, not only the
            ' header added by this call.
            strSQL = " Update [seltavo].[InvBatch] set BatchID = " & pintObjID.ToString & " where BatchID = 999999 "

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "sqlUpdateBatchID add Error: " & Today & ": " & strError)
            Return strSQL
        End Try

    End Function

    'This function is used to create the inventory batch detail record into the audit table
    Private Function sqlCreateInvBatchDetail(ByVal dr As DataRow, ByVal pintOrderID As Integer, ByVal pintLine As Integer) As String
        ' Builds the insert for one batch line from a mdtINVFile row, with the batch ID and the
        ' line number passed in. The quantity goes into the one unit-quantity column chosen from
        ' the row's Unit field.
        Dim strSQL As String = ""

        Try
            ' NOCOUNT OFF lets the caller see a count of 1 for each inserted line.
            strSQL = " SET NOCOUNT OFF "

            strSQL += " INSERT INTO [seltavo].[InvBatchDetail]"
            strSQL += " ([BatchOID]"
            strSQL += " ,[LineNum]"
            strSQL += " ,[SubLineNum]"
            strSQL += " ,[Status]"
            strSQL += " ,[ItemOID]"


            ' Unit "0", a blank or a single space writes the quantity to the item's standard sell unit
            ' column. Units 1 to 4 name the column directly. If no column is chosen, the VALUES
            ' list has one more value than the column list, so the insert fails and the batch
            ' rolls back.
            Select Case dr.Item("Unit")
                Case "0", " ", ""
                    ' SSU is stored as text in the imported table and is compared here with the
                    ' numbers 1 to 4.
                    Select Case dr.Item("SSU")
                        Case 1
                            strSQL += " ,[Unit1Qty]"
                        Case 2
                            strSQL += " ,[Unit2Qty]"
                        Case 3
                            strSQL += " ,[Unit3Qty]"
                        Case 4
                            strSQL += " ,[Unit4Qty]"
                    End Select
                Case "1"
                    strSQL += " ,[Unit1Qty]"

                Case "2"
                    strSQL += " ,[Unit2Qty]"

                Case "3"
                    strSQL += " ,[Unit3Qty]"

                Case "4"
                    strSQL += " ,[Unit4Qty]"

            End Select

            strSQL += " ,[InvTranReasonOID]"
            strSQL += " ,[TaxStampOID])"
            strSQL += " VALUES"
            strSQL += " ( " & pintOrderID.ToString
            strSQL += " , " & pintLine.ToString
            strSQL += " , 0 "
            strSQL += " , 2 "

            Try
                ' If ItemOID cannot be joined to the text, a message box names the line and the
                ' item value is left out of the VALUES list.
                strSQL += " , " & dr.Item("ItemOID")
            Catch ex As Exception
                MsgBox("problem with line " & pintLine)
            End Try

            ' Val keeps only the leading number, so "12" gives 12 and a blank or non-numeric
            ' quantity gives 0.
            strSQL += " , " & Val(dr.Item("Qty"))
            strSQL += " , -1 "
            strSQL += " , 1 )"

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return strSQL

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateInvLinefromROL add Error: " & Today & ": " & strError)
            Return strSQL
        End Try

    End Function

End Class
