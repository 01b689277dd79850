' Looks up one manufacturer in seltavo.Manufacturer and keeps its object id, code and name in
' properties. The three public Load methods share one flow. Each opens a connection with
' gstrAdminCnn, runs a one-parameter query and passes every returned row to FillMnfrRecord. Each
' then logs how many rows came back and disposes the command and connection. A caller runs a Load
' method and then reads blnMnfrLoaded and strError to learn whether a row was found, because the
' Load return value only reports whether cleanup went through.
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Holds one manufacturer row from seltavo.Manufacturer. Each Load method looks the row up by a
''' different key and fills intObjID, strCode and strName from it.
''' </summary>
Public Class clsSLMnfr

    '*******************************************************************************
    '
    '   Module : clsSLMnfr
    '
    '   Description : This class contains information on one manufacturers
    '
    '*******************************************************************************
    Private Const strcClass As String = "clsSLMnfr"
    ''' <summary>
    ''' Holds the last failure text from a Load method or FillMnfrRecord. Each Load method clears it
    ''' before its query, so it only describes the most recent call.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' Cleared at the start of each Load method and set from the result of filling each row read.
    ''' </summary>
    Private mblnMnfrLoaded As Boolean = False

    '// Variables used to create an instance of this class
    Private mintObjID As Integer = 0
    ''' <summary>
    ''' The three data fields are not cleared by a Load call, so after a lookup that finds no row
    ''' they still hold the previous row's values; check blnMnfrLoaded before trusting them.
    ''' </summary>
    Private mstrCode As String = ""
    Private mstrName As String = ""

	Public Property strError() As String

		Get
			Return mstrError
		End Get
		Set(ByVal Value As String)
			mstrError = Value
		End Set
	End Property

    ''' <summary>
    ''' Read-only to callers, so it can only change through a Load method.
    ''' </summary>
    Public ReadOnly Property blnMnfrLoaded() As Boolean

        Get
            Return mblnMnfrLoaded
        End Get
    End Property

    Public Property intObjID() As Integer

        Get
            Return mintObjID
        End Get
        Set(ByVal Value As Integer)
            mintObjID = Value
        End Set
    End Property

    Public Property strCode() As String

        Get
            Return mstrCode
        End Get
        Set(ByVal Value As String)
            mstrCode = Value
        End Set
    End Property

    Public Property strName() As String

        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    ''' <summary>
    ''' Finds the row whose objid equals plngOID. Returns True whenever the command and connection
    ''' dispose without error, even when no row matched or the query threw. The lookup outcome is in
    ''' blnMnfrLoaded and strError.
    ''' </summary>
    Public Function LoadMnfrByOID(ByVal plngOID As Long) As Boolean

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection
        Dim dr As SqlDataReader
        Dim intRecs As Integer
        Dim strSQL As String = ""
        Dim intNumUnits As Integer = 0

        '****************************************************************
        ' make connection to database
        '****************************************************************
        Try
            ' Uses the admin connection string, while the list loader in clsSLMnfrs uses gstrCnn.
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            ' Open either succeeds or throws, so this log line is a second check on the state
            ' after a call that returned normally.
            If (cnn.State <> ConnectionState.Open) Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today() & ": " & cnn.State.ToString)
            End If

        Catch oleExcept As OleDb.OleDbException

            ' Connection failures are only logged here, not stored in mstrError. Execution carries
            ' on into the query block, where ExecuteReader on a connection that is not open
            ' throws, and that message is what ends up in strError.
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & oleExcept.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & ex.Message)
        Catch exSQL As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & exSQL.Message)
        End Try
        '****************************************************************
        ' Process SQL statement
        '****************************************************************
        mstrError = ""
        ' The row counter drives the log message chosen after the read loop.
        intRecs = 0
        Try
            ' Cleared before the query so a failed or empty lookup cannot leave True from an
            ' earlier call.
            mblnMnfrLoaded = False
            strSQL = "Select * from seltavo.manufacturer where objid = @OID "

            cmd = New SqlCommand(strSQL, cnn)
            ' The id is sent as its decimal text rather than as a number, for example 42 becomes
            ' "42".
            cmd.Parameters.AddWithValue("@OID", plngOID.ToString)
            dr = cmd.ExecuteReader()

            '****************************************************************
            ' If records have been found then read them
            '****************************************************************
            While (dr.Read())
                ' Every row overwrites the fields and the flag. With two matches the object holds
                ' the second row, and blnMnfrLoaded reflects only whether that last row filled
                ' cleanly.
                mblnMnfrLoaded = FillMnfrRecord(dr)
                intRecs = intRecs + 1
            End While

            '****************************************************************
            ' See if records where displayed
            '****************************************************************
            If (intRecs = 0) Then
                gclsSLSettings.WriteToLogFile(1, "No Mnfr exists.")
            ElseIf (intRecs = 1) Then
                gclsSLSettings.WriteToLogFile(1, "Mnfr loaded.")
            ElseIf (intRecs > 1) Then
                ' A duplicate key is logged at level 2, the same level the error paths use, but it
                ' is not treated as a failure.
                gclsSLSettings.WriteToLogFile(2, "More than 1 Mnfr found.")
            End If
            '****************************************************************
            ' Close the datareader
            '****************************************************************
            dr.Close()

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        ' Runs after both success and failure of the query block, so the command and connection
        ' are released either way.
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing

            LoadMnfrByOID = True
        Catch ex As Exception

            ' This replaces any query error already in mstrError, so only the cleanup failure is
            ' reported.
            mstrError = "Problem finding Mnfr. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadMnfrByOID = False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as LoadMnfrByOID, keyed on the code column.
    ''' </summary>
    Public Function LoadMnfrByCode(ByVal pstrCode As String) As Boolean

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection
        Dim dr As SqlDataReader
        Dim intRecs As Integer
        Dim strSQL As String = ""
        Dim intNumUnits As Integer = 0

        '****************************************************************
        ' make connection to database
        '****************************************************************
        Try
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If (cnn.State <> ConnectionState.Open) Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today() & ": " & cnn.State.ToString)
            End If

        Catch oleExcept As OleDb.OleDbException

            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & oleExcept.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & ex.Message)
        Catch exSQL As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & exSQL.Message)
        End Try
        '****************************************************************
        ' Process SQL statement
        '****************************************************************
        mstrError = ""
        intRecs = 0

        Try
            mblnMnfrLoaded = False
            strSQL = "Select * from seltavo.Manufacturer where code = @Code "

            cmd = New SqlCommand(strSQL, cnn)
            ' The code is passed as a parameter, not joined into the SQL text, and matching
            ' follows the column's collation for case.
            cmd.Parameters.AddWithValue("@Code", pstrCode)
            dr = cmd.ExecuteReader()
            '****************************************************************
            ' If records have been found then read them
            '****************************************************************
            While (dr.Read())
                mblnMnfrLoaded = FillMnfrRecord(dr)
                intRecs = intRecs + 1
            End While
            '****************************************************************
            ' See if records where displayed
            '****************************************************************
            If (intRecs = 0) Then
                gclsSLSettings.WriteToLogFile(1, "No Mnfr exists.")
            ElseIf (intRecs = 1) Then
                gclsSLSettings.WriteToLogFile(1, "Mnfr loaded.")
            ElseIf (intRecs > 1) Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Mnfr found.")
            End If
            '****************************************************************
            ' Close the datareader
            '****************************************************************
            dr.Close()

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing

            LoadMnfrByCode = True
        Catch ex As Exception

            mstrError = "Problem finding Mnfr. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadMnfrByCode = False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as LoadMnfrByOID, keyed on the name column. A name shared by several rows leaves
    ''' the last one read in the fields and logs the duplicate warning.
    ''' </summary>
    Public Function LoadMnfrByName(ByVal pstrName As String) As Boolean

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection
        Dim dr As SqlDataReader
        Dim intRecs As Integer
        Dim strSQL As String = ""
        Dim intNumUnits As Integer = 0

        '****************************************************************
        ' make connection to database
        '****************************************************************
        Try
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            If (cnn.State <> ConnectionState.Open) Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today() & ": " & cnn.State.ToString)
            End If

        Catch oleExcept As OleDb.OleDbException

            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & oleExcept.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & ex.Message)
        Catch exSQL As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today() & ": " & exSQL.Message)
        End Try
        '****************************************************************
        ' Process SQL statement
        '****************************************************************
        mstrError = ""
        intRecs = 0

        Try
            mblnMnfrLoaded = False
            strSQL = "Select * from seltavo.Manufacturer where name = @Name "

            cmd = New SqlCommand(strSQL, cnn)
            ' The name must match the stored value as a whole, since the query uses equality
            ' rather than a pattern.
            cmd.Parameters.AddWithValue("@Name", pstrName)
            dr = cmd.ExecuteReader()
            '****************************************************************
            ' If records have been found then read them
            '****************************************************************
            While (dr.Read())
                mblnMnfrLoaded = FillMnfrRecord(dr)
                intRecs = intRecs + 1
            End While
            '****************************************************************
            ' See if records where displayed
            '****************************************************************
            If (intRecs = 0) Then
                gclsSLSettings.WriteToLogFile(1, "No Mnfr exists.")
            ElseIf (intRecs = 1) Then
                gclsSLSettings.WriteToLogFile(1, "Mnfr loaded.")
            ElseIf (intRecs > 1) Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Mnfr found.")
            End If
            '****************************************************************
            ' Close the datareader
            '****************************************************************
            dr.Close()

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try
        Try
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing

            LoadMnfrByName = True
        Catch ex As Exception

            mstrError = "Problem finding Mnfr. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadMnfrByName = False
        End Try
    End Function

    ''' <summary>
    ''' Columns are read by name, so they must match the names in seltavo.Manufacturer. A NULL Code or
    ''' Name makes CStr throw. That error is caught and kept in mstrError, and any fields already
    ''' assigned keep their new values. Callers set blnMnfrLoaded from the return value, and the
    ''' error shows in strError.
    ''' </summary>
    Private Function FillMnfrRecord(ByVal pdr As SqlDataReader) As Boolean

        ' Any exception from the three reads is caught here, so a bad row never stops the caller's
        ' read loop; it only makes this call return False.
        Try


            '      ObjID
            '      Code
            '      Name
            intObjID = CInt(pdr.Item("objid"))
            ' Assigns through the public properties, so intObjID is already updated if the Code
            ' read throws.
            strCode = CStr(pdr.Item("Code"))
            strName = CStr(pdr.Item("Name"))

            ' True only when all three columns were read and converted.
            FillMnfrRecord = True
        Catch ex As Exception

            ' Overwrites any earlier message in mstrError.
            mstrError = ex.Message
            FillMnfrRecord = False
        End Try
    End Function

End Class
