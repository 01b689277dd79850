' Builds and publishes a fixed-width scancode file, and writes records in the same 34-character
' layout from grid rows. LoadDBScans reads the scancodes of items with SellingStatus 1, not marked
' deleted and with a number shorter than 7 characters into mdtDBScans. CreateScansFile then turns
' each usable row into one line of the file at strPathFile. CreateAndPublish runs the two in that
' order and hands the file to the host server, or only republishes it when isFileExpired reports
' it current. Separately, ClearFile resets a named file and its Problem-prefixed twin, then
' WriteToFile appends grid rows to them through Validate, which collects over-long values in
' mstrProblemContents. Failures come back as False plus text in mstrError rather than as
' exceptions.
Imports System.Data.SqlClient
Imports System.IO

Public Class clsSLScancodes
    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Read once when the instance is created; ClearFile and WriteToFile build their paths from the
    ''' current setting instead.
    ''' </summary>
    Private mstrDirectory As String = modSLGlobal.objSettings.strLocalImportPath
    ''' <summary>
    ''' Filled only by LoadDBScans and stays Nothing until then, unless intDBCount is read first.
    ''' </summary>
    Private mdtDBScans As DataTable
    Private mintDBCount As Integer
    Private mstrFile As String = ""
    ''' <summary>
    ''' Set only by ClearFile. If ClearFile has not run, this is empty, the problem append in
    ''' WriteToFile throws, and WriteToFile returns False after the main file was already appended.
    ''' </summary>
    Private mstrProblemFile As String = ""
    ''' <summary>
    ''' Problem text built by Validate during the current WriteToFile call, one "Too Long (n):
    ''' value" line per truncated field.
    ''' </summary>
    Private mstrProblemContents As String = ""

#Region "Properties"
    Public Property strError As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = value
        End Set
    End Property

    Public Property strMessage As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal pstrValue As String)
            mstrMessage = pstrValue
        End Set
    End Property

    Public ReadOnly Property strFilename As String
        Get
            Return modSLGlobal.objSettings.strUPCFilename
        End Get
    End Property

    Public Readonly Property strPathFile As String
        Get
            Return modSLGlobal.objSettings.strUPCPathFile
        End Get
    End Property

    Public ReadOnly Property intDBCount As Integer
        Get
            ' Creates an empty table on first use, so the count is 0 instead of a null reference;
            ' dtDBScans then returns that empty table rather than Nothing.
            If mdtDBScans Is Nothing Then
                mdtDBScans = New DataTable
            End If
            Return mdtDBScans.Rows.Count
        End Get
    End Property
    Public ReadOnly Property dtDBScans As DataTable
        Get
            Return mdtDBScans
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Replaces mdtDBScans with the query result and returns True, or logs the error, keeps it in
    ''' mstrError and returns False. Each stage has its own Try that logs a stage message and
    ''' rethrows, so the outer Catch sees a single message and disposes the connection. A failure
    ''' while closing is only logged and stored in mstrError, and the method still returns True.
    ''' </summary>
    Public Function LoadDBScans() As Boolean

        Dim cnn As SqlConnection
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim strSQL As String = ""
        cnn = New SqlConnection
        cmd = New SqlCommand
        Dim strLocalDBName As String = ""
        Try
            Try
                cnn.ConnectionString = modSLGlobal.gstrCnn
                cnn.Open()
                ' Turns any state other than Open into an error whose message is the state name.
                If cnn.State <> ConnectionState.Open Then
                    Throw New Exception(cnn.State.ToString)
                End If
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message)
            Catch ex As System.Data.InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try
            Try
                mstrError = ""
                ' Date, Seq and Status are constants in the query; CreateScansFile does not read
                ' them and writes its own values. The len(I.num) < 7 filter matches the
                ' 6-character item field of the output record.
                strSQL = " select S.scancode, I.num, S.Unit, '20120101' as Date, '000' as Seq, 'A' as Status, I.stdsellunit "
                strSQL += " from seltavo.scancode S Join seltavo.item I on (I.objid=S.ItemOID) "
                strSQL += " join seltavo.object O on (O.clsid =2 and O.objid=I.objid) "
                strSQL += " where O.objDeleted =0 and I.SellingStatus =1  and len(I.num) < 7 "
                If strSQL.Trim.Length = 0 Then
                    modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                cmd = New SqlCommand(strSQL, cnn)
                dr = cmd.ExecuteReader
            Catch ex As Exception
                mstrError = ex.Message
                modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try
            Try
                ' The previous rows are dropped before loading, so a failure in Load leaves them
                ' gone.
                If Not mdtDBScans Is Nothing Then
                    mdtDBScans = Nothing
                End If
                mdtDBScans = New DataTable()
                mdtDBScans.Load(dr)
                dr.Close()
            Catch ex As Exception
                mstrError = ex.Message
                modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try
            Try
                cnn.Close()
                cnn.Dispose()
                cnn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                modSLGlobal.gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            modSLGlobal.gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If Not cnn Is Nothing Then cnn.Dispose()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites the file at strPathFile from mdtDBScans, one record per usable row. If LoadDBScans
    ''' has not run, mdtDBScans is Nothing, the loop throws, and the method returns False without
    ''' setting mstrError. It returns True even when no row qualified.
    ''' </summary>
    Public Function CreateScansFile() As Boolean
        Try
            Dim strContent As String = ""
            Dim strTemp As String
            Dim strValue As String
            Dim i As Integer
            ' Ensures mstrDirectory exists, which need not be the folder that strPathFile points
            ' into.
            If Not Directory.Exists(mstrDirectory) Then
                Directory.CreateDirectory(mstrDirectory)
            End If
            If File.Exists(strPathFile) Then
                File.Delete(strPathFile)
            End If
            ' The new file starts with an empty line, ahead of any record.
            Using sw As StreamWriter = File.CreateText(strPathFile)
                sw.WriteLine("")
            End Using
            strValue = ""
            strContent = ""
            strTemp = ""
            For i = 0 To mdtDBScans.Rows.Count - 1
                strTemp = mdtDBScans.Rows(i)("Num")
                If strTemp.Trim.Length > 6 Then
                    ' Ignore scancodes for items whose no is more than 6 digits long.
                    Continue For
                End If
                Try
                    ' A scancode that cannot be read as a string, such as a null column, or one
                    ' longer than 15 characters after trimming causes the row to be skipped.
                    strValue = mdtDBScans.Rows(i)("Scancode")
                    If strValue.Trim.Length > 15 Then
                        Continue For
                    End If
                Catch ex As Exception
                    strValue = ""
                    Continue For
                End Try
                ' Padded untrimmed, so a value whose trimmed length fits but whose raw length
                ' exceeds 15 stays longer than 15.
                strValue = strValue.PadRight(15)
                strContent = strValue
                Try
                    strValue = mdtDBScans.Rows(i)("Num")
                Catch ex As Exception
                    strValue = ""
                    Continue For
                End Try
                ' Example: num "4021" becomes "  4021" and then "004021". Replace turns every
                ' space into 0, including inner ones.
                strValue = strValue.PadLeft(6)
                strValue = strValue.Replace(" ", "0")
                strContent += strValue
                Try
                    ' Only the first character of Unit is kept. An empty or unreadable Unit
                    ' becomes "0".
                    strValue = mdtDBScans.Rows(i)("Unit")
                    strValue = strValue.Substring(0, 1)
                Catch ex As Exception
                    strValue = "0"
                End Try
                strContent += strValue
                ' Date, sequence and status are fixed here, not taken from the row, giving
                ' 15+6+1+8+3+1 = 34 characters per record.
                strContent += "20500101"
                strContent += "000"
                strContent += "A"
                ' The file is opened and closed once per record.
                Using sw As StreamWriter = File.AppendText(strPathFile)
                    sw.WriteLine(strContent)
                End Using
            Next
            ' strContent holds the last record built, so the message reports whether any row got
            ' past the scancode checks, not how many lines were written.
            If strContent.Length = 0 Then
                mstrMessage = "file could not be created."
            Else
                mstrMessage = "File was saved."
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public ReadOnly Property strProblems As String
        Get
            Return mstrProblemContents
        End Get
    End Property
    ''' <summary>
    ''' Prepares pstrFile and "Problem" &amp; pstrFile under the import path as empty files and
    ''' remembers both paths for WriteToFile. A failed delete is ignored and File.Create then
    ''' overwrites any file still present. If that also fails, the error goes to mstrError and False
    ''' is returned.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            mstrFile = modSLGlobal.objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = modSLGlobal.objSettings.strLocalImportPath & "\Problem" & pstrFile
            If Not Directory.Exists(mstrDirectory) Then
                Directory.CreateDirectory(mstrDirectory)
            End If
            Dim strFile As String = ""
            If File.Exists(mstrFile) Then
                Try
                    File.Delete(mstrFile)
                Catch ex As Exception
                End Try
            End If
            File.Create(mstrFile).Dispose()
            If File.Exists(mstrProblemFile) Then
                Try
                    File.Delete(mstrProblemFile)
                Catch ex As Exception
                End Try
            End If
            File.Create(mstrProblemFile).Dispose()
            Return True
        Catch ex As System.Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends qualifying grid rows to the file named by pstrFile in the layout CreateScansFile
    ''' uses. Cells 0 to 5 are fitted to 15, 6, 1, 8, 3 and 1 characters, and the second and fifth
    ''' are left-padded with zeros. Rows with an empty first cell or a second cell longer than 6
    ''' characters are skipped without a problem entry. The problem file path comes from the last
    ''' ClearFile call.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean
        Try
            mstrFile = modSLGlobal.objSettings.strLocalImportPath & "\" & pstrFile
            Dim strFile As String = modSLGlobal.objSettings.strLocalImportPath
            If Not Directory.Exists(strFile) Then
                Directory.CreateDirectory(strFile)
            End If
            Dim strContent As String = ""
            mstrProblemContents = ""
            For i = 0 To dg.Rows.Count - 1
                ' A first or second cell whose Value is Nothing counts as empty here. On any
                ' failure nothing is appended, because the text is only written after the loop.
                If Convert.ToString(dg.Rows(i).Cells(0).Value).Trim.Length > 0 AndAlso Convert.ToString(dg.Rows(i).Cells(1).Value).Trim.Length <= 6 Then
                    strContent = strContent & Validate(dg.Rows(i).Cells(0).Value.ToString, 15, "R", " ")
                    strContent = strContent & Validate(dg.Rows(i).Cells(1).Value.ToString, 6, "L", "0")
                    strContent = strContent & Validate(dg.Rows(i).Cells(2).Value.ToString, 1, "R", " ")
                    strContent = strContent & Validate(dg.Rows(i).Cells(3).Value.ToString, 8, "R", " ")
                    strContent = strContent & Validate(dg.Rows(i).Cells(4).Value.ToString, 3, "L", "0")
                    strContent = strContent & Validate(dg.Rows(i).Cells(5).Value.ToString, 1, "R", " ")
                    strContent = strContent & vbCrLf
                End If
            Next
            ' The main file is appended before the problem file, so if the second append fails the
            ' records are already written and False is returned.
            File.AppendAllText(mstrFile, strContent)
            ' mstrProblemContents is cleared at the start of each call, so this appends only the
            ' problems of this call.
            File.AppendAllText(mstrProblemFile, mstrProblemContents)
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fits pstrValue to exactly pintLen characters. A value too long after trimming is logged to
    ''' mstrProblemContents and cut to its first pintLen trimmed characters; one too long only
    ''' because of surrounding spaces is just trimmed. Shorter values are padded on the left for "L"
    ''' and on the right for anything else. Example: "  4021 " with 6, "L" and "0" trims to "4021"
    ''' and pads to "004021". A value already within length keeps its own spaces, so " 12" gives
    ''' "000 12".
    ''' </summary>
    Private Function Validate(ByVal pstrValue As String, ByVal pintLen As Integer, _
                              ByVal pstrLorR As String, ByVal pstrPadChar As String) As String
        Try
            Dim strValue As String
            strValue = pstrValue
            If strValue.Trim.Length > pintLen Then
                mstrProblemContents = mstrProblemContents & "Too Long (" & pintLen.ToString & "): " & pstrValue & vbCrLf
                strValue = strValue.Trim.Substring(0, pintLen)
            ElseIf strValue.Length > pintLen Then
                strValue = strValue.Trim
            End If
            If strValue.Length < pintLen Then
                If pstrLorR = "L" Then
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
    ' pblnForceCreate determines if file must be created.
    Public Function CreateAndPublish(Optional ByVal pblnForceCreate As Boolean = False) As Boolean
        Try
            ' Rebuilds the file when isFileExpired is True or pblnForceCreate is set, loading
            ' before writing because CreateScansFile reads mdtDBScans, then publishes it;
            ' otherwise it publishes the existing file again. Each failure appends a reason to
            ' mstrError and throws, and the Catch stores that same text, so a failed load yields
            ' the load error followed by "Could not load DB.".
            Dim blnCreate As Boolean = isFileExpired()
            If pblnForceCreate = True Then blnCreate = True
            Dim blnPublished As Boolean = False
            If blnCreate Then
                mstrError = ""
                If LoadDBScans() = False Then
                    mstrError = mstrError & "Could not load DB. " & vbCrLf
                    Throw New System.Exception(mstrError)
                End If
                If CreateScansFile() = False Then
                    mstrError = mstrError & "Could not create file. " & vbCrLf
                    Throw New System.Exception(mstrError)
                End If
                If modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) = False Then
                    mstrError = mstrError & "Could not publish file. " & vbCrLf
                    Throw New System.Exception(mstrError)
                End If
            Else
                ' mstrError is not cleared on this path, so earlier error text can precede a
                ' publish failure message.
                mstrMessage = "Already published file today."
                If modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) = False Then
                    mstrError = mstrError & "Could not publish file. " & vbCrLf
                    Throw New System.Exception(mstrError)
                End If
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns False only when the file exists and was last written today or later; a missing file
    ''' or an error reading its time gives True, so CreateAndPublish rebuilds.
    ''' </summary>
    Public Function isFileExpired() As Boolean
        Try
            If File.Exists(strPathFile) Then
                Dim dtmNow As DateTime = DateTime.Now
                Dim dtmCreated As DateTime = File.GetLastWriteTime(strPathFile)
                ' Measured from midnight of the last write day, so any file written on an
                ' earlier calendar day counts as expired. Example: written at 23:50 and
                ' checked at 00:10 the next day gives 24 h 10 min, so Days = 1. A write
                ' time later than now gives a negative span and counts as current.
                Dim ts As TimeSpan = dtmNow.Subtract(dtmCreated.Date)
                If ts.Days > 0 Then
                    ' Return true so we publish it.
                    Return True
                Else
                    Return False
                End If
            Else
                ' Return true so we publish it.
                Return True
            End If
        Catch ex As Exception
            ' Return true so we publish it.
            Return True
        End Try
    End Function

End Class
