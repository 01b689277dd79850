' Reads the list of non-deleted manufacturers into a DataTable and writes it out as fixed-width
' lines in a classes file. It also prepares empty import and problem files in the local import
' folder. The table loads lazily: reading intDBMnfrCount loads it when it is empty, and
' CreateClassesFile relies on that before it walks the rows. LoadDBMnfrs reports failure through
' its return value and strError. Paths come from objSettings, partly read once when the instance
' is built and partly read on each call.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Public Class clsSLMnfrs

    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Captured once when the instance is created, so later changes to the import path setting are
    ''' not seen by the directory checks that use this field.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath
    ''' <summary>
    ''' Nothing until the first count read or load. Each successful load replaces it with a new
    ''' table.
    ''' </summary>
    Private mdtDBMnfrs As DataTable
    ' Holds the number of manufacturers currently in the database
    Private mintDBMnfrCount As Integer
    ''' <summary>
    ''' Set by ClearFile to the full paths of the import file and its problem file.
    ''' </summary>
    Private mstrFile As String = ""
    Private mstrProblemFile As String = ""
    Private mstrProblemContents As String = ""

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
    ''' Both path properties read through to objSettings on every access, so they are never cached
    ''' here.
    ''' </summary>
    Public ReadOnly Property strFilename() As String
        Get
			strFilename = objSettings.strClassesFilename
        End Get
    End Property

    Public ReadOnly Property strPathFile() As String
        Get
            strPathFile = objSettings.strClassesPathFile
        End Get
	End Property

	''' <summary>
	''' Triggers a load whenever the table is empty. If the database has no matching manufacturers,
	''' every read of this property queries again. If the load fails, the count is 0.
	''' </summary>
	Public ReadOnly Property intDBMnfrCount() As Integer

		Get
			If (mdtDBMnfrs Is Nothing) Then
				mdtDBMnfrs = New DataTable
			End If
			If (mdtDBMnfrs.Rows.Count = 0) Then
				LoadDBMnfrs()
			End If
			intDBMnfrCount = mdtDBMnfrs.Rows.Count
		End Get
	End Property

    ''' <summary>
    ''' Returns the live table, not a copy, and is Nothing until the count property or LoadDBMnfrs
    ''' has run.
    ''' </summary>
    Public ReadOnly Property dtDBMnfrs() As DataTable

        Get
            dtDBMnfrs = mdtDBMnfrs
        End Get
    End Property

    ''' <summary>
    ''' Each stage catches its own error and rethrows a plain Exception carrying the message. The
    ''' outer catch then logs it, keeps it in strError and returns False. Stages that log before
    ''' rethrowing therefore log the same message twice.
    ''' </summary>
    Public Function LoadDBMnfrs() As Boolean

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection
        Dim dr As SqlDataReader = Nothing
        Dim strSQL As String = ""
        Dim strErrorFile As String = ""

        '****************************************************************
        ' make connection to database
        '****************************************************************
        Try
            Try
				cnn.ConnectionString = gstrCnn
                cnn.Open()
                If (cnn.State <> ConnectionState.Open) Then
                    ' A connection that is not open is turned into an error so the query is never
                    ' attempted on it.
                    Throw New Exception(cnn.State.ToString)
                End If

            Catch oleExcept As OleDb.OleDbException

                Throw New Exception(oleExcept.Message)
            Catch ex As InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch exSQL As Exception
                Throw New Exception(exSQL.Message)
            End Try
            '****************************************************************
            ' process SQL statement
            '****************************************************************
            Try
                mstrError = ""
                ' The aliases OID, Mnfr and Manufacturer are the column names CreateClassesFile
                ' reads; renaming them here breaks that method.
                strSQL = " select M.objid as OID, M.Code as Mnfr, M.Name as Manufacturer "
                strSQL &= " from seltavo.Manufacturer M "
                ' Only manufacturers whose seltavo.object row has clsid 5 and objDeleted 0 are listed.
                strSQL &= " join seltavo.object O on (O.clsid =5 and O.objid=m.objid) "
                strSQL &= " where O.objDeleted =0 "
                strSQL &= " order by Manufacturer "

                If (strSQL.Trim.Length = 0) Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today())
                    Throw New Exception("Problem with SQL query: ")
                End If

                cmd = New SqlCommand(strSQL, cnn)
                dr = cmd.ExecuteReader()
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today() & ": " & strError)
                Throw New Exception(mstrError)
            End Try
            Try
                '****************************************************************
                ' load datatable with data
                '****************************************************************
                If mdtDBMnfrs Is Nothing = False Then
                    ' The table is replaced rather than cleared, so a caller still holding an
                    ' earlier dtDBMnfrs reference keeps the old rows.
                    mdtDBMnfrs = Nothing
                End If
                mdtDBMnfrs = New DataTable
                ' Load reads the reader to its end and takes its schema from the aliased columns.
                mdtDBMnfrs.Load(dr)

                dr.Close()
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today() & ": " & strError)
                Throw New Exception(mstrError)
            End Try
            '****************************************************************
            ' close connection
            '****************************************************************
            Try
                ' A failure to close is logged but does not change the True result.
                cnn.Close()
                cnn.Dispose()
                cnn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today() & ": " & strError)
            End Try

            LoadDBMnfrs = True

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today() & ": " & strError)
            LoadDBMnfrs = False
        Finally
            ' Covers the paths that threw before the explicit closes. On success cnn is already
            ' Nothing, and closing an already closed reader has no effect.
            If dr IsNot Nothing Then dr.Close()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Writes one fixed-width line per manufacturer. Each line has a 48-wide padded filler, "PC",
    ''' an 18-wide padded filler, a 5-digit OID, a 35-wide code-name field, "//" and CRLF, so 110
    ''' characters before the line break. Returns True even when no rows produced a line.
    ''' </summary>
    Public Function CreateClassesFile() As Boolean

        Dim intRows As Integer
        Dim strLine As String
        Dim i As Integer
        Dim strItem As String

        Try
            strLine = ""

            If System.IO.Directory.Exists(mstrDirectory) = False Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If

            strItem = ""
            strLine = ""

            ' Reading the count loads the table if it is still empty, which the loop below depends
            ' on.
            intRows = intDBMnfrCount

            For i = 0 To (mdtDBMnfrs.Rows.Count - 1)
                strItem = "junk"
                strItem = strItem.PadLeft(48)
                strLine &= strItem
                strItem = "PC"
                strLine &= strItem
                strItem = "junk"
                strItem = strItem.PadLeft(18)
                strLine &= strItem
                ' OID
                Try
                    ' An OID longer than five digits keeps its first five, so 1234567 becomes
                    ' "12345"; a short one is zero-padded below, so 42 becomes "00042".
                    strItem = CStr(mdtDBMnfrs.Rows(i)("OID"))
                    If strItem.Length > 5 Then
                        strItem = strItem.Substring(0, 5)
                    End If
                Catch ex As Exception
                    ' A value that CStr cannot convert, such as a database null, gives an all-zero
                    ' id field.
                    strItem = "00000"
                End Try
                strLine &= strItem.PadLeft(5, "0"c)
                Try
                    ' Code and name are joined with a hyphen, so code "AB" and name "Alpha" give
                    ' "AB-Alpha" padded to 35. A null column gives an empty side, for example
                    ' "-Alpha".
                    strItem = mdtDBMnfrs.Rows(i)("Mnfr").ToString.Trim & "-" & mdtDBMnfrs.Rows(i)("Manufacturer").ToString.Trim
                    If strItem.Length > 35 Then
                        strItem = strItem.Substring(0, 35)
                    End If
                Catch ex As Exception
                    strItem = ""
                End Try
                strLine &= strItem.PadRight(35)
                strItem = "//" ' don't know what this is
                strLine &= strItem
                strLine &= vbCrLf

            Next
            ' Only empty when the table has no rows, for example after a failed load.
            If strLine.Length = 0 Then
                mstrMessage = "file could not be created."
            Else
                ' AppendAllText creates the file if needed and otherwise adds to it, so each call
                ' adds another full set of lines after any that are already there.
                System.IO.File.AppendAllText(strPathFile, strLine)
                mstrMessage = "file created."
            End If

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
    ''' Leaves both files present and empty under the import path. For "Mnfrs.txt" these are
    ''' "Mnfrs.txt" and "ProblemMnfrs.txt" in that folder.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String) As Boolean

        Try
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\" & "Problem" & pstrFile
            Dim strLine As String

            If System.IO.Directory.Exists(mstrDirectory) = False Then
                System.IO.Directory.CreateDirectory(mstrDirectory)
            End If
            strLine = ""

            'Create the file if it is not there and cleaning it every time if it has any data in it.
            If File.Exists(mstrFile) = True Then
                Try
                    ' A failed delete is ignored because File.Create below overwrites the file
                    ' anyway. If the file is locked, Create throws instead, and the method returns
                    ' False with the message in strError.
                    File.Delete(mstrFile)
                Catch ex As Exception

                End Try
            End If

            ' Dispose closes the stream that Create opens, so the file is not left held open.
            System.IO.File.Create(mstrFile).Dispose()
            If File.Exists(mstrProblemFile) = True Then
                Try
                    File.Delete(mstrProblemFile)
                Catch ex As Exception

                End Try
            End If

            System.IO.File.Create(mstrProblemFile).Dispose()
            Return True

        Catch ex As Exception

            mstrError = ex.Message

            Return False

        End Try

    End Function

    Public Function WriteToFile(ByVal pstrFile As String, ByVal dg As DataGridView) As Boolean

        Try

            Return True

        Catch ex As Exception

            mstrError = ex.Message

            Return False

        End Try
    End Function

End Class
