Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
''' <summary>
''' Holds one class record. Each loader opens its own connection from gstrAdminCnn, copies the
''' matching row into the fields and closes the connection before returning.
''' </summary>
Public Class clsSLClass

    Private Const strcClass As String = "clsSLClass"
    Dim mstrError As String = ""

    Dim mblnClassLoaded As Boolean = False
    Dim mintObjID As Integer = 0
    Dim mstrNum As String = ""
    Dim mstrName As String = ""
    Dim mlngCatOID As Long = 0

#Region "Properties"

    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public ReadOnly Property blnClassLoaded() As Boolean
        Get
            blnClassLoaded = mblnClassLoaded
        End Get
    End Property

    Public Property intObjID() As Integer
        Get
            intObjID = mintObjID
        End Get
        Set(ByVal Value As Integer)
            mintObjID = Value
        End Set
    End Property

    Public Property strNum() As String
        Get
            strNum = mstrNum
        End Get
        Set(ByVal Value As String)
            mstrNum = Value
        End Set
    End Property

    Public Property strName() As String
        Get
            strName = mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property lngCatOID() As Long
        Get
            lngCatOID = mlngCatOID
        End Get
        Set(ByVal Value As Long)
            mlngCatOID = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Returns True whenever the cleanup step succeeds, even when no row matched or the query
    ''' failed. Check blnClassLoaded and strError for the real outcome.
    ''' </summary>
    Public Function LoadClassByOID(ByVal plngOID As Long) As Boolean

        Dim strSQL As String = ""
        'define the SQL Connection
        Dim cnnSQL As New SqlClient.SqlConnection
        'define the SQL Command Object
        Dim cmdSQL As New SqlClient.SqlCommand
        Dim drData As SqlClient.SqlDataReader
        Dim intRecords As Integer = 0
        Dim intCounter As Integer = 0

        'Before in case something went wrong previously
        intCounter = 0

        ' Connection failures are only logged here, not rethrown. The query below then fails on
        ' the unopened connection, and its message ends up in strError.
        Try
            'prepare the connection
            cnnSQL.ConnectionString = gstrAdminCnn
            'open the connection
            cnnSQL.Open()
            If cnnSQL.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnnSQL.State.ToString)
            End If
        Catch exAll As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Catch exInvalid As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exInvalid.Message)
        Catch exAll As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Finally

        End Try


        ' Cleared after the connect step, so strError only reflects the query and cleanup steps.
        mstrError = ""

        intRecords = 0
        Try


            mblnClassLoaded = False
            strSQL = "Select * from seltavo.class where objid = @OID "

            cmdSQL = New SqlClient.SqlCommand(strSQL, cnnSQL)
            cmdSQL.Parameters.AddWithValue("@OID", plngOID.ToString)

            drData = cmdSQL.ExecuteReader

            ' Every matching row is copied into the same fields, so with several matches the last
            ' row read wins.
            While drData.Read

                If FillClassRecord(drData) Then
                    'Increment your counter for comparison if no records exist
                    intRecords += 1
                    'Tell the user that the record is loaded
                    mblnClassLoaded = True
                End If
            End While
            'Loop back
            'Check to see if records were loaded
            If intRecords = 0 Then
                'No Records exist
                gclsSLSettings.WriteToLogFile(1, "No Class exists.")
            ElseIf intRecords = 1 Then
                'Something was loaded
                gclsSLSettings.WriteToLogFile(1, "Class loaded.")
            ElseIf intRecords > 1 Then
                ' Duplicates are logged at level 2, while one match or none is logged at level 1.
                gclsSLSettings.WriteToLogFile(2, "More than 1 Class found.")
            End If

            drData.Close()

        Catch exAll As Exception
            ' After a failed query the fields keep whatever they held before. blnClassLoaded is
            ' reset to False before each lookup, so it stays False when the query fails or finds
            ' nothing.
            mstrError = exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        ' Runs whether or not the query worked, so the connection is closed on every path that
        ' reaches here.
        Try
            'dispose of the command object
            cmdSQL.Dispose()
            'close the sql connection
            cnnSQL.Close()
            'dispose of the sql connection
            cnnSQL.Dispose()
            cnnSQL = Nothing

            LoadClassByOID = True
        Catch exAll As Exception
            mstrError = "Problem finding Class. " & exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadClassByOID = False
        End Try

    End Function

    ''' <summary>
    ''' Works the same as LoadClassByOID, but matches the num column exactly against the text given.
    ''' </summary>
    Public Function LoadClassByNumber(ByVal pstrNum As String) As Boolean

        Dim strSQL As String = ""
        'define the SQL Connection
        Dim cnnSQL As New SqlClient.SqlConnection
        'define the SQL Command Object
        Dim cmdSQL As New SqlClient.SqlCommand
        Dim drData As SqlClient.SqlDataReader
        Dim intRecords As Integer = 0
        Dim intCounter As Integer = 0

        'Before in case something went wrong previously
        intCounter = 0

        Try
            'prepare the connection
            cnnSQL.ConnectionString = gstrAdminCnn
            'open the connection
            cnnSQL.Open()
            If cnnSQL.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnnSQL.State.ToString)
            End If
        Catch exAll As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Catch exInvalid As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exInvalid.Message)
        Catch exAll As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Finally

        End Try

        mstrError = ""

        intRecords = 0
        Try


            mblnClassLoaded = False
            strSQL = "Select * from seltavo.class where num = @Num "

            cmdSQL = New SqlClient.SqlCommand(strSQL, cnnSQL)
            cmdSQL.Parameters.AddWithValue("@Num", pstrNum)

            drData = cmdSQL.ExecuteReader

            While drData.Read

                If FillClassRecord(drData) Then
                    'Increment your counter for comparison if no records exist
                    intRecords += 1
                    'Tell the user that the record is loaded
                    mblnClassLoaded = True
                End If
            End While
            'Loop back
            'Check to see if records were loaded
            If intRecords = 0 Then
                'No Records exist
                gclsSLSettings.WriteToLogFile(1, "No Class exists.")
            ElseIf intRecords = 1 Then
                'Something was loaded
                gclsSLSettings.WriteToLogFile(1, "Class loaded.")
            ElseIf intRecords > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Class found.")
            End If

            drData.Close()

        Catch exAll As Exception
            mstrError = exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try


        Try
            'dispose of the command object
            cmdSQL.Dispose()
            'close the sql connection
            cnnSQL.Close()
            'dispose of the sql connection
            cnnSQL.Dispose()
            cnnSQL = Nothing

            LoadClassByNumber = True
        Catch exAll As Exception
            mstrError = "Problem finding Class. " & exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadClassByNumber = False
        End Try

    End Function

    ''' <summary>
    ''' Looks up seltavo.Class rows by the name column. Apart from that it follows the same steps and
    ''' return rules as the other two loaders.
    ''' </summary>
    Public Function LoadCategoryByName(ByVal pstrName As String) As Boolean

        Dim strSQL As String = ""
        'define the SQL Connection
        Dim cnnSQL As New SqlClient.SqlConnection
        'define the SQL Command Object
        Dim cmdSQL As New SqlClient.SqlCommand
        Dim drData As SqlClient.SqlDataReader
        Dim intRecords As Integer = 0
        Dim intCounter As Integer = 0

        'Before in case something went wrong previously
        intCounter = 0

        Try
            'prepare the connection
            cnnSQL.ConnectionString = gstrAdminCnn
            'open the connection
            cnnSQL.Open()
            If cnnSQL.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnnSQL.State.ToString)
            End If
        Catch exAll As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Catch exInvalid As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exInvalid.Message)
        Catch exAll As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exAll.Message)
        Finally

        End Try

        mstrError = ""

        intRecords = 0
        Try


            mblnClassLoaded = False
            strSQL = "Select * from seltavo.Class where name = @Name "

            cmdSQL = New SqlClient.SqlCommand(strSQL, cnnSQL)
            cmdSQL.Parameters.AddWithValue("@Name", pstrName)

            drData = cmdSQL.ExecuteReader

            While drData.Read

                If FillClassRecord(drData) Then
                    'Increment your counter for comparison if no records exist
                    intRecords += 1
                    'Tell the user that the record is loaded
                    mblnClassLoaded = True
                End If
            End While
            'Loop back
            'Check to see if records were loaded
            If intRecords = 0 Then
                'No Records exist
                gclsSLSettings.WriteToLogFile(1, "No Class exists.")
            ElseIf intRecords = 1 Then
                'Something was loaded
                gclsSLSettings.WriteToLogFile(1, "Class loaded.")
            ElseIf intRecords > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Class found.")
            End If

            drData.Close()

        Catch exAll As Exception
            mstrError = exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        Try
            'dispose of the command object
            cmdSQL.Dispose()
            'close the sql connection
            cnnSQL.Close()
            'dispose of the sql connection
            cnnSQL.Dispose()
            cnnSQL = Nothing

            LoadCategoryByName = True
        Catch exAll As Exception
            mstrError = "Problem finding Class. " & exAll.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadCategoryByName = False
        End Try

    End Function

#Region "Private Methods"

    ''' <summary>
    ''' The loaders check this result. A row that fails conversion is not counted and does not set
    ''' blnClassLoaded.
    ''' </summary>
    Private Function FillClassRecord(ByVal pdr As SqlClient.SqlDataReader) As Boolean

        'define the classes internal variables

        Try
            ' A null or non-convertible column throws here. All columns are converted before any
            ' field is assigned, so on failure every field keeps its old value.
            Dim intNewObjID As Integer = CInt(pdr("objid"))
            Dim strNewNum As String = CStr(pdr("Num"))
            Dim strNewName As String = CStr(pdr("Name"))
            Dim lngNewCatOID As Long = CLng(pdr("CategoryOID"))
            intObjID = intNewObjID
            strNum = strNewNum
            strName = strNewName
            lngCatOID = lngNewCatOID
            FillClassRecord = True

        Catch exAll As Exception
            mstrError = exAll.Message
            FillClassRecord = False
        End Try

    End Function

#End Region

End Class
