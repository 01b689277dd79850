' Looks up one category row in seltavo.category through the admin connection string and keeps its
' object id, number and name in properties. The three Load methods share one sequence. Each opens
' its own connection, resets the loaded fields and the error, and runs a parameterised query on
' objid, num or name. It then copies each returned row through FillCategoryRecord, logs how many
' rows matched, and closes the connection. Their Boolean result reflects only that final cleanup,
' so callers learn whether a row was found from blnCategoryLoaded and whether the query failed
' from strError.
Imports System.Data.SqlClient

Public Class clsSLCategory
    Private Const strcClass As String = "clsSLCategory"
    Private mstrError As String = ""

    ''' <summary>
    ''' This flag is reset at the start of each lookup and set to True only when a row is read,
    ''' so it is False when a later lookup finds nothing.
    ''' </summary>
    Private mblnCategoryLoaded As Boolean = False

    ''' <summary>
    ''' Filled by FillCategoryRecord; 0 and empty strings mean the last lookup loaded nothing.
    ''' </summary>
    Private mintObjID As Integer = 0
    Private mstrNum As String = ""
    Private mstrName As String = ""
    
    '   Properties
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property
    Public ReadOnly Property blnCategoryLoaded() As Boolean
        Get
            Return mblnCategoryLoaded
        End Get
    End Property
    '   "Public" Properties
    Public Property intObjID() As Integer
        Get
            Return mintObjID
        End Get
        Set(ByVal value As Integer)
            mintObjID = value
        End Set
    End Property
    Public Property strNum() As String
        Get
            Return mstrNum
        End Get
        Set(ByVal value As String)
            mstrNum = value
        End Set
    End Property
    Public Property strName() As String
        Get
            Return mstrName
        End Get
        Set(ByVal value As String)
            mstrName = value
        End Set
    End Property

    '   Procedures
    Public Function LoadCategoryByOID(ByVal plngOID As Long) As Boolean
        Dim cmd As SqlCommand
        Dim cnn As SqlConnection
        Dim dr As SqlDataReader
        Dim strSQL As String = ""
        Dim intCount, intNum As Integer

        ' A new connection and command are built for every lookup and disposed at the end, so
        ' nothing is held open between calls.
        cnn = New SqlConnection()
        cmd = New SqlCommand
        intNum = 0

        Try    'to open connection to Category server
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnn.State.ToString)
            End If
        Catch oexc As System.Data.OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & oexc.Message)
        Catch iexc As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & iexc.Message)
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exc.Message)
        End Try

        ' The reset comes after the connection attempt and before the query, so values from an
        ' earlier lookup never survive a failed or empty one.
        mstrError = ""
        intCount = 0
        mblnCategoryLoaded = False
        mintObjID = 0
        mstrNum = ""
        mstrName = ""
        Try
            strSQL = "Select * from seltavo.category where objid = @OID "
            cmd = New SqlCommand(strSQL, cnn)
            ' The id is passed as text; SQL Server converts it when comparing it with objid.
            cmd.Parameters.AddWithValue("@OID", plngOID.ToString)
            dr = cmd.ExecuteReader
            ' Every matching row is copied in turn. When several rows match, the properties hold
            ' the last row read and a level 2 log entry records the duplicate.
            Do While dr.Read
                Me.FillCategoryRecord(dr)
                intCount += 1
                mblnCategoryLoaded = True
            Loop

            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No Category exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Category loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Category found.")
            End If

            dr.Close()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        ' Cleanup runs whether or not the query succeeded; only an exception here makes the result
        ' False.
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing
            Return True

        Catch exc As Exception
            mstrError = "Problem finding Category. " & exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Same sequence as LoadCategoryByOID, but matches the num column against the value passed,
    ''' unchanged.
    ''' </summary>
    Public Function LoadCategoryByNumber(ByVal pstrNum As String) As Boolean
        Dim cmd As SqlCommand
        Dim cnn As SqlConnection
        Dim dr As SqlDataReader
        Dim strSQL As String = ""
        Dim intCount, intNum As Integer

        cnn = New SqlConnection()
        cmd = New SqlCommand
        intNum = 0

        Try    'to open connection to Category server
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnn.State.ToString)
            End If
        Catch oexc As System.Data.OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & oexc.Message)
        Catch iexc As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & iexc.Message)
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exc.Message)
        End Try

        mstrError = ""
        intCount = 0
        mblnCategoryLoaded = False
        mintObjID = 0
        mstrNum = ""
        mstrName = ""
        Try
            strSQL = "Select * from seltavo.category where num = @Num "
            cmd = New SqlCommand(strSQL, cnn)
            cmd.Parameters.AddWithValue("@Num", pstrNum)
            dr = cmd.ExecuteReader
            Do While dr.Read
                Me.FillCategoryRecord(dr)
                intCount += 1
                mblnCategoryLoaded = True
            Loop

            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No Category exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Category loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Category found.")
            End If

            dr.Close()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing
            Return True

        Catch exc As Exception
            mstrError = "Problem finding Category. " & exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Same sequence again on the name column; when several categories share a name, the properties
    ''' end with the last one read.
    ''' </summary>
    Public Function LoadCategoryByName(ByVal pstrName As String) As Boolean
        Dim cmd As SqlCommand
        Dim cnn As SqlConnection
        Dim dr As SqlDataReader
        Dim strSQL As String = ""
        Dim intCount, intNum As Integer

        cnn = New SqlConnection()
        cmd = New SqlCommand
        intNum = 0

        Try    'to open connection to Category server
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
            Else
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & cnn.State.ToString)
            End If
        Catch oexc As System.Data.OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & oexc.Message)
        Catch iexc As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & iexc.Message)
        Catch exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exc.Message)
        End Try

        mstrError = ""
        intCount = 0
        mblnCategoryLoaded = False
        mintObjID = 0
        mstrNum = ""
        mstrName = ""
        Try
            strSQL = "Select * from seltavo.category where name = @Name "
            cmd = New SqlCommand(strSQL, cnn)
            cmd.Parameters.AddWithValue("@Name", pstrName)
            dr = cmd.ExecuteReader
            Do While dr.Read
                Me.FillCategoryRecord(dr)
                intCount += 1
                mblnCategoryLoaded = True
            Loop

            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No Category exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Category loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Category found.")
            End If

            dr.Close()

        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing
            Return True

        Catch exc As Exception
            mstrError = "Problem finding Category. " & exc.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Copies the objid, Num and Name columns into the properties in that order. A database null in
    ''' Num or Name can't convert to String, so the copy stops partway, the message goes to
    ''' strError, and False is returned. The Load methods still count that row and set the loaded
    ''' flag.
    ''' </summary>
    Private Function FillCategoryRecord(ByVal pdr As SqlDataReader) As Boolean
        Try

            ' objid is converted to Integer on assignment; a value out of Integer range throws
            ' before Num and Name are copied.
            Me.intObjID = pdr.Item("objid")
            Me.strNum = pdr.Item("Num")
            Me.strName = pdr.Item("Name")

            Return True
        Catch exc As Exception
            mstrError = exc.Message
            Return False
        End Try
    End Function
End Class
