' Reads the undeleted class rows from the database into a cached DataTable, writes them as
' fixed-width lines to the classes file, and prepares empty import and problem files.
' intDBClassCount and CreateClassesFile both run LoadDBClasses when the cache is Nothing or has no
' rows, while dtDBClasses returns the cache as it is, which may be Nothing. Failures are stored in
' strError and the method returns False. CreateClassesFile also reports its outcome through
' strMessage.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Linq
Imports System.IO


Public Class clsSLClasses
#Region "Variables and Constants"

    'private variables
    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Set once when the object is built, so a later change to objSettings.strLocalImportPath does
    ''' not reach this field. ClearFile still builds its file paths from the current setting.
    ''' </summary>
    Private mstrDirectory As String = objSettings.strLocalImportPath
    ''' <summary>
    ''' Nothing until the first load. Each LoadDBClasses call replaces it with a new table.
    ''' </summary>
    Private mdtDBClasses As DataTable
    Private mintDBClassCount As Integer
    Private mstrFile As String = ""
    Private mstrProblemFile As String = ""
    Private mstrProblemContents As String = ""

#End Region

#Region "Properties"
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


#End Region

#Region "Public Properties"

    Public ReadOnly Property intDBClassCount() As Integer
        Get
            ' An empty cache triggers a reload on every read. If the query returns no rows, each
            ' access runs the query again. After a failed load the count is 0.
            If mdtDBClasses Is Nothing Then mdtDBClasses = New DataTable()
            If mdtDBClasses.Rows.Count = 0 Then LoadDBClasses()
            intDBClassCount = mdtDBClasses.Rows.Count
        End Get
    End Property

    Public ReadOnly Property dtDBClasses() As DataTable
        Get
            dtDBClasses = mdtDBClasses
        End Get
    End Property

    Public Function LoadDBClasses() As Boolean

        Dim strSQL As String = ""
        'define the SQL Connection
        Dim cnnSQL As New SqlClient.SqlConnection
        'define the SQL Command Object
        Dim cmdSQL As New SqlClient.SqlCommand
        Dim drData As SqlClient.SqlDataReader = Nothing
        Dim strDefaultClass As String = ""

        ' Each inner catch logs the error and throws it again as a plain Exception, so the outer
        ' catch records it and returns False. A failure while closing the connection is only
        ' logged, so the method still returns True.
        Try
            'prepare the connection
            Try
                cnnSQL.ConnectionString = gstrCnn
                'open the connection
                cnnSQL.Open()
                ' Turns any connection state other than Open into an exception, so no query runs
                ' on a connection that is not open.
                If cnnSQL.State <> ConnectionState.Open Then Throw New System.Exception(cnnSQL.State.ToString)
            Catch excsql As OleDb.OleDbException
                Throw New System.Exception(excsql.Message)
            Catch invExp As System.Data.InvalidExpressionException
                Throw New System.Exception(invExp.Message)
            Catch ex As Exception
                Throw New System.Exception(ex.Message)
            End Try

            Try
                mstrError = ""

                ' The aliases OID, ClassNo and Class are the column names CreateClassesFile reads.
                ' Renaming any of them breaks the file layout.
                strSQL = " select C.objid as OID, C.Num as ClassNo, C.Name as Class "
                strSQL += " from seltavo.Class C "
                ' Keeps only classes whose object row has clsid 4 and objDeleted 0, sorted by
                ' class name.
                strSQL += " join seltavo.object O on (O.clsid =4 and O.objid=c.objid) "
                strSQL += " where O.objDeleted =0 "
                strSQL += " order by Class "

                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New System.Exception("Problem with SQL query: ")
                End If

                cmdSQL = New SqlClient.SqlCommand(strSQL, cnnSQL)
                drData = cmdSQL.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
                Throw New System.Exception(mstrError)
            End Try

            Try
                If mdtDBClasses IsNot Nothing Then mdtDBClasses = Nothing
                mdtDBClasses = New DataTable()
                ' Load reads the whole reader and takes its columns from the reader's schema, so
                ' the connection must stay open until this returns.
                mdtDBClasses.Load(drData)
                drData.Close()
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
                Throw New System.Exception(mstrError)
            End Try

            'now the connection can be closed
            Try
                'close the sql connection
                cnnSQL.Close()
                'dispose of the sql connection
                cnnSQL.Dispose()
                cnnSQL = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            End Try

            LoadDBClasses = True

        Catch exAll As Exception
            'I should log an error,
            mstrError = exAll.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & Me.strError)
            ' Only closes the reader and disposes the connection if they were created before the
            ' failure.
            If drData IsNot Nothing Then drData.Close()
            If cnnSQL IsNot Nothing Then cnnSQL.Dispose()
            LoadDBClasses = False
        End Try


    End Function

    ''' <summary>
    ''' Each row becomes one 110-character line plus CRLF. Columns 1-48 hold a padded filler, 49-50
    ''' hold "SC", 51-68 hold a padded filler, 69-73 hold the OID, 74-108 hold the number and name,
    ''' and 109-110 hold "//".
    ''' </summary>
    Public Function CreateClassesFile() As Boolean

        Dim intPadding As Integer

        Dim strLine As String
        Dim strField As String
        Dim intCount As Integer
        Dim intPad As Integer

        Try
            strLine = ""
            If Not Directory.Exists(mstrDirectory) Then
                Directory.CreateDirectory(mstrDirectory)
            End If

            strField = ""
            strLine = ""
            ' An empty table triggers the load. If the load fails, the function returns False and
            ' no file is written.
            If mdtDBClasses Is Nothing OrElse mdtDBClasses.Rows.Count = 0 Then
                ' If the load fails, the method returns False and no file is touched.
                If Not LoadDBClasses() Then Return False
            End If

            For intCount = 0 To mdtDBClasses.Rows.Count - 1
                'customer number not used 1-48
                strField = "junk"
                ' PadLeft(48) puts 44 spaces before the four letters, so the field is exactly 48
                ' characters.
                strField = strField.PadLeft(48)
                strLine = strLine & strField

                'Next field: if SC then it is an add
                strField = "SC"
                strLine = strLine & strField
                'Next Field: product code not used
                strField = "junk"
                strField = strField.PadLeft(18)
                strLine = strLine & strField

                'Next Field: OID
                Try
                    ' The OID is cut to its first 5 characters and then zero-padded on the left.
                    ' For example, 42 becomes "00042" and 1234567 becomes "12345". A null value
                    ' makes CStr throw, which gives "00000".
                    strField = CStr(mdtDBClasses.Rows(intCount)("OID"))
                    If strField.Length > 5 Then strField = strField.Substring(0, 5)
                Catch ex As Exception
                    strField = "00000"
                End Try
                strLine = strLine & strField.PadLeft(5, "0"c)

                'Next Field
                Try
                    ' ClassNo "7" and Class "Math" give "7-Math", padded with spaces to 35
                    ' characters. Longer text is cut at 35. A null column converts to an empty
                    ' string, so a missing number gives "-Math".
                    strField = mdtDBClasses.Rows(intCount)("ClassNo").ToString.Trim & "-" & mdtDBClasses.Rows(intCount)("Class").ToString.Trim
                    If strField.Length > 35 Then strField = strField.Substring(0, 35)
                Catch ex As Exception
                    strField = ""
                End Try
                strLine = strLine & strField.PadRight(35)


                'Next field
                strField = "//"
                strLine = strLine & strField

                'write line
                strLine = strLine & ControlChars.CrLf

            Next

            ' strLine is empty only when the table has no rows. The method then writes nothing but
            ' still returns True.
            If strLine.Length = 0 Then
                mstrMessage = "file could not be created."
            Else
                ' AppendAllText adds to whatever the file already holds and creates the file if it
                ' is missing. Running this twice without clearing the file repeats every line.
                File.AppendAllText(Me.strPathFile, strLine)
                mstrMessage = "file created."
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Public ReadOnly Property strProblems() As String
        Get
            Return mstrProblemContents
        End Get
    End Property

    Public Function ClearFile(ByVal pstrFile As String) As Boolean
        Try
            ' Both files sit under the import path. The problem file uses the same name with
            ' "Problem" in front, so "X.txt" pairs with "ProblemX.txt".
            mstrFile = objSettings.strLocalImportPath & "\" & pstrFile
            mstrProblemFile = objSettings.strLocalImportPath & "\" & "Problem" & pstrFile
            If Not Directory.Exists(mstrDirectory) Then
                Directory.CreateDirectory(mstrDirectory)
            End If
            Dim str As String = ""
            'Create a brand new file
            If File.Exists(mstrFile) Then
                Try
                    ' A failed delete is ignored, because File.Create below overwrites an existing
                    ' file anyway. If the file is locked, File.Create throws and the method
                    ' returns False.
                    File.Delete(mstrFile)
                Catch ex As Exception

                End Try
            End If
            ' Dispose releases the handle at once, leaving an empty file that other code can open.
            File.Create(mstrFile).Dispose()

            If File.Exists(mstrProblemFile) Then
                Try
                    File.Delete(mstrProblemFile)
                Catch ex As Exception

                End Try
            End If
            File.Create(mstrProblemFile).Dispose()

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
#End Region


End Class
