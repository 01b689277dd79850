''' <summary>
''' Holds one remote order's fields and moves them to and from the database. CreateRemoteOrder opens
''' a connection on gstrAdminCnn, builds an EXEC statement from sqlCreateRemoteOrder and binds the
''' property values through setCreateRemoteOrderParameters, all inside one transaction. It returns
''' the ID the procedure selects back. LoadByOrderID reads a remoteorder row and hands each row to
''' FillRecord, which copies the columns into the same fields and looks up the customer name through
''' objCustomer. Failures are logged through gclsSLSettings, and the latest message is kept in
''' strError.
''' </summary>
Public Class clsSLRemoteOrder
    Private Const strcClass As String = "clsSLRemoteOrder"
    Private mstrError As String = ""

    ''' <summary>
    ''' These start as empty strings, so any property left unset is sent to the stored procedure as
    ''' an empty string rather than NULL. FillRecord overwrites them when an order is loaded.
    ''' </summary>
    Private mstrRCVSRNum As String = ""
    Private mstrRCVZeros As String = ""
    Private mstrRCVCustNum As String = ""
    Private mstrRCVShipTo As String = ""
    Private mstrRCVMessage As String = ""
    Private mstrRCVCreated As String = ""
    Private mstrRCVRoute As String = ""
    Private mstrRCVPO As String = ""
    Private mstrRCVSource As String = ""

#Region "Properties"

    ''' <summary>
    ''' Holds the most recent failure message. CreateRemoteOrder clears it just before its
    ''' transaction, and LoadByOrderID clears it before its query. LoadByOrderID's return value
    ''' depends on whether it is still empty.
    ''' </summary>
    Public Property strError() As String
        Get
            Return (mstrError)
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Public Property strRCVSRNum() As String
        Get
            Return (mstrRCVSRNum)
        End Get
        Set(ByVal Value As String)
            mstrRCVSRNum = Value
        End Set
    End Property
    Public Property strRCVZeros() As String
        Get
            Return (mstrRCVZeros)
        End Get
        Set(ByVal Value As String)
            mstrRCVZeros = Value
        End Set
    End Property
    Public Property strRCVCustNum() As String
        Get
            Return (mstrRCVCustNum)
        End Get
        Set(ByVal Value As String)
            mstrRCVCustNum = Value
        End Set
    End Property
    Public Property strRCVShipTo() As String
        Get
            Return (mstrRCVShipTo)
        End Get
        Set(ByVal Value As String)
            mstrRCVShipTo = Value
        End Set
    End Property
    Public Property strRCVMessage() As String
        Get
            Return (mstrRCVMessage)
        End Get
        Set(ByVal Value As String)
            mstrRCVMessage = Value
        End Set
    End Property
    Public Property strRCVCreated() As String
        Get
            Return (mstrRCVCreated)
        End Get
        Set(ByVal Value As String)
            mstrRCVCreated = Value
        End Set
    End Property
    Public Property strRCVRoute() As String
        Get
            Return (mstrRCVRoute)
        End Get
        Set(ByVal Value As String)
            mstrRCVRoute = Value
        End Set
    End Property
    Public Property strRCVPO() As String
        Get
            Return (mstrRCVPO)
        End Get
        Set(ByVal Value As String)
            mstrRCVPO = Value
        End Set
    End Property
    Public Property strRCVSource() As String
        Get
            Return (mstrRCVSource)
        End Get
        Set(ByVal Value As String)
            mstrRCVSource = Value
        End Set
    End Property

#End Region

#Region "Subs and Functions"

    ''' <summary>
    ''' Returns the first column of the last row the procedure selects, or 0 if the connection could
    ''' not be opened or nothing was read. The value is returned even after a rollback, so callers
    ''' should treat 0 or less as no order created.
    ''' </summary>
    Public Function CreateRemoteOrder() As Integer
        Dim strQuery As String = ""
        Dim sqlCnn As New System.Data.SqlClient.SqlConnection
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand
        Dim sqlCmdDetail As New System.Data.SqlClient.SqlCommand
        Dim sqlDR As System.Data.SqlClient.SqlDataReader = Nothing
        Dim sqlTrans As System.Data.SqlClient.SqlTransaction
        Dim intCount As Integer = 0
        Dim blnOK As Boolean = True
        Dim intOrderID As Integer = 0

        Try
            sqlCnn.ConnectionString = gstrAdminCnn
            sqlCnn.Open()
            If sqlCnn.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & sqlCnn.State.ToString)
            End If
        Catch objException As System.Data.OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & objException.Message)
        Catch objException As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & objException.Message)
        Catch objException As Exception
            gblnCnnTrusted = False
            sqlCnn.ConnectionString = gstrAdminCnn
            sqlCnn.Open()
            If sqlCnn.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & sqlCnn.State.ToString)
            End If
        End Try

        ' add the order header
        If sqlCnn.State <> ConnectionState.Open Then
            sqlCnn.Dispose()
            Return 0
        End If
        sqlTrans = sqlCnn.BeginTransaction
        mstrError = ""
        Try
            strQuery = sqlCreateRemoteOrder()
            sqlCmd = New SqlClient.SqlCommand(strQuery, sqlCnn)
            ' A False result is only logged and execution still goes ahead. Missing parameters
            ' then surface as an exception from ExecuteReader.
            If setCreateRemoteOrderParameters(sqlCmd) = False Then
                Call gclsSLSettings.WriteToLogFile(2, "Problem with RO Add parameters: ")
            End If
            ' SqlClient requires a command to carry the connection's pending transaction, or
            ' ExecuteReader throws InvalidOperationException.
            sqlCmd.Transaction = sqlTrans

            sqlDR = sqlCmd.ExecuteReader()

            ' Each row overwrites intOrderID, so only the last row's first column is kept. For
            ' example, if the procedure selects 57, the log reads "RO added 57" and 57 is
            ' committed and returned.
            While sqlDR.Read
                intOrderID = sqlDR.Item(0)
            End While
            ' The reader has to be closed before Commit or Rollback can run on this connection.
            sqlDR.Close()

            If intOrderID > 0 Then
                gclsSLSettings.WriteToLogFile(1, "RO added " & intOrderID.ToString)
                blnOK = True
            Else
                Call gclsSLSettings.WriteToLogFile(2, "Problem adding RO ")
                blnOK = False
            End If
        Catch objException As Exception
            mstrError = "Problem adding RO-" & objException.Message
            Call gclsSLSettings.WriteToLogFile(2, mstrError)
            blnOK = False
            ' The reader is closed on the error path too, so the Rollback below can run. sqlDR
            ' starts as Nothing, so this check also covers a failure before ExecuteReader.
            If sqlDR IsNot Nothing AndAlso Not sqlDR.IsClosed Then
                sqlDR.Close()
            End If
        End Try

        ' blnOK is only True when a positive ID was read and no exception occurred. Otherwise the
        ' header insert is undone.
        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        ' The new ID is returned only from here and is not stored in intOrderID. An exception
        ' while disposing turns the result into 0 even after a commit.
        Try
            sqlCmd.Dispose()
            sqlCmdDetail.Dispose()
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return intOrderID
        Catch objException As Exception
            mstrError = "Problem deleting RO" & objException.Message
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' The placeholders follow the procedure's positional argument order and are passed without
    ''' parameter names. Reordering these lines changes which value lands in which argument. Each
    ''' name must match one added in setCreateRemoteOrderParameters.
    ''' </summary>
    Private Function sqlCreateRemoteOrder() As String

        Dim strQuery As String = ""

        Try
            strQuery = " EXEC seltavo.sp_slCreateRemoteOrder "
            strQuery &= "  @SRNum"
            strQuery &= " ,@Zeros"
            strQuery &= " ,@CustNum"
            strQuery &= " ,@ShipTo"
            strQuery &= " ,@Message"
            strQuery &= " ,@Created"
            strQuery &= " ,@Route"
            strQuery &= " ,@PO"
            strQuery &= " ,@Source"

            If strQuery.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            Return (strQuery)

        Catch objException As Exception
            mstrError = objException.Message
            Call gclsSLSettings.WriteToLogFile(2, "sqlCreateRemoteOrder Error: " & Today & ": " & strError)
            Return strQuery
        End Try

    End Function

    ''' <summary>
    ''' Adds one value per placeholder, taken from the public properties rather than the fields, so
    ''' any property logic applies. Calling it twice on the same command would add each name a
    ''' second time.
    ''' </summary>
    Private Function setCreateRemoteOrderParameters(ByRef psqlCMD As System.Data.SqlClient.SqlCommand) As Boolean
        Try

            psqlCMD.Parameters.AddWithValue("@SRNum", strRCVSRNum)
            psqlCMD.Parameters.AddWithValue("@Zeros", strRCVZeros)
            psqlCMD.Parameters.AddWithValue("@CustNum", strRCVCustNum)
            psqlCMD.Parameters.AddWithValue("@ShipTo", strRCVShipTo)
            psqlCMD.Parameters.AddWithValue("@Message", strRCVMessage)
            psqlCMD.Parameters.AddWithValue("@Created", strRCVCreated)
            psqlCMD.Parameters.AddWithValue("@Route", strRCVRoute)
            psqlCMD.Parameters.AddWithValue("@PO", strRCVPO)
            psqlCMD.Parameters.AddWithValue("@Source", strRCVSource)
            Return (True)
        Catch objException As Exception
            mstrError = objException.Message
            Call gclsSLSettings.WriteToLogFile(2, "setCreateRemoteOrderParameters: : " & mstrError)
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Set only by FillRecord from the ObjID column.
    ''' </summary>
    Private mintOrderID As Integer

    Public Property intOrderID() As Integer
        Get
            Return (mintOrderID)
        End Get
        Set(ByVal Value As Integer)
            mintOrderID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the customer's name after a successful lookup. It is "Customer not found" when the
    ''' lookup returns False, and empty when the lookup throws.
    ''' </summary>
    Private mstrCustomer As String

    Public Property strCustomer() As String
        Get
            Return (mstrCustomer)
        End Get
        Set(ByVal Value As String)
            mstrCustomer = Value
        End Set
    End Property

    ''' <summary>
    ''' mblnOrderLoaded becomes True once any row is read. mblnCustomerLoaded records whether the
    ''' last customer lookup in FillRecord succeeded.
    ''' </summary>
    Private mblnOrderLoaded As Boolean = False
    Private mblnCustomerLoaded As Boolean = False

    Public Function LoadByOrderID(ByVal pintOrderID As String) As Boolean
        Dim strQuery As String = ""
        Dim sqlCnn As New System.Data.SqlClient.SqlConnection
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand
        Dim sqlDR As System.Data.SqlClient.SqlDataReader
        Dim intRecordsAffected As Integer = 0

        Try
            sqlCnn.ConnectionString = gstrAdminCnn
            sqlCnn.Open()
            If sqlCnn.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & sqlCnn.State.ToString)
            End If
        Catch objException As System.Data.OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & objException.Message)
        Catch objException As System.Data.InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & objException.Message)
        Catch objException As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & objException.Message)
        End Try

        ' Cleared after the connection attempt, so open failures never appear in strError. Only
        ' failures from the query and from FillRecord do.
        mstrError = ""
        intRecordsAffected = 0

        Try

            strQuery = "Select * from seltavo.remoteorder where objID = @Num "

            sqlCmd = New SqlClient.SqlCommand(strQuery, sqlCnn)
            sqlCmd.Parameters.AddWithValue("@Num", pintOrderID)
            sqlDR = sqlCmd.ExecuteReader()

            ' FillRecord's result is ignored here. When several rows match, each overwrites the
            ' fields and the last one wins. A lookup or ObjID failure still leaves text in
            ' mstrError, so the method returns False.
            While sqlDR.Read
                FillRecord(sqlDR)
                intRecordsAffected += 1
                mblnOrderLoaded = True
            End While

            If intRecordsAffected = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No order exists.")
            ElseIf intRecordsAffected = 1 Then
                gclsSLSettings.WriteToLogFile(1, "order loaded.")
            ElseIf intRecordsAffected > 1 Then
                gclsSLSettings.WriteToLogFile(2, "More than 1 order found.")
            End If

            sqlDR.Close()

        Catch objException As Exception
            mstrError = objException.Message
            Call gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        Try
            sqlCmd.Dispose()
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            ' Returns True when cleanup succeeds and the query did not fail, even if no order
            ' matched. A query failure returns False, with its message in strError.
            Return mstrError = ""
        Catch objException As Exception
            mstrError = "Problem finding customer. " & objException.Message
            Call gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each text column defaults to an empty string when reading it fails, for example when CStr
    ''' throws on a DBNull value. Only an ObjID failure aborts the copy.
    ''' </summary>
    Private Function FillRecord(ByVal pdr As SqlClient.SqlDataReader) As Boolean

        Try

            ' ObjID is read outside the per-column handlers, so a missing or non-numeric value
            ' jumps to the outer catch. That returns False and leaves all other fields holding
            ' their previous values.
            mintOrderID = CInt(pdr.Item("ObjID"))

            Try
                mstrRCVSRNum = CStr(pdr.Item("SRNum"))
            Catch ex As Exception
                mstrRCVSRNum = ""
            End Try

            Try
                mstrRCVCustNum = CStr(pdr.Item("CustNum"))
            Catch ex As Exception
                mstrRCVCustNum = ""
            End Try

            Try
                ' This must stay after CustNum is read, since the lookup uses that value. If the
                ' lookup throws, strCustomer is cleared and the message is kept in strError.
                If objCustomer.LoadCustomerByNumber(CStr(mstrRCVCustNum)) Then
                    mstrCustomer = objCustomer.strName
                    mblnCustomerLoaded = True
                Else
                    mstrCustomer = "Customer not found"
                    mblnCustomerLoaded = False
                End If
            Catch ex As Exception
                mstrCustomer = ""
                mblnCustomerLoaded = False
                mstrError = ex.Message
            End Try

            ' The remaining columns are independent of one another, so a failure on one leaves the
            ' others to be read normally.
            Try
                mstrRCVMessage = CStr(pdr.Item("Message"))
            Catch ex As Exception
                mstrRCVMessage = ""
            End Try

            Try
                mstrRCVCreated = CStr(pdr.Item("Created"))
            Catch ex As Exception
                mstrRCVCreated = ""
            End Try

            Try
                mstrRCVPO = CStr(pdr.Item("PO"))
            Catch ex As Exception
                mstrRCVPO = ""
            End Try

            Try
                mstrRCVRoute = CStr(pdr.Item("Route"))
            Catch ex As Exception
                mstrRCVRoute = ""
            End Try

            Try
                mstrRCVShipTo = CStr(pdr.Item("ShipTo"))
            Catch ex As Exception
                mstrRCVShipTo = ""
            End Try

            Try
                mstrRCVSource = CStr(pdr.Item("Source"))
            Catch ex As Exception
                mstrRCVSource = ""
            End Try

            Try
                mstrRCVZeros = CStr(pdr.Item("Zeros"))
            Catch ex As Exception
                mstrRCVZeros = ""
            End Try

            Return True

        Catch objException As Exception
            mstrError = objException.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The getter recreates the instance whenever it has been set to Nothing, so FillRecord's
    ''' lookup always has an object to call.
    ''' </summary>
    Private mobjCustomer As New clsSLCustomer
    Public Property objCustomer() As clsSLCustomer
        Get
            If mobjCustomer Is Nothing Then
                mobjCustomer = New clsSLCustomer
            End If
            Return (mobjCustomer)
        End Get
        Set(ByVal Value As clsSLCustomer)
            mobjCustomer = Value
        End Set
    End Property
    ''' <summary>
    ''' Recreated the same way as objCustomer when it is Nothing. Neither order method reads or
    ''' fills it.
    ''' </summary>
    Private mobjLines As New clsSLRemoteOrderLines
    Public Property objLines() As clsSLRemoteOrderLines
        Get
            If mobjLines Is Nothing Then
                mobjLines = New clsSLRemoteOrderLines
            End If
            Return (mobjLines)
        End Get
        Set(ByVal Value As clsSLRemoteOrderLines)
            mobjLines = Value
        End Set
    End Property
#End Region

End Class
