' Reads, deletes and converts remote orders stored in SQL Server tables. Each Get method raises
' blnProcessing and calls a private Load method. That method opens its own connection from
' gstrAdminCnn and fills a fresh DataTable, which a read-only property exposes. Failures are
' reported through strError and the log file rather than the return value. The Delete methods and
' the two converters, CreateSalesOrder and CreateInvAuditBatch, each run their statements in one
' transaction on their own connection and commit only while blnOK stays True. A conversion inserts
' a header that returns its identity, an Object row with that id, and one detail row per line
' whose item is known, then stores the id in the remote order's SalesOrderOID, which moves the
' order from the pending list to the history list. createROfromFile and the createRO/createRC
' helpers build remote orders and lines, from a fixed-width file or from caller values, through
' clsSLRemoteOrder and clsSLRemoteOrderLine.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.DataTable
Public Class clsSLRemoteOrders

#Region "Class Const's and Var's"
    Private Const strcClass As String = "clsSLRemoteOrders"

    ''' <summary>
    ''' Last error text. Loads, deletes and converters clear it before their main work, and their
    ''' catches overwrite it. After a call it therefore holds that call's latest failure, or an
    ''' earlier message when the method did not clear it.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' Busy flag raised by the Get wrappers while a load runs. Their Finally blocks drop it again
    ''' whether the load returns normally or throws.
    ''' </summary>
    Private mblnProcessing As Boolean = False
    ''' <summary>
    ''' Each of these tables is replaced by a new DataTable on every load. A reference a caller took
    ''' earlier from the matching property keeps showing the old rows.
    ''' </summary>
    Private mdtRemoteOrders As New DataTable
    Private mdtROSummary As New DataTable
    Private mdtRemoteOrdersH As New DataTable
    Private mdtRemoteOrderLines As New DataTable
    ''' <summary>
    ''' Read only by sqlCreateSOfromRO to choose a non-zero order status. It keeps its value across
    ''' conversions on the same instance until set again.
    ''' </summary>
    Private mblnOrderedStatus As Boolean = False
    Private mintOrderSource As Short = 2 'Remote
    ''' <summary>
    ''' Reset and recomputed by each sqlCreateSOfromRO call and then read by sqlCreateSOLfromROL,
    ''' which adds a PickedQty column when it is 1. The header text must therefore be built before
    ''' the line texts of the same order.
    ''' </summary>
    Private mintOrderType As Short = 0 'Sales Order
    Private mintOrderStatus As Short = 0 'Sales Order
    ''' <summary>
    ''' Written into every new sales order as DefaultCreditReasonOID.
    ''' </summary>
    Private mintDefaultCreditReasonOID As Integer = 1 'kill vs credit
    ''' <summary>
    ''' These totals go into the sales order header as they stand. No method in this class assigns
    ''' them, so the header gets their declared zero values.
    ''' </summary>
    Private mintTotalLines As Integer = 0
    Private mintTotalQuantity As Integer = 0
    Private mintTotalOrderedQuantity As Integer = 0
    Private mintTotalPickedQuantity As Integer = 0
    Private mintCigaretteQuantity As Integer = 0
    Private mintOtherQuantity As Integer = 0
    Private msngTotalActualCost As Single = 0
    Private msngTotalNetCost As Single = 0
    Private msngTotalPrice As Single = 0
    Private msngTotalDiscount As Single = 0
    Private msngTotalPriceChanges As Single = 0
    Private msngTotalSalesTax As Single = 0
    Private msngTotalCharges As Single = 0
    Private msngTotalRebates As Single = 0
    Private msngTotalOrder As Single = 0
    ''' <summary>
    ''' Status and Type written into every sales order line built by sqlCreateSOLfromROL.
    ''' </summary>
    Private mintSOLStatus As Short = 0
    Private mintSOLType As Short = 0

#End Region

#Region "Properties and Methods"

#Region "Error Handlings"
    Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
#End Region

#Region "Processing"
    Property blnProcessing() As Boolean
        Get
            Return mblnProcessing

        End Get
        Set(ByVal Value As Boolean)
            mblnProcessing = Value
        End Set
    End Property

#End Region

#Region "Order Entry - Create/Update"
    ReadOnly Property dtRemoteOrders() As DataTable
        Get
            Return mdtRemoteOrders
        End Get
    End Property

    ''' <summary>
    ''' Returns True whenever no exception escapes, including when LoadRemoteOrders reports failure.
    ''' Callers tell the cases apart through strError and the rows in dtRemoteOrders.
    ''' </summary>
    Public Function GetRemoteOrders() As Boolean
        Try
            Me.blnProcessing = True

            'get the data
            If LoadRemoteOrders() Then
            Else
                ' Reached when LoadRemoteOrders returns False, after a failed query, load or close.
                gclsSLSettings.WriteToLogFile(1, "***Remote orders: " & Me.dtRemoteOrders.Rows.Count)
            End If

            Me.blnProcessing = False
            Return True
        Catch exError As Exception
            Me.strError = exError.Message
            Me.blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting remote orders: " & Today & ": " & Me.strError)
            Return False
        Finally
            Me.blnProcessing = False
        End Try
    End Function
    ''' <summary>
    ''' Fills mdtRemoteOrders with pending remote orders. Failures when opening, querying or loading
    ''' are logged, leave strError set and return False, as does a failure to close the connection.
    ''' </summary>
    Private Function LoadRemoteOrders() As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim Info As String = ""
        Dim sqlRDR As System.Data.SqlClient.SqlDataReader
        ' Try to open database
        Try
            ' Open failures are swallowed here. A connection that did not open makes ExecuteReader
            ' throw in the next block, and that is where strError is set and the failure is
            ' logged.
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()
            If mFb.State <> ConnectionState.Open Then
            End If

            'Do Nothing
        Catch OleExc As OleDbException
        Catch ex As InvalidExpressionException
        Catch Exc As Exception
        End Try

        Try
            ' Cleared so that the final Return reflects only failures from this query, this load
            ' and this close.
            Me.strError = ""
            'build sql query
            sqlStrd = " select RO.*, isnull( C.Name, '***ERROR') as Customer "
            ' The LEFT JOIN keeps remote orders whose customer number has no Customer row; those
            ' show '***ERROR' as Customer. Only orders not yet converted are listed, in ascending
            ' objid order.
            sqlStrd &= " from seltavo.RemoteOrder RO "
            sqlStrd &= " LEFT JOIN seltavo.Customer C on (c.num = ro.custnum) "
            sqlStrd &= " where ro.SalesOrderOID is null "
            sqlStrd &= " order by RO.objid "

            If sqlStrd.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)

            End If
            sqlCmd = New SqlCommand(sqlStrd, mFb)
            sqlRDR = sqlCmd.ExecuteReader()

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
        End Try

        Try
            ' A new table is created rather than cleared, so columns from an earlier result do not
            ' remain. If the query block failed, sqlRDR was never assigned and this block fails
            ' and logs too.
            If Not mdtRemoteOrders Is Nothing Then
                mdtRemoteOrders = Nothing
                mdtRemoteOrders = New DataTable
            End If
            mdtRemoteOrders.Load(sqlRDR)
            sqlRDR.Close()
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
        End Try

        Try
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing
            ' True only when none of the steps above recorded an error.
            Return Me.strError = ""
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            Return False
        End Try

    End Function
    ReadOnly Property dtROSummary() As DataTable
        Get
            Return mdtROSummary
        End Get
    End Property

    ''' <summary>
    ''' Same wrapper pattern as GetRemoteOrders, with start and end times logged. It returns True
    ''' unless an exception escapes LoadROSummary.
    ''' </summary>
    Public Function GetROSummary() As Boolean
        Try
            Me.blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting remote order summary: " & Now)
            'get the data
            If LoadROSummary() Then
            Else
                gclsSLSettings.WriteToLogFile(1, "***Remote orders: " & Me.dtROSummary.Rows.Count)
            End If
            gclsSLSettings.WriteToLogFile(0, "Remote order summary Complete: " & Now)

            Me.blnProcessing = False
            Return True
        Catch exError As Exception
            Me.strError = exError.Message
            Me.blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting remote order summary: " & Today & ": " & Me.strError)
            Return False
        Finally
            Me.blnProcessing = False
        End Try
    End Function
    Private Function LoadROSummary() As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim Info As String = ""
        Dim sqlRDR As System.Data.SqlClient.SqlDataReader
        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()
            If mFb.State <> ConnectionState.Open Then
            End If

            'Do Nothing
        Catch OleExc As OleDbException
        Catch ex As InvalidExpressionException
        Catch Exc As Exception
        End Try

        Try
            ' Cleared so the return value covers only this call's query, load and close.
            Me.strError = ""
            'build sql query
            sqlStrd = " select Month(so.OrderedDate) as Mnth, case ro.SRNum when '' then ro.custnum else ro.srnum end as Num, " _
                & " count(ro.salesorderoid) as Orders "
            sqlStrd &= " from seltavo.remoteorder RO "
            sqlStrd &= " join seltavo.salesorder SO on (so.objid = ro.SalesOrderOID) "
            ' Year(Now) is spliced in as a number. Only remote orders whose sales order has an
            ' OrderedDate in the current calendar year are counted. The inner join drops remote
            ' orders with no matching SalesOrder row.
            sqlStrd &= " where Year(so.OrderedDate) = " & Year(Now).ToString
            ' Num is the sales rep number, or the customer number when SRNum is the empty string.
            ' A NULL SRNum matches no WHEN and groups under a NULL Num. Example: two March orders
            ' with SRNum '' and CustNum 123 give one row with Mnth 3, Num 123, Orders 2. Rows run
            ' from the latest month down.
            sqlStrd &= " group by Month(so.OrderedDate), case ro.SRNum when '' then ro.custnum else ro.srnum end "
            sqlStrd &= " order by Month(so.OrderedDate) desc, case ro.SRNum when '' then ro.custnum else ro.srnum end "


            If sqlStrd.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)

            End If
            sqlCmd = New SqlCommand(sqlStrd, mFb)
            sqlRDR = sqlCmd.ExecuteReader()

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
        End Try

        Try
            If Not mdtROSummary Is Nothing Then
                mdtROSummary = Nothing
                mdtROSummary = New DataTable
            End If
            mdtROSummary.Load(sqlRDR)
            sqlRDR.Close()
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
        End Try

        Try
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing
            Return Me.strError = ""
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            Return False
        End Try

    End Function
    ReadOnly Property dtRemoteOrdersH() As DataTable
        Get
            Return mdtRemoteOrdersH
        End Get
    End Property
    ''' <summary>
    ''' Same wrapper pattern as GetRemoteOrders, filling dtRemoteOrdersH instead.
    ''' </summary>
    Public Function GetHistoryRemoteOrders() As Boolean
        Try
            Me.blnProcessing = True

            'get the data
            If LoadHistoryRemoteOrders() Then
            Else
                gclsSLSettings.WriteToLogFile(1, "***Remote orders: " & Me.dtRemoteOrdersH.Rows.Count)
            End If

            Me.blnProcessing = False
            Return True
        Catch exError As Exception
            Me.strError = exError.Message
            Me.blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting remote orders: " & Today & ": " & Me.strError)
            Return False
        Finally
            Me.blnProcessing = False
        End Try
    End Function
    ''' <summary>
    ''' Fills mdtRemoteOrdersH with converted remote orders, newest first. Failures are logged and
    ''' return False, as in LoadRemoteOrders.
    ''' </summary>
    Private Function LoadHistoryRemoteOrders() As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim Info As String = ""
        Dim sqlRDR As System.Data.SqlClient.SqlDataReader
        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()
            If mFb.State <> ConnectionState.Open Then
            End If

            'Do Nothing
        Catch OleExc As OleDbException
        Catch ex As InvalidExpressionException
        Catch Exc As Exception
        End Try

        Try
            Me.strError = ""
            'build sql query
            sqlStrd = " select RO.*, isnull( C.Name, '***ERROR') as Customer "
            sqlStrd &= " from seltavo.RemoteOrder RO "
            sqlStrd &= " LEFT JOIN seltavo.Customer C on (c.num = ro.custnum) "
            ' A positive SalesOrderOID marks orders that sqlUpdateRO has linked during
            ' CreateSalesOrder or CreateInvAuditBatch. The pending query uses the opposite test,
            ' IS NULL.
            sqlStrd &= " where ro.SalesOrderOID > 0 "
            sqlStrd &= " order by RO.objid desc "

            If sqlStrd.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)

            End If
            sqlCmd = New SqlCommand(sqlStrd, mFb)
            sqlRDR = sqlCmd.ExecuteReader()

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
        End Try

        Try
            If Not mdtRemoteOrdersH Is Nothing Then
                mdtRemoteOrdersH = Nothing
                mdtRemoteOrdersH = New DataTable
            End If
            mdtRemoteOrdersH.Load(sqlRDR)
            sqlRDR.Close()
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
        End Try

        Try
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing
            Return Me.strError = ""
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            Return False
        End Try

    End Function
    ReadOnly Property dtRemoteOrderLines() As DataTable
        Get
            Return mdtRemoteOrderLines
        End Get
    End Property
    ''' <summary>
    ''' Loads the lines of the order whose id is given as text. Like the other wrappers it returns
    ''' True unless an exception escapes.
    ''' </summary>
    Public Function GetRemoteOrderLines(ByVal pstrROoid As String) As Boolean
        Try
            Me.blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting remote order Lines: " & Now)
            'get the data
            If LoadRemoteOrderLines(pstrROoid) Then
            Else
                gclsSLSettings.WriteToLogFile(1, "***Remote order Lines: " & Me.dtRemoteOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Remote order Lines Complete: " & Now)

            Me.blnProcessing = False
            Return True
        Catch exError As Exception
            Me.strError = exError.Message
            Me.blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting remote order Lines: " & Today & ": " & Me.strError)
            Return False
        Finally
            Me.blnProcessing = False
        End Try
    End Function
    ''' <summary>
    ''' Fills mdtRemoteOrderLines with the lines of one remote order in LineNum order. Failures are
    ''' logged and return False.
    ''' </summary>
    Private Function LoadRemoteOrderLines(ByVal pstrROoid As String) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim Info As String = ""
        Dim sqlRDR As System.Data.SqlClient.SqlDataReader
        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()
            If mFb.State <> ConnectionState.Open Then
            End If

            'Do Nothing
        Catch OleExc As OleDbException
        Catch ex As InvalidExpressionException
        Catch Exc As Exception
        End Try

        Try
            Me.strError = ""
            'build sql query
            sqlStrd = " select * "
            sqlStrd &= " from seltavo.RemoteOrderLine ROL "
            ' The order id is bound as a parameter rather than spliced into the text. AddWithValue
            ' types it from the String argument, and the server compares it with RemoteOrderOID.
            sqlStrd &= " where ROL.RemoteOrderOID = @ROoid "
            sqlStrd &= " order by ROL.linenum "

            If sqlStrd.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)

            End If
            sqlCmd = New SqlCommand(sqlStrd, mFb)
            sqlCmd.Parameters.AddWithValue("@ROoid", pstrROoid)
            sqlRDR = sqlCmd.ExecuteReader()

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & Me.strError)
        End Try

        Try
            If Not mdtRemoteOrderLines Is Nothing Then
                mdtRemoteOrderLines = Nothing
                mdtRemoteOrderLines = New DataTable
            End If
            mdtRemoteOrderLines.Load(sqlRDR)
            sqlRDR.Close()
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & Me.strError)
        End Try

        Try
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing
            Return Me.strError = ""
        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & Me.strError)
            Return False
        End Try

    End Function

    Private Function getRemoteOrderDeleteSQL() As String
        Dim strRet As String = ""

        Try
            strRet = " DELETE From seltavo.RemoteOrder WHERE [ObjID]= @ObjID "

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Get SQL-Remote Order Delete Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    ''' <summary>
    ''' Binds the order id as an Int64 value. It returns False, with strError set, only if adding
    ''' the parameter throws. DeleteRemoteOrder logs that and still runs the command, which then
    ''' fails on the unbound name and is rolled back.
    ''' </summary>
    Private Function setRemoteOrderDeleteParameters(ByRef psqlCMD As SqlCommand, ByVal plngROoid As Int64) As Boolean
        Try
            psqlCMD.Parameters.AddWithValue("@ObjID", plngROoid)

            Return True

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "setRemoteOrderDeleteParameters: : " & Me.strError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes every line of one remote order. It differs from getRemoteOrderLineDeleteSQL only by
    ''' lacking the LineNum condition.
    ''' </summary>
    Private Function getRemoteOrderLinesDeleteSQL() As String
        Dim strRet As String = ""

        Try
            strRet = " DELETE From seltavo.RemoteOrderLine WHERE "
            strRet &= " [RemoteOrderOID] = @ObjID "

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Get SQL-Remote Order Line Delete Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    ''' <summary>
    ''' Deletes one line matched by order id and LineNum. createROfromFile numbers these from 1 for
    ''' each order, and createROL stores the number its caller passes.
    ''' </summary>
    Private Function getRemoteOrderLineDeleteSQL() As String
        Dim strRet As String = ""

        Try
            strRet = " DELETE From seltavo.RemoteOrderLine WHERE "
            strRet &= " [RemoteOrderOID] = @ObjID and "
            strRet &= " [LineNum] = @LineNum "


            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Get SQL-Remote Order Line Delete Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    Private Function setRemoteOrderLinesDeleteParameters(ByRef psqlCMD As SqlCommand, ByVal plngROoid As Int64) As Boolean
        Try
            psqlCMD.Parameters.AddWithValue("@ObjID", plngROoid)

            Return True

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "setRemoteOrderDeleteParameters: : " & Me.strError)
            Return False
        End Try

    End Function
    Private Function setRemoteOrderLineDeleteParameters(ByRef psqlCMD As SqlCommand, ByVal plngROoid As Int64, plngROLnum As Int64) As Boolean
        Try
            psqlCMD.Parameters.AddWithValue("@ObjID", plngROoid)
            psqlCMD.Parameters.AddWithValue("@LineNum", plngROLnum)

            Return True

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "setRemoteOrderDeleteParameters: : " & Me.strError)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Matches on the UPC column alone, with no order condition. It removes that item from the
    ''' lines of every remote order, pending or converted.
    ''' </summary>
    Private Function getRemoteOrderItemDeleteSQL() As String
        Dim strRet As String = ""

        Try
            strRet = " DELETE From seltavo.RemoteOrderLine WHERE "
            strRet &= " [UPC] = @ItemNum "


            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Get SQL-Remote Order Line Delete Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    Private Function setRemoteOrderItemDeleteParameters(ByRef psqlCMD As SqlCommand, ByVal pstrItemNum As String) As Boolean
        Try
            psqlCMD.Parameters.AddWithValue("@ItemNum", pstrItemNum)

            Return True

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "setRemoteOrderItemDeleteParameters: : " & Me.strError)
            Return False
        End Try

    End Function
    Private Function getRemoteOrderCustDeleteSQL() As String
        Dim strRet As String = ""

        Try
            strRet = " DELETE From seltavo.RemoteOrder WHERE "
            strRet &= " [CustNum] = @CustNum and SalesOrderOID is null "

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "Get SQL-Remote Order Customer Delete Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    Private Function setRemoteOrderCustDeleteParameters(ByRef psqlCMD As SqlCommand, ByVal pstrCustNum As String) As Boolean
        Try
            psqlCMD.Parameters.AddWithValue("@CustNum", pstrCustNum)

            Return True

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "setRemoteOrderCustDeleteParameters: : " & Me.strError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes one remote order header and then its lines inside one transaction. A missing header
    ''' sets blnOK False but, unlike a negative count or an exception, does not jump to Finished.
    ''' The lines delete still runs and is rolled back with it. Example: id 57 with no header row
    ''' logs "doesn't exist", deletes nothing that survives, and returns False.
    ''' </summary>
    Public Function DeleteRemoteOrder(ByVal plngROoid As Int64) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlCmd2 As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim intLines As Int32 = 0
        Dim blnOK As Boolean = True


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        ' A connection that failed to open returns False before the transaction.
        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = getRemoteOrderDeleteSQL()
            sqlCmd = New SqlCommand(sqlStrd, mFb)

            If Not setRemoteOrderDeleteParameters(sqlCmd, plngROoid) Then
                gclsSLSettings.WriteToLogFile(2, "Problem with RO Delete parameters: ")
            End If

            ' SqlClient requires every command on a connection with an open local transaction to
            ' carry that transaction, otherwise ExecuteNonQuery throws.
            sqlCmd.Transaction = sqlTrans
            intLines = sqlCmd.ExecuteNonQuery()
            ' ExecuteNonQuery returns the number of rows affected. The final Else covers a
            ' negative result, which it gives when no row count is reported.
            If intLines = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO " & plngROoid)
            ElseIf intLines > 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted All RO's for " & plngROoid)
            ElseIf intLines = 0 Then
                mstrError = "Could not delete, order " & plngROoid & " doesn't exist."
                gclsSLSettings.WriteToLogFile(2, mstrError)
                blnOK = False
            Else
                mstrError = "Problem deleting RO " & plngROoid
                gclsSLSettings.WriteToLogFile(2, mstrError)
                blnOK = False
                GoTo Finished
            End If

        Catch exError As Exception
            mstrError = "Problem deleting RO " & plngROoid
            gclsSLSettings.WriteToLogFile(2, mstrError)
            blnOK = False
            GoTo Finished
        End Try
        Try

            sqlStrd = getRemoteOrderLinesDeleteSQL()
            sqlCmd2 = New SqlCommand(sqlStrd, mFb)

            If Not setRemoteOrderLinesDeleteParameters(sqlCmd2, plngROoid) Then
                gclsSLSettings.WriteToLogFile(2, "Problem with RO Lines Delete parameters: ")
            End If

            sqlCmd2.Transaction = sqlTrans
            intLines = sqlCmd2.ExecuteNonQuery()
            ' Zero lines is accepted because an order may have none. Only an exception or a
            ' negative count fails this step.
            If intLines = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO Lines : " & plngROoid)
            ElseIf intLines > 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO Lines : " & plngROoid)
            ElseIf intLines = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No RO Lines exist for " & plngROoid)
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem deleting RO Lines " & plngROoid)
                blnOK = False
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem deleting RO Lines " & plngROoid)
            blnOK = False
        End Try

Finished:
        ' Commits only when every step kept blnOK True. Otherwise the header and line deletes are
        ' undone together.
        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        ' Commit or rollback has already run, so a False from this catch does not undo a committed
        ' delete.
        Try
            sqlCmd.Dispose()
            sqlCmd2.Dispose()
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem deleting RO" & exError.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes a single line in its own transaction. Zero matching rows is logged and still
    ''' committed as success, so a line number that does not exist returns True.
    ''' </summary>
    Public Function DeleteRemoteOrderLine(ByVal plngROoid As Int64, ByVal plngROLoid As Int64) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlCmd2 As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim intLines As Int32 = 0
        Dim blnOK As Boolean = True


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = getRemoteOrderLineDeleteSQL()
            sqlCmd2 = New SqlCommand(sqlStrd, mFb)

            If Not setRemoteOrderLineDeleteParameters(sqlCmd2, plngROoid, plngROLoid) Then
                gclsSLSettings.WriteToLogFile(2, "Problem with RO Lines Delete parameters: ")
            End If

            sqlCmd2.Transaction = sqlTrans
            intLines = sqlCmd2.ExecuteNonQuery()
            If intLines = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO Lines : " & plngROoid)
            ElseIf intLines > 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO Lines : " & plngROoid)
            ElseIf intLines = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No RO Lines exist for " & plngROoid)
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem deleting RO Lines " & plngROoid)
                blnOK = False
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem deleting RO Lines " & plngROoid)
            blnOK = False
        End Try


        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        Try
            sqlCmd.Dispose()
            sqlCmd2.Dispose()
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem deleting RO" & exError.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes matching lines across all remote orders in one statement. Any non-negative count
    ''' commits and returns True, including zero when no line carries the item.
    ''' </summary>
    Public Function DeleteRemoteOrderItem(ByVal pstrItemNum As String) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlCmd2 As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim intLines As Int32 = 0
        Dim blnOK As Boolean = True


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = getRemoteOrderItemDeleteSQL()
            sqlCmd2 = New SqlCommand(sqlStrd, mFb)

            If Not setRemoteOrderItemDeleteParameters(sqlCmd2, pstrItemNum) Then
                gclsSLSettings.WriteToLogFile(2, "Problem with RO Lines Delete parameters: ")
            End If

            sqlCmd2.Transaction = sqlTrans
            intLines = sqlCmd2.ExecuteNonQuery()
            If intLines = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO item : " & pstrItemNum)
            ElseIf intLines > 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO items : " & pstrItemNum)
            ElseIf intLines = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No RO item exist for " & pstrItemNum)
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem deleting RO item " & pstrItemNum)
                blnOK = False
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem deleting RO item " & pstrItemNum)
            blnOK = False
        End Try


        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        Try
            sqlCmd.Dispose()
            sqlCmd2.Dispose()
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem deleting RO" & exError.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes only pending remote orders (SalesOrderOID is null) for the customer, and keeps
    ''' orders already converted. The statement touches seltavo.RemoteOrder only.
    ''' </summary>
    Public Function DeleteRemoteOrderCustomer(ByVal pstrCustNum As String) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlCmd2 As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim intLines As Int32 = 0
        Dim blnOK As Boolean = True


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = getRemoteOrderCustDeleteSQL()
            sqlCmd2 = New SqlCommand(sqlStrd, mFb)

            If Not setRemoteOrderCustDeleteParameters(sqlCmd2, pstrCustNum) Then
                gclsSLSettings.WriteToLogFile(2, "Problem with RO Lines Delete parameters: ")
            End If

            sqlCmd2.Transaction = sqlTrans
            intLines = sqlCmd2.ExecuteNonQuery()
            ' Any non-negative count commits, so a customer with no pending orders still returns
            ' True.
            If intLines = 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO customer : " & pstrCustNum)
            ElseIf intLines > 1 Then
                gclsSLSettings.WriteToLogFile(1, "Deleted RO customers : " & pstrCustNum)
            ElseIf intLines = 0 Then
                gclsSLSettings.WriteToLogFile(1, "No RO customer exist for " & pstrCustNum)
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem deleting RO customer " & pstrCustNum)
                blnOK = False
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem deleting RO customer " & pstrCustNum)
            blnOK = False
        End Try


        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        Try
            sqlCmd.Dispose()
            sqlCmd2.Dispose()
            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem deleting RO" & exError.Message
            Return False
        End Try

    End Function


#Region "File for Remote Import"
    Public Function createROfromFile(ByVal pstrPathFile As String) As Boolean
        Dim objStream As StreamReader
        Dim strRecord As String, strLine As String, strLineText As String, strErr As String
        Dim intROid As Int32 = 0
        Dim objRO As clsSLRemoteOrder
        Dim intROL As Integer = 0
        Dim objROL As clsSLRemoteOrderLine
        Try
            strErr = ""
            strLine = ""
            strLineText = ""
            strRecord = ""
            objRO = New clsSLRemoteOrder
            intROL = 0
            If Not System.IO.File.Exists(pstrPathFile) Then
                Throw New System.Exception("*** File doesn't exist: " & pstrPathFile)
            End If
            Try
                objStream = System.IO.File.OpenText(pstrPathFile)
            Catch exError As Exception
                Throw New System.Exception("*** Couldn't open: " & exError.Message)
            End Try
            ' Peek returns -1 at the end of the stream, so the loop also handles a last line
            ' without a trailing newline.
            Do While objStream.Peek <> -1
                strLineText = objStream.ReadLine
                Try
                    ' An empty line throws here and the inner catch skips it. Record types are
                    ' compared case-sensitively, so a lower-case h falls to Case Else.
                    strRecord = strLineText.Substring(0, 1)
                    Select Case strRecord
                        Case "H"
                            'read object record
                            'create new CR & record - if no line items - delete record
                            strLine &= "Create New Order..." & strLineText & vbNewLine
                            If Not objRO Is Nothing Then objRO = Nothing
                            objRO = New clsSLRemoteOrder
                            ' Cleared first, so the items after a header that cannot be read or
                            ' created are not added to the previous order.
                            intROid = 0
                            ' Header layout by zero-based position: SR number 1-6, zeros 7-8,
                            ' customer 9-14, ship-to 15-16, message 17-39, created 40-45, route
                            ' 46-51, PO 52-73, source 74. A header shorter than 75 characters
                            ' throws before CreateRemoteOrder, so no order is created and intROid
                            ' stays 0.
                            objRO.strRCVSRNum = strLineText.Substring(1, 6)
                            objRO.strRCVZeros = strLineText.Substring(7, 2)
                            objRO.strRCVCustNum = strLineText.Substring(9, 6)
                            If objRO.strRCVCustNum <> Val(objRO.strRCVCustNum) Then objRO.strRCVCustNum = Val(objRO.strRCVCustNum)
                            objRO.strRCVShipTo = strLineText.Substring(15, 2)
                            objRO.strRCVMessage = strLineText.Substring(17, 23)
                            objRO.strRCVCreated = strLineText.Substring(40, 6)
                            objRO.strRCVRoute = strLineText.Substring(46, 6)
                            objRO.strRCVPO = strLineText.Substring(52, 22)
                            objRO.strRCVSource = strLineText.Substring(74, 1)
                            ' The id CreateRemoteOrder returns becomes the RemoteOrderOID of the
                            ' following item lines, and the line counter restarts at 0 for the new
                            ' order.
                            intROid = objRO.CreateRemoteOrder
                            intROL = 0
                        Case "I"
                            'read item record
                            'add CR & line item
                            If objRO.objLines Is Nothing Then objRO.objLines = New clsSLRemoteOrderLines
                            objROL = New clsSLRemoteOrderLine
                            objROL.intRemoteOrderOID = intROid
                            ' The 13-character UPC field is trimmed, and a value longer than 6
                            ' characters is rejected before a line number is taken. Example: a
                            ' field holding 12345 padded with blanks trims to 5 characters and is
                            ' kept, while a full 13-digit code is skipped.
                            If strLineText.Substring(1, 13).Trim.Length > 6 Then
                                strLine &= "...Invalid Item: " & strLineText.Substring(1, 13) & vbNewLine
                                Continue Do
                            Else
                                intROL = intROL + 1
                                objROL.intLineNum = intROL
                                ' Item layout by zero-based position: UPC 1-13, quantity 14-16,
                                ' sign 17, unit 18, zeros 19-20, price 21-25, CR flag 26, so an
                                ' item line needs 27 characters. A shorter line that passed the
                                ' UPC check throws after intROL was incremented, which leaves a
                                ' gap in that order's line numbers.
                                objROL.strUPC = strLineText.Substring(1, 13)
                                objROL.strQty = strLineText.Substring(14, 3)
                                objROL.strSign = strLineText.Substring(17, 1)
                                objROL.strUnit = strLineText.Substring(18, 1)
                                objROL.strZeros = strLineText.Substring(19, 2)
                                objROL.strPrice = strLineText.Substring(21, 5)
                                objROL.strCR = strLineText.Substring(26, 1)
                                ' Each line is written as soon as it is read. An error later in
                                ' the file leaves earlier orders and lines in the database.
                                objROL.CreateRemoteOrderLine()
                                strLine &= "Add Lines to last order..." & strLineText & vbNewLine
                                Continue Do
                            End If
                        Case Else
                            strLine &= "...Invalid Line: " & strLineText & vbNewLine
                    End Select

                Catch exError As Exception
                End Try
            Loop

            objStream.Close()


            Return True
        Catch exError As Exception
            mstrError = exError.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates one empty remote order for a customer with fixed header values. Returns the id from
    ''' CreateRemoteOrder, or 0 with mstrError set if anything throws. Lines are added afterwards
    ''' through createROL with this id.
    ''' </summary>
    Public Function createROforCustomer(ByVal pstrCustNum As String) As Integer
        Dim objRO As clsSLRemoteOrder
        Dim intROid As Int32 = 0

        Try
            objRO = New clsSLRemoteOrder
            If Not objRO Is Nothing Then objRO = Nothing
            objRO = New clsSLRemoteOrder
            objRO.strRCVSRNum = ""
            objRO.strRCVZeros = "00"
            objRO.strRCVCustNum = pstrCustNum
            If objRO.strRCVCustNum <> Val(objRO.strRCVCustNum) Then objRO.strRCVCustNum = Val(objRO.strRCVCustNum)
            objRO.strRCVShipTo = ""
            objRO.strRCVMessage = "Imported "
            ' Today.Date.ToString gives the date as text in the current culture, not the
            ' six-character field a file header supplies.
            objRO.strRCVCreated = Today.Date.ToString
            objRO.strRCVRoute = ""
            objRO.strRCVPO = ""
            objRO.strRCVSource = "S" 'WelvaZo
            intROid = objRO.CreateRemoteOrder
            objRO = Nothing

            Return intROid
        Catch exError As Exception
            mstrError = exError.Message
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds one line to an existing remote order. The quantity passes through Val, so '012' becomes
    ''' '12' and 'abc' becomes '0'. The sign is '+' only for a positive quantity, so zero and
    ''' negative quantities get '-'. Returns False with mstrError set if any step throws.
    ''' </summary>
    Public Function createROL(ByVal pintROid As Integer, ByVal pintLine As Integer, ByVal pstrItemNum As String, ByVal pstrUPC As String, ByVal pstrUnit As String, ByVal pstrQty As String) As Boolean
        Dim objCRL As clsSLRemoteOrderLine

        Try
            objCRL = New clsSLRemoteOrderLine
            objCRL.intRemoteOrderOID = pintROid
            ' The line number is stored as given, so the caller is responsible for numbering.
            ' DeleteRemoteOrderLine later matches on this number.
            objCRL.intLineNum = pintLine
            objCRL.strUPC = pstrItemNum
            objCRL.strQty = Val(pstrQty).ToString
            If Val(pstrQty) > 0 Then
                objCRL.strSign = "+"
            Else
                objCRL.strSign = "-"
            End If
            objCRL.strUnit = pstrUnit
            objCRL.strZeros = "00"
            objCRL.strPrice = ""
            objCRL.strCR = ""
            objCRL.CreateRemoteOrderLine()
            objCRL = Nothing
            Return True
        Catch exError As Exception
            mstrError = exError.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same as createROforCustomer except for the route 'CR'. sqlCreateSOfromRO turns that route
    ''' into order type 1, and sqlCreateSOLfromROL then fills PickedQty on each line.
    ''' </summary>
    Public Function createRCforCustomer(ByVal pstrCustNum As String) As Integer
        Dim objRO As clsSLRemoteOrder
        Dim intROid As Int32 = 0

        Try
            objRO = New clsSLRemoteOrder
            If Not objRO Is Nothing Then objRO = Nothing
            objRO = New clsSLRemoteOrder
            objRO.strRCVSRNum = ""
            objRO.strRCVZeros = "00"
            objRO.strRCVCustNum = pstrCustNum
            If objRO.strRCVCustNum <> Val(objRO.strRCVCustNum) Then objRO.strRCVCustNum = Val(objRO.strRCVCustNum)
            objRO.strRCVShipTo = ""
            objRO.strRCVMessage = "Imported "
            objRO.strRCVCreated = Today.Date.ToString
            objRO.strRCVRoute = "CR"
            objRO.strRCVPO = ""
            objRO.strRCVSource = "S" 'WelvaZo
            intROid = objRO.CreateRemoteOrder
            objRO = Nothing

            Return intROid
        Catch exError As Exception
            mstrError = exError.Message
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Builds the line exactly as createROL does. Whether it becomes a type-1 sales order line
    ''' depends only on the header made by createRCforCustomer.
    ''' </summary>
    Public Function createRCL(ByVal pintROid As Integer, ByVal pintLine As Integer, ByVal pstrItemNum As String, ByVal pstrUPC As String, ByVal pstrUnit As String, ByVal pstrQty As String) As Boolean
        Dim objCRL As clsSLRemoteOrderLine

        Try
            objCRL = New clsSLRemoteOrderLine
            objCRL.intRemoteOrderOID = pintROid
            objCRL.intLineNum = pintLine
            objCRL.strUPC = pstrItemNum
            objCRL.strQty = Val(pstrQty).ToString
            If Val(pstrQty) > 0 Then
                objCRL.strSign = "+"
            Else
                objCRL.strSign = "-"
            End If
            objCRL.strUnit = pstrUnit
            objCRL.strZeros = "00"
            objCRL.strPrice = ""
            objCRL.strCR = ""
            objCRL.CreateRemoteOrderLine()
            objCRL = Nothing
            Return True
        Catch exError As Exception
            mstrError = exError.Message
            Return False
        End Try
    End Function
#End Region

#Region "Import/Inv Audit Batch"
    ''' <summary>
    ''' Turns a remote order into an inventory audit batch in one transaction. It inserts the batch
    ''' and reads its identity, swaps the temporary BatchID for that identity, adds the Object row,
    ''' inserts one detail per line with a known item, and finally marks the remote order with the
    ''' batch id. A failed load of the order or its lines only shows a message box, and the work
    ''' goes on with whatever the objects hold.
    ''' </summary>
    Public Function CreateInvAuditBatch(ByRef pintROoid As Integer) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmdIB As New SqlCommand
        Dim sqlCmdBD As New SqlCommand
        Dim sqlCmdSO As New SqlCommand
        Dim sqlCmdSOL As New SqlCommand
        Dim sqlCmdRO As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim blnOK As Boolean = True
        Dim sqlRDR As SqlDataReader
        Dim intLines As Int32 = 0
        Dim intObjID As Int32 = -1
        Dim objARO As clsSLRemoteOrder
        Dim objTARO As clsSLRemoteOrderLine
        Dim objAROL As clsSLRemoteOrderLines
        Dim intSOL As Integer = 0

        intLines = 0
        blnOK = True
        intObjID = -1

        objARO = New clsSLRemoteOrder
        ' Both loads use pintROoid. sqlUpdateBatchID later searches for the BatchID built from
        ' objARO.intOrderID, so the two must be equal for the swap to find the row.
        If objARO.LoadByOrderID(pintROoid) Then
            'just logging the info
        Else
            MsgBox("Failed to load order " & pintROoid)
        End If

        objAROL = New clsSLRemoteOrderLines
        If objAROL.LoadByOrderID(pintROoid) Then
            'just logging the info
        Else
            MsgBox("Failed to load lines ")
        End If


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        ' A connection that failed to open above returns False here.
        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = sqlCreateInvfromRO(objARO)
            sqlCmdSO = New SqlCommand(sqlStrd, mFb)
            sqlCmdSO.Transaction = sqlTrans
            ' The batch text ends in SELECT @@IDENTITY, so the reader yields the new key. If no
            ' row comes back, intObjID stays -1, the check below throws, and the transaction is
            ' rolled back.
            sqlRDR = sqlCmdSO.ExecuteReader
            While sqlRDR.Read
                intObjID = sqlRDR(0)
            End While
            sqlRDR.Close()

            If intObjID > 0 Then
                'continue
            Else
                Throw New Exception("couldn't create audit batch " & intObjID.ToString)
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding audit batch")
            blnOK = False
            GoTo Finished
        End Try

        Try

            ' A zero or negative row count here is only logged, and the batch continues with its
            ' temporary BatchID. Only an exception rolls back this step.
            sqlStrd = sqlUpdateBatchID(pintROoid, intObjID)
            sqlCmdIB = New SqlCommand(sqlStrd, mFb)
            sqlCmdIB.Transaction = sqlTrans
            intLines = sqlCmdIB.ExecuteNonQuery()
            If intLines = 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added so object ")
            ElseIf intLines > 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added All so object's")
            ElseIf intLines = 0 Then

                gclsSLSettings.WriteToLogFile(1, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
            End If
        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding so object")
            blnOK = False
            GoTo Finished
        End Try

        Try

            ' The Object row takes class 39 and the batch identity as its ObjID, as
            ' sqlCreateObject requires.
            sqlStrd = sqlCreateObject(39, intObjID)
            sqlCmdBD = New SqlCommand(sqlStrd, mFb)
            sqlCmdBD.Transaction = sqlTrans
            intLines = sqlCmdBD.ExecuteNonQuery()
            If intLines = 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added so object ")
            ElseIf intLines > 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added All so object's")
            ElseIf intLines = 0 Then

                gclsSLSettings.WriteToLogFile(1, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                blnOK = False
                GoTo Finished
            End If
        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding inv batch object")
            blnOK = False
            GoTo Finished
        End Try

        Try
            Dim intCount As Integer = 0
            Dim intLinecount As Integer = 0
            For intSOL = 0 To objAROL.intCount - 1
                objTARO = objAROL.objLine(intSOL)
                ' A line without a resolved item is logged with the batch id and UPC and then
                ' skipped. It does not fail the batch.
                If objTARO.objItem Is Nothing Then
                    gclsSLSettings.WriteToLogFile(1, "*** item not found: " & intObjID & "-" & objTARO.strUPC)
                    intCount = intCount + 1
                    Continue For
                End If
                intLinecount = intSOL + 1
                sqlStrd = sqlCreateInvLinefromROL(objTARO, intObjID, intLinecount)
                sqlCmdSOL = New SqlCommand(sqlStrd, mFb)
                sqlCmdSOL.Transaction = sqlTrans
                intLines = sqlCmdSOL.ExecuteNonQuery()
                If intLines = 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added RO Lines " & objTARO.strUPC & " Line: " & intSOL.ToString)
                ElseIf intLines > 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added All RO Lines's for " & objTARO.strUPC & " Line: " & intSOL.ToString)
                ElseIf intLines = 0 Then
                    gclsSLSettings.WriteToLogFile(1, "No RO Lines exist for " & objTARO.strUPC & " Line: " & intSOL.ToString)
                Else
                    gclsSLSettings.WriteToLogFile(2, "Problem Adding RO Lines " & objTARO.strUPC & " Line: " & intSOL.ToString)
                    blnOK = False
                    GoTo Finished
                End If

            Next
        Catch exError As Exception
            ' An exception while inserting details rolls back the whole batch without writing a
            ' log entry.
            blnOK = False
            GoTo Finished
        End Try


        Try

            ' Writes the batch id into SalesOrderOID, which moves the order from the pending list
            ' to the history list. A zero count is only logged and still commits, which leaves the
            ' order pending.
            sqlStrd = sqlUpdateRO(pintROoid, intObjID)
            sqlCmdRO = New SqlCommand(sqlStrd, mFb)
            sqlCmdRO.Transaction = sqlTrans
            intLines = sqlCmdRO.ExecuteNonQuery()
            If intLines = 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added so object ")
            ElseIf intLines > 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added All so object's")
            ElseIf intLines = 0 Then

                gclsSLSettings.WriteToLogFile(1, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                blnOK = False
            End If
        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding so object")
            blnOK = False
        End Try
Finished:
        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        ' Disposal and close come after commit or rollback, so a False from this catch does not
        ' undo a committed batch.
        Try
            sqlCmdSO.Dispose()
            sqlCmdSOL.Dispose()
            sqlCmdRO.Dispose()
            sqlCmdIB.Dispose()

            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem adding sO" & exError.Message
            Return False
        End Try

    End Function

    Private Function sqlCreateInvfromRO(ByVal pobjRO As clsSLRemoteOrder) As String
        Dim strRet As String = ""

        Try
            strRet = " SET NOCOUNT ON "
            strRet &= " INSERT INTO [seltavo].[InvBatch] "
            strRet &= " ([BatchID]"
            strRet &= " ,[BatchStatus]"
            strRet &= " ,[VendorOID]"
            strRet &= " ,[BatchType]"
            strRet &= " ,[BatchDate]"
            strRet &= " ,[BatchDesc]"
            strRet &= " ,[DefaultInvTranReasonOID]"
            strRet &= " ,[SystemUserOID]"
            strRet &= " ,[SystemLineTotal]"
            strRet &= " ,[SystemItemTotal]"
            strRet &= " ,[CountingBy]"
            strRet &= " ,[CountingThe]"
            strRet &= " ,[SortBy]"
            strRet &= " ,[AuditDetailsCreated]"
            strRet &= " ,[DefaultTaxStampOID]"
            strRet &= " ,[NegInvOnly])"
            strRet &= "  VALUES "
            strRet &= " ( 9999" & pobjRO.intOrderID.ToString
            strRet &= " , 2"
            strRet &= " , -1"
            strRet &= " , 3"
            strRet &= " , getDate() "
            strRet &= " , 'DE Retail Batch' "
            strRet &= " , -1 "
            strRet &= " , 1 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 2 "
            strRet &= " , 2 "
            strRet &= " , 1 "
            strRet &= " , 1 "
            strRet &= " , 1 "
            strRet &= " , 0 ) "
            strRet &= " SELECT @@IDENTITY SET NOCOUNT ON "

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateInvfromRO add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the temporary id the same way, so pintROoid 42 matches BatchID 999942. An older
    ''' batch still carrying that temporary id is renamed too, and the caller logs that as more than
    ''' one row.
    ''' </summary>
    Private Function sqlUpdateBatchID(ByVal pintROoid As Integer, pintObjID As Integer) As String
        Dim strRet As String = ""

        Try
            strRet = " Update [seltavo].[InvBatch] set BatchID = " & pintObjID.ToString & " where BatchID = 9999" & pintROoid.ToString

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlUpdateBatchID add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    Private Function sqlCreateInvLinefromROL(ByVal pobjLine As clsSLRemoteOrderLine, ByVal pintOrderID As Integer, ByVal pintLine As Integer) As String
        Dim strRet As String = ""

        Try
            strRet = " SET NOCOUNT OFF "
            strRet &= " INSERT INTO [seltavo].[InvBatchDetail]"
            strRet &= " ([BatchOID]"
            strRet &= " ,[LineNum]"
            strRet &= " ,[SubLineNum]"
            strRet &= " ,[Status]"
            strRet &= " ,[ItemOID]"
            ' A unit of "0", blank or empty takes the quantity column from the item's standard
            ' selling unit, 1 to 4. Units "1" to "4" name the column directly, so unit "2" fills
            ' Unit2Qty.
            Select Case pobjLine.strUnit
                Case "0", " ", ""
                    Select Case pobjLine.objItem.intStdSellUnit
                        Case 1
                            strRet &= " ,[Unit1Qty]"
                        Case 2
                            strRet &= " ,[Unit2Qty]"
                        Case 3
                            strRet &= " ,[Unit3Qty]"
                        Case 4
                            strRet &= " ,[Unit4Qty]"
                        Case Else
                    End Select
                Case "1"
                    strRet &= " ,[Unit1Qty]"
                Case "2"
                    strRet &= " ,[Unit2Qty]"
                Case "3"
                    strRet &= " ,[Unit3Qty]"
                Case "4"
                    strRet &= " ,[Unit4Qty]"
            End Select
            strRet &= " ,[InvTranReasonOID]"
            strRet &= " ,[TaxStampOID])"
            strRet &= " VALUES"
            strRet &= " ( " & pintOrderID.ToString
            strRet &= " , " & pintLine.ToString
            strRet &= " , 0 "
            strRet &= " , 2 "
            Try
                strRet &= " , " & pobjLine.objItem.intObjID
            Catch exError As Exception
                MsgBox("problem with line " & pintLine)
            End Try
            ' Val reads leading digits and skips blanks, so a file quantity of ' 12' or '012' is
            ' written as 12.
            strRet &= " , " & Val(pobjLine.strQty)
            strRet &= " , -1 "
            strRet &= " , 1 )"
            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateInvLinefromROL add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function

#End Region

#Region "Sales Order/Transaction - Create"
    ''' <summary>
    ''' Must be set before CreateSalesOrder to get a non-zero status. It stays set for later
    ''' conversions on the same instance.
    ''' </summary>
    Property blnOrderedStatus() As Boolean
        Get
            Return mblnOrderedStatus
        End Get
        Set(ByVal Value As Boolean)
            mblnOrderedStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Follows the transaction pattern of CreateInvAuditBatch. It writes a SalesOrder header, its
    ''' Object row with class 22 and the SalesOrderLine rows, then marks the remote order.
    ''' sqlCreateSOfromRO runs first because it sets mintOrderType, which decides whether the lines
    ''' carry PickedQty.
    ''' </summary>
    Public Function CreateSalesOrder(ByRef pintROoid As Integer) As Boolean
        Dim sqlStrd As String = ""
        Dim mFb As New SqlConnection
        Dim sqlCmdIB As New SqlCommand
        Dim sqlCmdSO As New SqlCommand
        Dim sqlCmdSOL As New SqlCommand
        Dim sqlCmdRO As New SqlCommand
        Dim sqlTrans As SqlTransaction
        Dim blnOK As Boolean = True
        Dim sqlRDR As SqlDataReader
        Dim intLines As Int32 = 0
        Dim intObjID As Int32 = -1
        Dim objARO As clsSLRemoteOrder
        Dim objTARO As clsSLRemoteOrderLine
        Dim objAROL As clsSLRemoteOrderLines
        Dim intSOL As Integer = 0

        intLines = 0
        blnOK = True
        intObjID = -1

        objARO = New clsSLRemoteOrder
        If objARO.LoadByOrderID(pintROoid) Then
            'just logging the info
        Else
            MsgBox("Failed to load order " & pintROoid)
        End If

        objAROL = New clsSLRemoteOrderLines
        If objAROL.LoadByOrderID(pintROoid) Then
            'just logging the info
        Else
            MsgBox("Failed to load lines ")
        End If


        ' Try to open database
        Try
            mFb.ConnectionString = gstrAdminCnn
            mFb.Open()

            If mFb.State <> ConnectionState.Open Then
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Today & ": " & mFb.State.ToString)
            End If

            'Do Nothing
        Catch OleExc As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & OleExc.Message)
        Catch ex As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & ex.Message)
        Catch Exc As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Today & ": " & Exc.Message)
        End Try

        ' As in the audit batch, a connection that did not open returns False here.
        If mFb.State <> ConnectionState.Open Then
            mFb.Dispose()
            Return False
        End If
        sqlTrans = mFb.BeginTransaction()
        Me.strError = ""

        Try

            sqlStrd = sqlCreateSOfromRO(objARO)
            sqlCmdSO = New SqlCommand(sqlStrd, mFb)
            sqlCmdSO.Transaction = sqlTrans
            ' As in the audit batch, the value read last is the new SalesOrder identity. A missing
            ' or non-positive value aborts the conversion with a rollback.
            sqlRDR = sqlCmdSO.ExecuteReader
            While sqlRDR.Read
                intObjID = sqlRDR(0)
            End While
            sqlRDR.Close()

            If intObjID > 0 Then
                'continue
            Else
                Throw New Exception("couldn't create order " & intObjID.ToString)
            End If

        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding sO")
            blnOK = False
            GoTo Finished
        End Try

        Try

            sqlStrd = sqlCreateObject(22, intObjID)
            sqlCmdIB = New SqlCommand(sqlStrd, mFb)
            sqlCmdIB.Transaction = sqlTrans
            intLines = sqlCmdIB.ExecuteNonQuery()
            If intLines = 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added so object ")
            ElseIf intLines > 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added All so object's")
            ElseIf intLines = 0 Then

                gclsSLSettings.WriteToLogFile(1, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                blnOK = False
                GoTo Finished
            End If
        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding so object")
            blnOK = False
            GoTo Finished
        End Try

        Try
            Dim intCount As Integer = 0
            Dim intLinecount As Integer = 0
            ' Line numbers follow positions in objAROL, as in the audit batch. The log entry for a
            ' missing item also names the customer number.
            For intSOL = 0 To objAROL.intCount - 1
                objTARO = objAROL.objLine(intSOL)
                If objTARO.objItem Is Nothing Then
                    gclsSLSettings.WriteToLogFile(1, "*** item not found: " & intObjID & "-" & "C" & objARO.strRCVCustNum & "I-" & objTARO.strUPC)
                    intCount = intCount + 1
                    Continue For
                End If
                intLinecount = intSOL + 1
                sqlStrd = sqlCreateSOLfromROL(objTARO, intObjID, intLinecount)
                sqlCmdSOL = New SqlCommand(sqlStrd, mFb)
                sqlCmdSOL.Transaction = sqlTrans
                intLines = sqlCmdSOL.ExecuteNonQuery()
                If intLines = 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added RO Lines " & objTARO.strUPC & " Line: " & intSOL.ToString)
                ElseIf intLines > 1 Then
                    gclsSLSettings.WriteToLogFile(1, "Added All RO Lines's for " & objTARO.strUPC & " Line: " & intSOL.ToString)
                ElseIf intLines = 0 Then
                    gclsSLSettings.WriteToLogFile(1, "No RO Lines exist for " & objTARO.strUPC & " Line: " & intSOL.ToString)
                Else
                    gclsSLSettings.WriteToLogFile(2, "Problem Adding RO Lines " & objTARO.strUPC & " Line: " & intSOL.ToString)
                    blnOK = False
                    GoTo Finished
                End If

            Next
        Catch exError As Exception
            blnOK = False
            GoTo Finished
        End Try


        Try

            ' Only a negative count or an exception rolls back here. Zero rows updated still
            ' commits the sales order and leaves the remote order on the pending list.
            sqlStrd = sqlUpdateRO(pintROoid, intObjID)
            sqlCmdRO = New SqlCommand(sqlStrd, mFb)
            sqlCmdRO.Transaction = sqlTrans
            intLines = sqlCmdRO.ExecuteNonQuery()
            If intLines = 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added so object ")
            ElseIf intLines > 1 Then

                gclsSLSettings.WriteToLogFile(1, "Added All so object's")
            ElseIf intLines = 0 Then

                gclsSLSettings.WriteToLogFile(1, "No so object exist ")
            Else
                gclsSLSettings.WriteToLogFile(2, "Problem adding so object ")
                blnOK = False
            End If
        Catch exError As Exception
            gclsSLSettings.WriteToLogFile(2, "Problem adding so object")
            blnOK = False
        End Try
Finished:
        If blnOK Then
            sqlTrans.Commit()
        Else
            sqlTrans.Rollback()
        End If

        Try
            sqlCmdSO.Dispose()
            sqlCmdSOL.Dispose()
            sqlCmdRO.Dispose()

            mFb.Close()
            mFb.Dispose()
            mFb = Nothing

            Return blnOK
        Catch exError As Exception
            mstrError = "Problem adding sO" & exError.Message
            Return False
        End Try

    End Function

    Private Function sqlCreateSOfromRO(ByVal pobjRO As clsSLRemoteOrder) As String
        Dim strRet As String = ""

        Try
            strRet = " SET NOCOUNT ON "
            strRet &= " INSERT INTO [seltavo].[SalesOrder]"
            strRet &= " ([OrderSource]"
            strRet &= " ,[OrderType]"
            strRet &= " ,[CustomerOID]"
            strRet &= " ,[Status]"
            strRet &= " ,[BillToAttention]"
            strRet &= " ,[BillToAddressLine1]"
            strRet &= " ,[BillToAddressLine2]"
            strRet &= " ,[BillToCity]"
            strRet &= " ,[BillToStateOID]"
            strRet &= " ,[BillToZipCode]"
            strRet &= " ,[ShipToAttention]"
            strRet &= " ,[ShipToAddressLine1]"
            strRet &= " ,[ShipToAddressLine2]"
            strRet &= " ,[ShipToCity]"
            strRet &= " ,[ShipToStateOID]"
            strRet &= " ,[ShipToZipCode]"
            strRet &= " ,[TaxJurisdictionOID]"
            strRet &= " ,[PricingGroupOID]"
            strRet &= " ,[PaymentTermOID]"
            strRet &= " ,[SalesRepOID]"
            strRet &= " ,[ExcludeFromAllowances]"
            strRet &= " ,[AcceptsSubstitutions]"
            strRet &= " ,[DefaultCreditReasonOID]"
            strRet &= " ,[OrderedDate]"
            strRet &= " ,[RequestedDeliveryDate]"
            strRet &= " ,[TotalLines]"
            strRet &= " ,[TotalQuantity]"
            strRet &= " ,[TotalOrderedQuantity]"
            strRet &= " ,[TotalPickedQuantity]"
            strRet &= " ,[CigaretteQuantity]"
            strRet &= " ,[OtherQuantity]"
            strRet &= " ,[TotalActualCost]"
            strRet &= " ,[TotalNetCost]"
            strRet &= " ,[TotalPrice]"
            strRet &= " ,[TotalDiscount]"
            strRet &= " ,[TotalPriceChanges]"
            strRet &= " ,[TotalSalesTax]"
            strRet &= " ,[TotalCharges]"
            strRet &= " ,[TotalRebates]"
            strRet &= " ,[TotalOrder]"
            strRet &= " ,[TenderType]"
            strRet &= " ,[ManualInvoiceNumber])"
            strRet &= "  VALUES "
            strRet &= " ( " & mintOrderSource.ToString
            Try
                ' Reset first so values from a previous order do not carry over. If strRCVRoute is
                ' Nothing, StartsWith throws, the empty catch runs, and the order stays at type 0
                ' and status 0.
                mintOrderType = 0
                mintOrderStatus = 0
                ' createROforCustomer stores an empty route (type 0), createRCforCustomer's "CR"
                ' gives type 1; blnOrderedStatus sets the status of either.
                If pobjRO.strRCVRoute.StartsWith("CR") Then
                    ' Route starting with CR: type 1, with status 3 when ordered status is set and
                    ' 0 otherwise. Any other route: type 0, with status 1 or 0 on the same flag.
                    mintOrderType = 1
                    If mblnOrderedStatus Then
                        mintOrderStatus = 3
                    End If
                Else
                    If mblnOrderedStatus Then
                        mintOrderStatus = 1
                    End If
                End If
            Catch exErr As Exception

            End Try
            strRet &= " ," & mintOrderType.ToString
            strRet &= " ," & pobjRO.objCustomer.intObjID
            strRet &= " ," & mintOrderStatus.ToString
            ' Text values are quoted with each embedded apostrophe doubled, so a city St. John's
            ' is written as 'St. John''s'.
            strRet &= " , '" & Replace(pobjRO.objCustomer.strBillToAttention, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strBillToAddressLine1, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strBillToAddressLine2, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strBillToCity, "'", "''") & "' "
            ' Numeric ids are inserted without quotes, straight from the customer record.
            strRet &= " ," & pobjRO.objCustomer.intBillToStateOID
            strRet &= " , '" & Replace(pobjRO.objCustomer.strBillToZipCode, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strShipToAttention, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strShipToAddressLine1, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strShipToAddressLine2, "'", "''") & "' "
            strRet &= " , '" & Replace(pobjRO.objCustomer.strShipToCity, "'", "''") & "' "
            strRet &= " ," & pobjRO.objCustomer.intShipToStateOID
            strRet &= " , '" & Replace(pobjRO.objCustomer.strShipToZipCode, "'", "''") & "' "
            strRet &= " ," & pobjRO.objCustomer.intTaxJurisdictionOID
            strRet &= " ," & pobjRO.objCustomer.intPricingGroupOID
            strRet &= " ," & pobjRO.objCustomer.intPaymentTermOID
            strRet &= " ," & pobjRO.objCustomer.intSalesRepOID
            ' Boolean customer flags are written as 1 or 0.
            If pobjRO.objCustomer.blnExcludeFromAllowances Then
                strRet &= " , 1"
            Else
                strRet &= " , 0"
            End If
            If pobjRO.objCustomer.blnAcceptsSubstitutions Then
                strRet &= " , 1"
            Else
                strRet &= " , 0"
            End If
            strRet &= " ," & mintDefaultCreditReasonOID.ToString
            ' OrderedDate and RequestedDeliveryDate both take the server time at conversion.
            ' LoadROSummary groups by OrderedDate, so an order counts in the month it was
            ' converted.
            strRet &= " , getDate() "
            strRet &= " , getDate() "
            strRet &= " ," & mintTotalLines.ToString
            strRet &= " ," & mintTotalQuantity.ToString
            strRet &= " ," & mintTotalOrderedQuantity.ToString
            strRet &= " ," & mintTotalPickedQuantity.ToString
            strRet &= " ," & mintCigaretteQuantity.ToString
            strRet &= " ," & mintOtherQuantity.ToString
            strRet &= " ," & msngTotalActualCost.ToString
            strRet &= " ," & msngTotalNetCost.ToString
            strRet &= " ," & msngTotalPrice.ToString
            strRet &= " ," & msngTotalDiscount.ToString
            strRet &= " ," & msngTotalPriceChanges.ToString
            strRet &= " ," & msngTotalSalesTax.ToString
            strRet &= " ," & msngTotalCharges.ToString
            strRet &= " ," & msngTotalRebates.ToString
            strRet &= " ," & msngTotalOrder.ToString
            strRet &= " , 0 "
            strRet &= " , 0 ) "
            strRet &= " SELECT @@IDENTITY SET NOCOUNT ON "

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateSOfromRO add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    ''' <summary>
    ''' Builds the seltavo.Object row that goes with a newly inserted record. pintObjID must be the
    ''' identity just returned so the two rows share an ID. The row is recorded as created and
    ''' modified by user 1, with the message 'Remote'.
    ''' </summary>
    Private Function sqlCreateObject(ByVal pintClassID As Short, ByVal pintObjID As Integer) As String
        Dim strRet As String = ""

        Try
            strRet = " SET NOCOUNT OFF "
            strRet &= " INSERT INTO [seltavo].[Object] "
            strRet &= " ([ClsID]"
            strRet &= " ,[ObjID]"
            strRet &= " ,[ObjInstance]"
            strRet &= " ,[ObjCreated]"
            strRet &= " ,[ObjCreatedByOID]"
            strRet &= " ,[ObjModified]"
            strRet &= " ,[ObjModifiedByOID]"
            strRet &= " ,[ObjDeleted]"
            strRet &= " ,[ObjReadOnly]"
            strRet &= " ,[ObjValid]"
            strRet &= " ,[ObjInvalidMsg])"
            strRet &= "  VALUES "
            ' ObjInstance is 1, and ObjDeleted, ObjReadOnly and ObjValid are all written as 0.
            strRet &= " ( " & pintClassID.ToString
            strRet &= " , " & pintObjID.ToString
            strRet &= " , 1"
            strRet &= " , getDate() "
            strRet &= " , 1"
            strRet &= " , getDate() "
            strRet &= " , 1"
            strRet &= " , 0"
            strRet &= " , 0"
            strRet &= " , 0"
            strRet &= " , 'Remote')"

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateSOfromRO add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
    ''' <summary>
    ''' Links the remote order to the new record by id. Both conversion paths use this column, and
    ''' LoadROSummary joins it to SalesOrder.
    ''' </summary>
    Private Function sqlUpdateRO(ByVal pintROoid As Integer, pintObjID As Integer) As String
        Dim strRet As String = ""

        Try
            strRet = " Update [seltavo].[RemoteOrder] set SalesOrderOID = " & pintObjID.ToString & " where ObjID = " & pintROoid.ToString

            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateSOfromRO add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function

    ''' <summary>
    ''' Builds one SalesOrderLine insert. The optional PickedQty appears in both the column list and
    ''' the value list only when mintOrderType is 1, which keeps the two lists aligned. Category and
    ''' class come from the line's item, and the remaining price, cost, tax and allowance columns
    ''' are 0.
    ''' </summary>
    Private Function sqlCreateSOLfromROL(ByVal pobjLine As clsSLRemoteOrderLine, ByVal pintOrderID As Integer, ByVal pintLine As Integer) As String
        Dim strRet As String = ""

        Try
            strRet = " SET NOCOUNT OFF "
            strRet &= " INSERT INTO [seltavo].[SalesOrderLine]"
            strRet &= " ([SalesOrderOID]"
            strRet &= " ,[LineNum]"
            strRet &= " ,[Status]"
            strRet &= " ,[Type]"
            strRet &= " ,[ItemOID]"
            strRet &= " ,[OrderedQty]"
            strRet &= " ,[Unit]"
            strRet &= " ,[NoSellingAllowance]"
            strRet &= " ,[NoSellingContract]"
            strRet &= " ,[NoStampTax]"
            strRet &= " ,[NoSalesTax]"
            If mintOrderType = 1 Then
                strRet &= " ,[PickedQty]"
            End If
            strRet &= " ,[TaxStampOID]"
            strRet &= " ,[UnitPrice]"
            strRet &= " ,[UnitNetCost]"
            strRet &= " ,[ExtendedPrice]"
            strRet &= " ,[LineTotal]"
            strRet &= " ,[ExtendedNetCost]"
            strRet &= " ,[ExtendedActualCost]"
            strRet &= " ,[ExtendedStampTax]"
            strRet &= " ,[ExtendedSalesTax]"
            strRet &= " ,[UnitDiscount]"
            strRet &= " ,[ExtendedDiscount]"
            strRet &= " ,[ExtendedPriceDiscount]"
            strRet &= " ,[PriceChange]"
            strRet &= " ,[Discount]"
            strRet &= " ,[FreeItem]"
            strRet &= " ,[SubstituteItem]"
            strRet &= " ,[SellingAllowanceOID]"
            strRet &= " ,[SellingContractOID]"
            strRet &= " ,[FreeItemOID]"
            strRet &= " ,[FreeQty]"
            strRet &= " ,[FreeUnit]"
            strRet &= " ,[CategoryOID]"
            strRet &= " ,[ClassOID]"
            strRet &= " ,[TaxTypeOID]"
            strRet &= " ,[StateAuthOID]"
            strRet &= " ,[StateAuthTax]"
            strRet &= " ,[CountyAuthOID]"
            strRet &= " ,[CountyAuthTax]"
            strRet &= " ,[CityAuthOID]"
            strRet &= " ,[CityAuthTax]"
            strRet &= " ,[OtherAuthOID]"
            strRet &= " ,[OtherAuthTax])"
            strRet &= " VALUES"
            strRet &= " ( " & pintOrderID.ToString
            strRet &= " , " & pintLine.ToString
            strRet &= " , " & mintSOLStatus.ToString
            strRet &= " , " & mintSOLType.ToString
            Try
                strRet &= " , " & pobjLine.objItem.intObjID
            Catch exError As Exception
                MsgBox("problem with line " & pintLine)
            End Try
            strRet &= " , " & Val(pobjLine.strQty)
            ' The line's unit is used when it reads as a non-zero number, and the item's standard
            ' selling unit otherwise. A blank, empty or '0' unit takes intStdSellUnit, as does 'X'
            ' because Val gives 0, while '3' writes 3.
            If pobjLine.strUnit.Trim = "" Then
                strRet &= " ," & pobjLine.objItem.intStdSellUnit
            Else
                If Val(pobjLine.strUnit.Trim) = 0 Then
                    strRet &= " ," & pobjLine.objItem.intStdSellUnit
                Else
                    strRet &= " , " & Val(pobjLine.strUnit)
                End If
            End If
            strRet &= " , 0"
            strRet &= " , 0"
            strRet &= " , 0"
            strRet &= " , 0"
            ' This is the value for the PickedQty column added above for type 1 orders. Example:
            ' quantity '005' on a CR route is written as ordered 5 and picked 5.
            If mintOrderType = 1 Then
                strRet &= " ," & Val(pobjLine.strQty)
            End If
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , " & pobjLine.objItem.intCategoryOID
            strRet &= " , " & pobjLine.objItem.intClassOID
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 "
            strRet &= " , 0 )"
            If strRet.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If
            Return strRet

        Catch exError As Exception
            Me.strError = exError.Message
            gclsSLSettings.WriteToLogFile(2, "sqlCreateSOfromRO add Error: " & Today & ": " & Me.strError)
            Return strRet
        End Try

    End Function
#End Region


#End Region
#End Region
End Class
