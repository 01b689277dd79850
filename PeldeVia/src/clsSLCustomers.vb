''' <summary>
''' Builds a fixed-width customer text file from active customer rows in a SQL Server database and
''' publishes it through the host server object held in settings. CreateAndPublish drives the main
''' path: isFileExpired decides whether today's file already exists, LoadDBCusts fills mdtDBCusts,
''' CreateCustsFile turns each row into one padded record at the customer path, and PublishFileInOUT
''' sends it on. A second path writes records taken from a DataGridView into the local import
''' folder, with Validate scrubbing and padding each cell and gathering over-long values into
''' problem text for a separate problem file. ClearFile sets the problem file path that WriteToFile
''' appends to, so ClearFile should run first with the same file name. Failures are mostly caught,
''' leaving the message in strError and a False return.
''' </summary>
Public Class clsSLCustomers

#Region "Member variables"

    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Read once from settings when the object is made, so a later change to the import path does
    ''' not reach this field; ClearFile and CreateCustsFile create this directory if it is absent.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath
    ''' <summary>
    ''' Nothing until the first load or the first read of intDBCount; LoadDBCusts replaces the whole
    ''' table each time and CreateCustsFile reads from it.
    ''' </summary>
    Private mdtDBCusts As DataTable

    Private mintDBCount As Integer
    Private mstrFile As String = ""
    Private mstrProblemFile As String = ""
    ''' <summary>
    ''' Cleared at the start of each WriteToFile, added to by Validate, and exposed through
    ''' strProblems.
    ''' </summary>
    Private mstrProblemContents As String = ""

#End Region

#Region "Properties"
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property

    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal value As String)
            mstrMessage = value
        End Set
    End Property

    Public ReadOnly Property strFilename() As String
        Get
            Return objSettings.strCustomerFilename
        End Get
    End Property

    Public ReadOnly Property strPathFile() As String
        Get
            Return objSettings.strCustomerPathFile
        End Get
    End Property

    Public ReadOnly Property intDBCount() As Integer
        Get
            ' An empty table is created so the count is 0 rather than a null error before any
            ' load; after this, dtDBCusts also returns that empty table instead of Nothing.
            If mdtDBCusts Is Nothing Then
                mdtDBCusts = New DataTable
            End If
            intDBCount = mdtDBCusts.Rows.Count
        End Get
    End Property

    Public ReadOnly Property dtDBCusts() As DataTable
        Get
            dtDBCusts = mdtDBCusts
        End Get
    End Property


#End Region

#Region "Methods"


#Region "Load"

    ''' <summary>
    ''' Opens a connection with gstrAdminCnn, runs the query and loads the reader into a new
    ''' DataTable. Each stage rethrows a plain Exception carrying only the message, so the outer
    ''' Catch logs it, closes the reader, disposes the connection and returns False with strError
    ''' set. A failure while closing the connection is logged but the method still returns True,
    ''' because the table is already loaded.
    ''' </summary>
    Public Function LoadDBCusts() As Boolean
        Dim strCommand As String = ""
        Dim Cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection
        Dim objCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim objDR As SqlClient.SqlDataReader = Nothing
        Dim strReaderError As String = ""

        Try
            Try
                Cnn.ConnectionString = gstrAdminCnn
                Cnn.Open()
                If Cnn.State <> ConnectionState.Open Then
                End If
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message)
            Catch ex As InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try

            Try
                mstrError = ""

                ' Returns one row per customer whose object record has clsid 15, is not deleted
                ' and has status 1. Topic is always 'CU', which is the marker CreateCustsFile
                ' accepts. Branch is always an empty string from the two quote characters. The
                ' left joins leave State and SR as DBNull when no match exists.
                strCommand = " select 'CU' as Topic, C.Num, C.Name, C.ShipToAddressLine1, C.ShipToCity, "
                strCommand = strCommand & " S.Code as State,  " & Chr(39) & Chr(39) & " as branch, SR.code as SR "
                strCommand = strCommand & " from seltavo.customer C"
                strCommand = strCommand & " join seltavo.object O on (O.clsid =15 and O.objid =C.objid)"
                strCommand = strCommand & " left join seltavo.state S on (S.objid = C.ShipToStateOID)"
                strCommand = strCommand & " left join seltavo.Salesrep SR on (SR.objid = C.SalesrepOID)"
                strCommand = strCommand & " where(O.objdeleted = 0 And C.CustomerStatus = 1)"

                If strCommand.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & CStr(Today))
                    Throw New Exception("Problem with SQL query: ")
                End If

                objCmd = New SqlClient.SqlCommand(strCommand, Cnn)
                objDR = objCmd.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & CStr(Today) & ": " & strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strCommand)
                Throw New Exception(mstrError)
            End Try

            Try
                ' A new table on each load keeps rows from an earlier load from piling up with the
                ' new ones.
                If mdtDBCusts IsNot Nothing Then
                    mdtDBCusts = Nothing
                End If
                mdtDBCusts = New DataTable
                mdtDBCusts.Load(objDR)
                objDR.Close()
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & CStr(Today) & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            Try
                Cnn.Close()
                Cnn.Dispose()
                Cnn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & CStr(Today) & ": " & strError)
            End Try

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & CStr(Today) & ": " & strError)
            If objDR IsNot Nothing Then objDR.Close()
            If Cnn IsNot Nothing Then Cnn.Dispose()
            Return False
        End Try


    End Function

#End Region

#Region "Create"

    ''' <summary>
    ''' Each accepted row becomes one line of 117 characters: Topic 2, Num 6, Name 35, address 30,
    ''' city 30, state 2, branch 6 and sales rep 6. The old file is deleted first, so a run with no
    ''' usable rows leaves no stale file behind.
    ''' </summary>
    Public Function CreateCustsFile() As Boolean

        Dim strField As String
        Dim intCt As Integer
        Dim i As Integer

        Try
            Dim strLocal As String = objSettings.strLocalImportPath
            Dim strPath As String = objSettings.strCustomerPathFile
            Dim strContents As String = ""

            If Not IO.Directory.Exists(mstrDirectory) Then
                IO.Directory.CreateDirectory(mstrDirectory)
            End If

            If IO.File.Exists(strPath) Then
                IO.File.Delete(strPath)
            End If

            strField = "" : strContents = ""
            intCt = 0
            For i = 0 To mdtDBCusts.Rows.Count - 1

                Try
                    ' Rows whose Topic is not "CU" are skipped; a DBNull Topic fails the string
                    ' conversion, lands in the Catch and is skipped as well.
                    strField = mdtDBCusts.Rows.Item(i)("Topic")
                    If Not strField = "CU" Then
                        Continue For
                    End If
                Catch ex As Exception
                    strField = ""
                    Continue For
                End Try
                strContents = strField

                Try
                    ' Num is required: a null value skips the whole row.
                    strField = mdtDBCusts.Rows.Item(i)("Num")
                Catch ex As Exception
                    strField = ""
                    Continue For
                End Try
                ' Pads on the left to six places, then turns the spaces into zeros; for example
                ' "123" becomes "   123" and then "000123". A number longer than six characters is
                ' not cut here.
                strField = strField.PadLeft(6)
                strField = strField.Replace(" ", "0")
                strContents = strContents & strField

                Try
                    ' Name is also required, and it is cut to 35 characters before padding.
                    strField = mdtDBCusts.Rows.Item(i)("Name")
                    If strField.Length > 35 Then
                        strField = strField.Substring(0, 35)
                    End If
                Catch ex As Exception
                    strField = ""
                    Continue For
                End Try
                strField = strField.PadRight(35)
                strContents = strContents & strField

                Try
                    ' The address, city, state, branch and rep columns are optional: a DBNull
                    ' value fails the conversion and the Catch puts in one space, which is then
                    ' padded to the column width.
                    strField = mdtDBCusts.Rows.Item(i)("ShipToAddressLine1")
                    If strField.Length > 30 Then
                        strField = strField.Substring(0, 30)
                    End If
                Catch ex As Exception
                    strField = " "
                End Try
                strField = strField.PadRight(30)
                strContents = strContents & strField

                Try
                    strField = mdtDBCusts.Rows.Item(i)("ShipToCity")
                    If strField.Length > 30 Then
                        strField = strField.Substring(0, 30)
                    End If
                Catch ex As Exception
                    strField = " "
                End Try
                strField = strField.PadRight(30)
                strContents = strContents & strField

                Try
                    strField = mdtDBCusts.Rows.Item(i)("State")
                    If strField.Length > 2 Then
                        strField = strField.Substring(0, 2)
                    End If
                Catch ex As Exception
                    strField = " "
                End Try
                strField = strField.PadRight(2)
                strContents = strContents & strField

                Try
                    strField = mdtDBCusts.Rows.Item(i)("Branch")
                    If strField.Length > 6 Then
                        strField = strField.Substring(0, 6)
                    End If
                Catch ex As Exception
                    strField = " "
                End Try
                strField = strField.PadRight(6)
                strContents = strContents & strField

                Try
                    strField = mdtDBCusts.Rows.Item(i)("SR")
                    ' The rep code "Misc" is written as "999", as WriteToFile does for rep values
                    ' that are not numeric.
                    If strField = "Misc" Then strField = "999"
                    If strField.Length > 6 Then
                        strField = strField.Substring(0, 6)
                    End If
                Catch ex As Exception
                    strField = " "
                End Try
                strField = strField.PadRight(6)
                If strContents.Trim.Length <= 8 Then
                End If
                strContents = strContents & strField

                ' The first record written creates or overwrites the file and later records append
                ' to it; the file is opened and closed once per row.
                If intCt = 0 Then
                    Using sw As IO.StreamWriter = IO.File.CreateText(strPath)
                        sw.WriteLine(strContents)
                    End Using
                Else
                    Using sw As IO.StreamWriter = IO.File.AppendText(strPath)
                        sw.WriteLine(strContents)
                    End Using
                End If

                intCt = intCt + 1

            Next

            ' strContents is only filled once a row passes the Topic check, so an empty or
            ' all-skipped table ends here: the exception is caught, strError becomes "problem with
            ' file." and False is returned.
            If strContents.Length = 0 Then
                mstrMessage = "file could not be created."
                Throw New Exception("problem with file.")
            Else
                mstrMessage = "file was saved."
                Return True

            End If


        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Public ReadOnly Property strProblems() As String
        Get
            strProblems = mstrProblemContents
        End Get
    End Property

#End Region

#Region "Write"

    ''' <summary>
    ''' Builds the data file path and a "Problem"-prefixed path in the local import folder, so
    ''' "Cust.txt" gives Cust.txt and ProblemCust.txt. Each file is deleted if present, with delete
    ''' failures ignored, and then recreated empty; File.Create also truncates a file that could not
    ''' be deleted, and throws if the file is locked.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\Problem" & pstrFile

            Dim strLabelDirectory As String = objSettings.strPath
            If Not IO.Directory.Exists(mstrDirectory) Then
                IO.Directory.CreateDirectory(mstrDirectory)
            End If

            Dim strLastRecord As String = ""
            If IO.File.Exists(mstrFile) Then
                Try
                    IO.File.Delete(mstrFile)
                Catch ex As Exception
                End Try
            End If
            IO.File.Create(mstrFile).Close()

            If IO.File.Exists(mstrProblemFile) Then
                Try
                    IO.File.Delete(mstrProblemFile)
                Catch ex As Exception
                End Try
            End If
            IO.File.Create(mstrProblemFile).Close()

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads cells 0 to 7 of each grid row into the same layout that CreateCustsFile uses; cell 0
    ''' is copied as is, without padding or checking. The whole batch is built in memory and
    ''' appended only after the loop, so a cell whose Value is Nothing makes ToString throw and
    ''' nothing is written. AppendAllText creates a missing file, and otherwise adds to it.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean
        Dim strContents As String = ""
        Dim strLocal As String
        Dim i As Integer

        Try
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile

            strLocal = objSettings.strLocalImportPath
            If Not IO.Directory.Exists(strLocal) Then
                IO.Directory.CreateDirectory(strLocal)
            End If

            strContents = ""
            mstrProblemContents = ""
            For i = 0 To dg.Rows.Count - 1

                strContents = strContents & dg.Rows(i).Cells(0).Value.ToString
                strContents = strContents & Validate(dg.Rows(i).Cells(1).Value.ToString, 6, "L", "0")
                strContents = strContents & Validate(dg.Rows(i).Cells(2).Value.ToString, 35, "R")
                strContents = strContents & Validate(dg.Rows(i).Cells(3).Value.ToString, 30, "R")
                strContents = strContents & Validate(dg.Rows(i).Cells(4).Value.ToString, 30, "R")
                strContents = strContents & Validate(dg.Rows(i).Cells(5).Value.ToString, 2, "R")
                strContents = strContents & Validate(dg.Rows(i).Cells(6).Value.ToString, 6, "R")
                ' Val returns 0 for empty, zero or non-numeric text, so "Misc" or a blank becomes
                ' "999   ", while "12" is kept as "12    ".
                If Val(dg.Rows(i).Cells(7).Value.ToString) = 0 Then
                    strContents = strContents & Validate("999", 6, "R")
                Else
                    strContents = strContents & Validate(dg.Rows(i).Cells(7).Value.ToString, 6, "R")
                End If
                strContents = strContents & vbCrLf


            Next

            IO.File.AppendAllText(mstrFile, strContents)
            IO.File.AppendAllText(mstrProblemFile, mstrProblemContents)

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Any character outside letters, digits, space and . &amp; # ( ) - / is replaced with a space.
    ''' If the trimmed text is longer than the width, the original value is logged as "Too Long" and
    ''' the trimmed text is cut to the width. If only the untrimmed text is too long, it is just
    ''' trimmed. The result is then padded to the width on the side given; for example "  ABC  "
    ''' with width 5 trims to "ABC" and pads right to "ABC  ", and "123" with width 6, "L" and "0"
    ''' gives "000123". On an error it returns "" and sets mstrError.
    ''' </summary>
    Private Function Validate(ByVal pstrValue As String, _
                              ByVal pintLen As Integer, _
                              ByVal pstrLorR As String, _
                              Optional ByVal pstrPadchar As String = " ") As String
        Dim strTest As String

        Try

            strTest = System.Text.RegularExpressions.Regex.Replace(pstrValue, "[^A-Za-z0-9. &#()\-/]", " ")

            If strTest.Trim.Length > pintLen Then
                mstrProblemContents = mstrProblemContents & "Too Long (" & pintLen.ToString & "): " & pstrValue & vbCrLf
                strTest = strTest.Trim.Substring(0, pintLen)
            ElseIf strTest.Length > pintLen Then
                strTest = strTest.Trim
            End If

            If strTest.Length < pintLen Then
                If pstrLorR = "L" Then
                    strTest = strTest.PadLeft(pintLen, pstrPadchar)
                Else
                    strTest = strTest.PadRight(pintLen, pstrPadchar)
                End If
            End If

            Return strTest
        Catch ex As Exception
            mstrError = ex.Message
            Return ""

        End Try
    End Function


#End Region


    ''' <summary>
    ''' pblnForceCreate overrides the expiry check, forcing a fresh load and rebuild.
    ''' </summary>
    Public Function CreateAndPublish(Optional ByVal pblnForceCreate As Boolean = False) As Boolean

        Try

            Dim blnExpired As Boolean = isFileExpired()

            If pblnForceCreate Then
                blnExpired = True
            End If

            If blnExpired Then
                ' Cleared so that strError ends up holding the failing step's own message followed
                ' by the label for that step, since each step sets mstrError before returning
                ' False.
                mstrError = ""

                If Not LoadDBCusts() Then
                    mstrError = mstrError & "Could not load DB. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                If Not CreateCustsFile() Then
                    mstrError = mstrError & "Could not create file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
                    mstrError = mstrError & "Could not publish file. " & vbCrLf
                    Throw New Exception(mstrError)
                End If

            Else
                ' An up-to-date file is published again as it stands, without reloading the
                ' database.
                mstrMessage = "Already created file today."

                If Not objSettings.objHostServer.PublishFileInOUT(strPathFile, strFilename) Then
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
    ''' A missing file, or any error while reading its time, returns True, so the caller rebuilds
    ''' rather than publishing nothing.
    ''' </summary>
    Public Function isFileExpired() As Boolean

        Try
            If IO.File.Exists(strPathFile) Then
                ' Measured from midnight of the last write day, so any file made before today counts
                ' as expired. Example: made yesterday at 23:00 and checked at 00:30 gives 24.5
                ' hours, Days = 1, so it is rebuilt. A file made earlier today gives Days = 0 and
                ' is kept.
                Dim tsDif As TimeSpan = DateTime.Now.Subtract(IO.File.GetLastWriteTime(strPathFile).Date)
                If tsDif.Days > 0 Then
                    Return True
                End If
                Return False
            End If
            Return True
        Catch ex As Exception
            Return True
        End Try
    End Function


#End Region


End Class
