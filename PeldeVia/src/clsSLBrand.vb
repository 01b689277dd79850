Imports System.Data.OleDb

''' <summary>
''' Holds one brand record from seltavo.brand. Each load method opens and closes its own connection on
''' gstrAdminCnn. When no row matches, the properties keep their previous values.
''' </summary>
Public Class clsSLBrand
    'created 1/28/14
    Private Const strcClass As String = "clsSLBrand"

#Region "declarations"
    Private mstrError As String = ""    'holds error message
    Private mblnBrandLoaded As Boolean = False
    Private mintObjID As Integer = 0
    Private mlngMnfrOID As Long = 0
    Private mstrName As String = ""

#End Region
    
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Public ReadOnly Property blnBrandLoaded() As Boolean
        Get
            Return mblnBrandLoaded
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
    Public Property strName() As String
        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property
    Public Property lngMnfrOID() As Long
        Get
            Return mlngMnfrOID
        End Get
        Set(ByVal Value As Long)
            mlngMnfrOID = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the brand whose objid equals plngOID. A failed open is only logged, and the query step
    ''' then fails with its message placed in strError.
    ''' </summary>
    Public Function LoadBrandByOID(ByVal plngOID As Long) As Boolean
        'purpose; to load all properties with one record based on OID

        'declarations
        Dim strSQL As String = ""   'SQL statment
        Dim objConn As New SqlClient.SqlConnection
        Dim objComm As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader 'to hold records
        Dim intRecs As Integer = 0
        Dim intCount As Integer

        '1 open cnn
        Try
            objConn.ConnectionString = gstrAdminCnn
            objConn.Open()
            If objConn.State <> ConnectionState.Open Then
                'connection is not available
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & objConn.State.ToString())
            End If
        Catch exOleDB As OleDb.OleDbException
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exOleDB.Message)
        Catch exArg As InvalidExpressionException
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exArg.Message)
        Catch ex As Exception
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        End Try

        ' Cleared after the open step, so connection problems appear only in the log and never in
        ' strError.
        mstrError = ""
        intCount = 0
        mblnBrandLoaded = False
        Dim blnFillOK As Boolean = True

        '2 with cnn, fill obj props from current values
        Try
            '1 SQL statment
            strSQL = "Select * from seltavo.brand where objid = @OID "
            objComm = New SqlClient.SqlCommand(strSQL, objConn)
            objComm.Parameters.AddWithValue("@OID", plngOID.ToString)

            dr = objComm.ExecuteReader

            ' Each row overwrites the properties, so when several rows match, the last row read
            ' wins.
            While dr.Read()
                'fill the properties from each record
                If Not FillBrandRecord(dr) Then
                    blnFillOK = False
                    mblnBrandLoaded = False
                    gclsSLSettings.WriteToLogFile(2, mstrError)
                    Exit While
                End If
                intCount = intCount + 1
                mblnBrandLoaded = True
            End While

            'close the reader
            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No Brand exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Brand loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Brand found.")
            End If
            dr.Close()

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        '3 close the connection
        Try
            'command object
            objComm.Dispose()
            'connection
            objConn.Close()
            objConn.Dispose()
            objConn = Nothing
            ' True here means cleanup finished and every matched row was copied. A query failure
            ' still returns True, with the message in strError.
            LoadBrandByOID = blnFillOK
        Catch ex As Exception
            mstrError = "Problem finding Brand. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadBrandByOID = False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as LoadBrandByOID but matched on the name column. Duplicate names are logged at
    ''' level 2 and the last row read wins.
    ''' </summary>
    Public Function LoadBrandByName( _
        ByVal pstrName As String) As Boolean
        'purpose; to load all properties with one record based on name

        'declarations
        Dim strSQL As String = ""   'SQL statment
        Dim objConn As New SqlClient.SqlConnection
        Dim objComm As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader 'to hold records
        Dim intRecs As Integer = 0
        Dim intCount As Integer

        '1 open cnn
        Try
            objConn.ConnectionString = gstrAdminCnn
            objConn.Open()
            If objConn.State <> ConnectionState.Open Then
                'connection is not available
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & objConn.State.ToString())
            End If
        Catch exOleDB As OleDb.OleDbException
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exOleDB.Message)
        Catch exArg As InvalidExpressionException
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & exArg.Message)
        Catch ex As Exception
            'cnnDest
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        End Try

        ' Cleared after opening, so an open failure never reaches strError.
        mstrError = ""
        intCount = 0
        mblnBrandLoaded = False
        Dim blnFillOK As Boolean = True

        '2 with cnn, fill obj props from current values
        Try
            '1 SQL statment
            strSQL = "Select * from seltavo.Brand where name = @Name "
            objComm = New SqlClient.SqlCommand(strSQL, objConn)
            objComm.Parameters.AddWithValue("@Name", pstrName)

            dr = objComm.ExecuteReader
            While dr.Read()
                'fill the properties from each record
                If Not FillBrandRecord(dr) Then
                    blnFillOK = False
                    mblnBrandLoaded = False
                    gclsSLSettings.WriteToLogFile(2, mstrError)
                    Exit While
                End If
                intCount = intCount + 1
                mblnBrandLoaded = True
            End While

            'close the reader
            If intCount = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No Brand exists.")
            ElseIf intCount = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Brand loaded.")
            ElseIf intCount > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 Brand found.")
            End If
            dr.Close()

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        '3 close the connection
        Try
            'command object
            objComm.Dispose()
            'connection
            objConn.Close()
            objConn.Dispose()
            objConn = Nothing
            ' As in LoadBrandByOID, True means cleanup finished and every matched row was copied.
            ' Check strError for lookup failures.
            LoadBrandByName = blnFillOK
        Catch ex As Exception
            mstrError = "Problem finding Brand. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            LoadBrandByName = False
        End Try
    End Function

    ''' <summary>
    ''' Copies objid, Name and MnfrOID from the current row. The assignments run in order, so a null
    ''' or missing column stops the copy there and leaves the earlier properties already changed.
    ''' </summary>
    Private Function FillBrandRecord( _
        ByVal pdr As SqlClient.SqlDataReader) As Boolean
        Try

            'get values and return true
            intObjID = pdr.Item("objid")
            strName = pdr.Item("Name")
            lngMnfrOID = pdr.Item("MnfrOID")

            FillBrandRecord = True
        Catch ex As Exception
            mstrError = ex.Message
            FillBrandRecord = False
        End Try
    End Function

End Class
