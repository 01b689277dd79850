''' <summary>
''' Holds one remote order line as text fields and moves it between the database and memory:
''' CreateRemoteOrderLine writes the current field values through the stored procedure
''' seltavo.sp_slCreateRemoteOrderLine inside one transaction, and LoadFromDatatable fills the
''' fields from a row held by clsSLRemoteOrderLines and then looks up the matching catalogue item
''' into objItem. The SQL text and its parameters come from two private helpers that must agree on
''' the nine parameter names. Each database method opens its own connection from gstrAdminCnn, logs
''' through gclsSLSettings, and reports failure by returning False with the message in strError.
''' </summary>
Public Class clsSLRemoteOrderLine
    Private Const strcClass As String = "clsSLRemoteOrderLine"   'Strings to hold the name of this class for use in error handling
    Private mstrError As String 'Strings to hold this classes last error
    Private mintRemoteOrderOID As Integer
    Private mintLineNum As Integer
    Private mstrUPC As String
    ''' <summary>
    ''' Quantity kept as text exactly as stored; intQty gives its numeric value.
    ''' </summary>
    Private mstrQty As String
    Private mstrSign As String
    Private mstrUnit As String
    Private mstrZeros As String
    Private mstrPrice As String
    Private mstrCR As String

    ''' <summary>
    ''' Every field starts empty or zero, so a line that was never loaded writes 0 for
    ''' RemoteOrderOID and LineNum and empty strings for the rest.
    ''' </summary>
    Sub New()
        mstrError = ""
        mintRemoteOrderOID = 0
        mintLineNum = 0
        mstrUPC = ""
        mstrQty = ""
        mstrSign = ""
        mstrUnit = ""
        mstrZeros = ""
        mstrPrice = ""
        mstrCR = ""
    End Sub

    Public Property strError() As String    'Exposes the string that holds the last error message that occured within an instance of this class

        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public Property intRemoteOrderOID() As Integer
        Get
            Return mintRemoteOrderOID
        End Get
        Set(ByVal value As Integer)
            mintRemoteOrderOID = value
        End Set
    End Property

    Public Property intLineNum() As Integer
        Get
            Return mintLineNum
        End Get
        Set(ByVal value As Integer)
            mintLineNum = value
        End Set
    End Property

    Public Property strUPC() As String
        Get
            Return mstrUPC
        End Get
        Set(ByVal value As String)
            mstrUPC = value
        End Set
    End Property

    Public Property strQty() As String
        Get
            Return mstrQty
        End Get
        Set(ByVal value As String)
            mstrQty = value
        End Set
    End Property

    Public Property strSign() As String
        Get
            Return mstrSign
        End Get
        Set(ByVal value As String)
            mstrSign = value
        End Set
    End Property

    Public Property strUnit() As String
        Get
            Return mstrUnit
        End Get
        Set(ByVal value As String)
            mstrUnit = value
        End Set
    End Property

    Public Property strZeros() As String
        Get
            Return mstrZeros
        End Get
        Set(ByVal value As String)
            mstrZeros = value
        End Set
    End Property

    Public Property strPrice() As String
        Get
            Return mstrPrice
        End Get
        Set(ByVal value As String)
            mstrPrice = value
        End Set
    End Property

    Public Property strCR() As String
        Get
            Return mstrCR
        End Get
        Set(ByVal value As String)
            mstrCR = value
        End Set
    End Property

    ''' <summary>
    ''' Val reads the leading number and stops at the first character it cannot use, then CInt
    ''' rounds half to even: "12 PCS" gives 12, "2.5" gives 2, and an empty or non-numeric string
    ''' gives 0.
    ''' </summary>
    Public ReadOnly Property intQty() As Integer
        Get
            Return CInt(Val(strQty))
        End Get
    End Property

    ''' <summary>
    ''' Declared without a return type, so it returns Object holding a Boolean: True only when the
    ''' connection opened, the insert raised no exception and it reported zero or more rows.
    ''' </summary>
    Public Function CreateRemoteOrderLine()
        ' --------------------------------------------------------------------------------
        ' Add remote order lines created 
        ' --------------------------------------------------------------------------------
        Const strcFunction As String = "CreateRemoteOrderLine"
        Dim strSQL As String = ""
        Dim objCnn As New SqlClient.SqlConnection
        Dim objSQLCmd As New SqlClient.SqlCommand
        Dim objSQLCmdGetID As New SqlClient.SqlCommand
        Dim objTrans As SqlClient.SqlTransaction
        Dim lngRows As Integer = 0
        Dim blnSuccess As Boolean = True

        ' Open failures are only logged here. The function then returns False before the
        ' transaction.
        Try
            objCnn.ConnectionString = gstrAdminCnn
            objCnn.Open()

            If objCnn.State <> ConnectionState.Open Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection not open: " & Today() & ": " & objCnn.State.ToString)

            End If

        Catch myerror As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & myerror.Message)
        Catch myerror As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & myerror.Message)
        Catch ex As Exception
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & ex.Message)
        End Try

        ' Disposing the connection is the only cleanup needed here, since no transaction has been
        ' started yet.
        If objCnn.State <> ConnectionState.Open Then
            objCnn.Dispose()
            Return False
        End If
        objTrans = objCnn.BeginTransaction
        'Build sql command
        mstrError = ""

        Try

            '----------------------------------------------
            'Insert remote order line
            '----------------------------------------------
            strSQL = sqlCreateRemoteOrderLine()

            objSQLCmd = New SqlClient.SqlCommand(strSQL, objCnn)

            ' A parameter failure is only logged; the command still runs with whatever parameters
            ' were added.
            If setCreateRemoteOrderLineParameters(objSQLCmd) = False Then

                gclsSLSettings.WriteToLogFile(cintMAJOR, "Problem with RO Add parameters: ")

            End If
            ' A command on a connection with a pending local transaction must be given that
            ' transaction, or ExecuteNonQuery throws.
            objSQLCmd.Transaction = objTrans

            ' ExecuteNonQuery counts rows changed by the procedure's statements and returns -1
            ' when none are counted, for instance under SET NOCOUNT ON; that value reaches the
            ' Else branch below and rolls back.
            lngRows = objSQLCmd.ExecuteNonQuery()

            ' Any count of zero or more keeps blnSuccess True, so the insert is committed even
            ' when the procedure reports 0 rows; only a negative count fails.
            If lngRows = 1 Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "Added RO ")

            ElseIf lngRows > 1 Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "Added All RO's")

            ElseIf lngRows = 0 Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "No RO exist ")

            Else
                gclsSLSettings.WriteToLogFile(cintMAJOR, "Problem adding RO ")
                blnSuccess = False  'Something went wrong.
            End If

        Catch ex As Exception

            mstrError = "Problem adding RO-" & ex.Message
            gclsSLSettings.WriteToLogFile(cintMAJOR, mstrError)
            blnSuccess = False

        End Try

        ' Commit or rollback runs while the connection is still open, ahead of the disposal step
        ' below.
        If blnSuccess = True Then

            objTrans.Commit()

        Else

            objTrans.Rollback()
        End If

        ' Cleanup has its own Try so that a disposal failure turns the result into False and sets
        ' strError, even after a successful commit.
        Try
            objSQLCmd.Dispose()
            objSQLCmdGetID.Dispose()
            objCnn.Close()
            objCnn.Dispose()
            objCnn = Nothing
            Return blnSuccess

        Catch ex As Exception

            mstrError = "Problem adding ROL" & ex.Message
            Return False

        End Try

    End Function

    ''' <summary>
    ''' EXEC without name=value pairs passes the nine values by position, so their order must match
    ''' the procedure's parameter order, and the names must match those added in
    ''' setCreateRemoteOrderLineParameters.
    ''' </summary>
    Private Function sqlCreateRemoteOrderLine() As String
        ' --------------------------------------------------------------------------------
        ' return SQL to create a remote order line
        ' --------------------------------------------------------------------------------
        Dim strSQL As String = ""

        Try
            strSQL = " EXEC seltavo.sp_slCreateRemoteOrderLine "
            strSQL = strSQL & "  @RemoteOrderOID"
            strSQL = strSQL & " ,@LineNum"
            strSQL = strSQL & " ,@UPC"
            strSQL = strSQL & " ,@Qty"
            strSQL = strSQL & " ,@Sign"
            strSQL = strSQL & " ,@Unit"
            strSQL = strSQL & " ,@Zeros"
            strSQL = strSQL & " ,@Price"
            strSQL = strSQL & " ,@CR"

            If strSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strSQL

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(cintMAJOR, "sqlCreateRemoteOrderLine Error: " & Today() & ": " & Me.strError)
            Return strSQL

        End Try
    End Function

    ''' <summary>
    ''' AddWithValue infers each SQL type from the .NET value: the two Integers go as int and the
    ''' seven strings as nvarchar sized to their current length. Taken ByRef, but only the command's
    ''' Parameters collection is changed.
    ''' </summary>
    Private Function setCreateRemoteOrderLineParameters(ByRef psqlCMD As SqlClient.SqlCommand) As Boolean

        ' --------------------------------------------------------------------------------
        ' return the parameters for create lines
        ' --------------------------------------------------------------------------------
        Try

            psqlCMD.Parameters.AddWithValue("@RemoteOrderOID", Me.intRemoteOrderOID)
            psqlCMD.Parameters.AddWithValue("@LineNum", Me.intLineNum)
            psqlCMD.Parameters.AddWithValue("@UPC", Me.strUPC)
            psqlCMD.Parameters.AddWithValue("@Qty", Me.strQty)
            psqlCMD.Parameters.AddWithValue("@Sign", Me.strSign)
            psqlCMD.Parameters.AddWithValue("@Unit", Me.strUnit)
            psqlCMD.Parameters.AddWithValue("@Zeros", Me.strZeros)
            psqlCMD.Parameters.AddWithValue("@Price", Me.strPrice)
            psqlCMD.Parameters.AddWithValue("@CR", Me.strCR)

            Return True

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(cintMAJOR, "setCreateRemoteOrderParameters: : " & mstrError)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Catalogue item for this line, set by LoadItemByNumber; it stays Nothing until a matching
    ''' item is found and keeps its old value when a later lookup finds none.
    ''' </summary>
    Private mobjItem As clsSLItem
    Public Property objItem() As clsSLItem
        Get
            Return mobjItem
        End Get
        Set(ByVal value As clsSLItem)
            mobjItem = value
        End Set
    End Property
    ''' <summary>
    ''' Finds the catalogue item whose number equals the numeric value of pstrNum. Returns True even
    ''' when no item was found, so check objItem. A failed query or a cleanup failure returns False,
    ''' and strError holds the message.
    ''' </summary>
    Public Function LoadItemByNumber(ByVal pstrNum As String) As Boolean
        ' --------------------------------------------------------------------------------
        ' Loads the item by the UPC
        ' --------------------------------------------------------------------------------
        Dim objCnn As New SqlClient.SqlConnection
        Dim objSQLCmd As New SqlClient.SqlCommand
        Dim objSQLDTR As SqlClient.SqlDataReader
        Dim lngRows As Integer = 0
        Dim strSQL As String = ""

        Dim intCount As Integer = 0
        Dim blnSuccess As Boolean = True
        Try
            objCnn.ConnectionString = gstrAdminCnn
            objCnn.Open()

            If objCnn.State <> ConnectionState.Open Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection not open: " & Today() & ": " & objCnn.State.ToString)

            End If

        Catch myerror As OleDb.OleDbException
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & myerror.Message)
        Catch myerror As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & myerror.Message)
        Catch ex As Exception
            gclsSLSettings.WriteToLogFile(cintCRITICAL, "Connection exception: " & Today() & ": " & ex.Message)
        End Try

        ' A failed Open was only logged above; the query below then throws on the closed
        ' connection, and the Catch turns that into a False result.
        mstrError = ""
        intCount = 0
        Try
            ' The join keeps only rows whose object has clsid 2 and whose objid matches the item.
            strSQL = "SELECT * FROM seltavo.item I JOIN seltavo.object O on (O.clsid=2 and O.Objid=I.objid) where I.num = @ItemNum "
            objSQLCmd = New SqlClient.SqlCommand(strSQL, objCnn)
            ' Val sends a Double, so the number is matched numerically: "00123" and "123" find the
            ' same item, "123A" looks up 123, and empty text looks up 0.
            objSQLCmd.Parameters.AddWithValue("@ItemNum", Val(pstrNum))
            objSQLDTR = objSQLCmd.ExecuteReader
            Do While objSQLDTR.Read

                ' The existing item object is reused rather than replaced, so every returned row
                ' goes through Fill on the same instance while the count records how many matched.
                If mobjItem Is Nothing Then
                    mobjItem = New clsSLItem

                End If

                mobjItem.Fill(objSQLDTR)
                intCount = intCount + 1
            Loop
            ' The count only chooses the log message; zero, one or several matches all leave
            ' blnSuccess True.
            If intCount = 0 Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "No item found.")

            ElseIf intCount = 1 Then

                gclsSLSettings.WriteToLogFile(cintCRITICAL, "Item loaded.")

            ElseIf intCount > 1 Then

                gclsSLSettings.WriteToLogFile(cintMAJOR, "More than 1 item found.")

            End If

            objSQLDTR.Close()

        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(cintMAJOR, mstrError)
            blnSuccess = False

        End Try

        ' Disposal and close run on every path, including after a failed query, and an exception
        ' here overrides an earlier True with False.
        Try
            objSQLCmd.Dispose()

            objCnn.Close()
            objCnn.Dispose()
            objCnn = Nothing
            Return blnSuccess

        Catch ex As Exception

            mstrError = "Problem finding item. " & ex.Message

            gclsSLSettings.WriteToLogFile(cintMAJOR, mstrError)

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Column names must match seltavo.remoteorderline as loaded by
    ''' clsSLRemoteOrderLines.LoadByOrderID. RemoteOrderOID and LineNum are not copied and keep
    ''' their current values. A DBNull in any listed column cannot convert to String, so the load
    ''' stops there and returns False, with the earlier fields already set.
    ''' </summary>
    Public Function LoadFromDatatable(ByVal pdr As DataRow) As Boolean
        Try
            ' pdr.Item returns Object and each assignment converts it to String implicitly, so
            ' numeric column values arrive as their text form.
            mstrUPC = pdr.Item("UPC")
            mstrCR = pdr.Item("CR")
            mstrPrice = pdr.Item("Price")
            mstrQty = pdr.Item("Qty")
            mstrSign = pdr.Item("Sign")
            mstrUnit = pdr.Item("Unit")
            mstrZeros = pdr.Item("Zeros")


            ' LoadItemByNumber returns False when its item query or closing its connection fails, so
            ' this blocking message box shows only then. Every call runs one item query.
            If LoadItemByNumber(mstrUPC) Then


            Else
                MsgBox("problem loading item")
            End If

            ' True is returned whether or not the item was found or loaded, so it says only that
            ' the seven text fields were copied.
            Return True

        Catch ex As Exception
            mstrError = ex.Message

            Return False

        End Try
    End Function


End Class
