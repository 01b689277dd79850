' Manages the remote-order tables and stored procedures in the seltavo schema of a SQL Server
' database. It lists their display names in list boxes, and it queries, creates or drops the
' selected table or procedure by building T-SQL text and running it over a new SqlConnection
' opened for that call. Callers choose an item by setting intSelectedTable (with an optional
' intSelectedRONum) or intSelectedSP. Those setters clear a loaded flag, so the next read of
' objTable or objSP runs the query again. The create and drop methods also load whatever their
' command returns into the same cached DataTable. Failures are shown in a message box, reported by
' a False return and mostly recorded in strError.
Imports System.Data.SqlClient
Public Class clsSLRODatabase
    Private mstrError As String = ""

    ' Welvazo tables used 
    Private mstrROTables As String = "Remote Order,Remote Order Line"
    ''' <summary>
    ''' Filled from mstrROTables by the constructor. The order of the comma-separated names must
    ''' match enumROTables, because index inteRemoteOrder (0) reads "Remote Order" and
    ''' inteRemoteOrderLine (1) reads "Remote Order Line".
    ''' </summary>
    Private mstrROTable() As String

    Private mstrROSPs As String = "View Categories,View Products by Category,View Product Catalog,View Product,Create Remote Order,Create Remote Order Line"
    ''' <summary>
    ''' Filled from mstrROSPs by the constructor. Its six names line up with enumROSPs values 0
    ''' through 5, so reordering either one mislabels the procedures.
    ''' </summary>
    Private mstrROSP() As String

    ''' <summary>
    ''' Split(",") does no trimming, so a space after a comma in either source string would become
    ''' part of the next name.
    ''' </summary>
    Public Sub New()
        mstrROTable = mstrROTables.Split(",")
        mstrROSP = mstrROSPs.Split(",")
    End Sub

    ''' <summary>
    ''' Holds the last message the database methods recorded. The reader-load failure in
    ''' DeleteTable, CreateTable, DeleteSP and CreateSP shows a message box without updating it, so
    ''' check the Boolean result first.
    ''' </summary>
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property

    ''' <summary>
    ''' Appends names 0 through enumROTables.inteCount - 1 (two of them). In an empty list this puts
    ''' each name at a position equal to its enum value. Existing items are kept, so calling it
    ''' twice lists each name again. If inteCount ever exceeded the array length, the index
    ''' exception is caught, the names already added stay, and False is returned.
    ''' </summary>
    Public Function LoadRemoteOrderTables(ByRef plbx As ListBox) As Boolean

        Try

            For intNum As Integer = 0 To enumROTables.inteCount - 1 Step 1
                plbx.Items.Add(mstrROTable(intNum))
            Next

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Works like LoadRemoteOrderTables, but over the six procedure names and bounded by
    ''' enumROSPs.inteCount.
    ''' </summary>
    Public Function LoadRemoteOrderSPs(ByRef plbx As ListBox) As Boolean

        Try

            For intNum As Integer = 0 To enumROSPs.inteCount - 1 Step 1
                plbx.Items.Add(mstrROSP(intNum))
            Next

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

#Region "Remote Order Table Maint "
    ''' <summary>
    ''' The values serve both as indexes into mstrROTable and as the codes read from
    ''' intSelectedTable. inteCount names no table; it equals the number of entries before it and
    ''' serves as the loop bound.
    ''' </summary>
    Private Enum enumROTables
        inteRemoteOrder = 0
        inteRemoteOrderLine
        inteCount
    End Enum

    Private mintSelectedTable As Integer = 0
    ''' <summary>
    ''' A value of zero or below means no filter in LoadTableInfo. A positive value filters
    ''' RemoteOrder by objid and RemoteOrderLine by RemoteOrderOID, so the same number selects an
    ''' order and its lines.
    ''' </summary>
    Private mintSelectedRONum As Integer = 0

    Public Property intSelectedTable() As Integer
        Get
            Return mintSelectedTable
        End Get
        Set(ByVal value As Integer)
            mintSelectedTable = value
            ' Clearing the flag makes the next read of objTable query the newly selected table.
            mblnTableLoaded = False
        End Set
    End Property

    Public Property intSelectedRONum() As Integer
        Get
            Return mintSelectedRONum
        End Get
        Set(ByVal value As Integer)
            mintSelectedRONum = value
            ' The WHERE clause depends on this number, so changing it also invalidates the cached
            ' rows.
            mblnTableLoaded = False
        End Set
    End Property

    Private mdtTable As New DataTable
    Private mblnTableLoaded As Boolean = False
    ''' <summary>
    ''' Loads on first read. The Boolean from LoadTableInfo is ignored, so after a failure this
    ''' returns whatever mdtTable then holds. The flag is set only when rows come back, so a
    ''' selection with zero matching rows is queried again on every read.
    ''' </summary>
    Public ReadOnly Property objTable() As DataTable
        Get
            If mblnTableLoaded = False Then
                LoadTableInfo()
            End If
            Return mdtTable
        End Get
    End Property

    ''' <summary>
    ''' Works in four guarded steps: connect, build and run the SELECT, load the reader into a fresh
    ''' mdtTable, then set the flag and close the connection. The first three steps show a message
    ''' and return False on failure. The flag step only records its error.
    ''' </summary>
    Private Function LoadTableInfo() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            ' OleDbException and InvalidExpressionException from Open are caught without action,
            ' so execution falls through to the query step. Only other exception types reach the
            ' last handler and its retry with gstrCnn.
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            ' State 1 is ConnectionState.Open. Exit Try leaves the block without running any
            ' handler, so the query step still runs on this connection.
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception

            ' The fallback to gstrCnn runs only when opening with gstrAdminCnn throws.
            ' gblnCnnTrusted is cleared before the retry. If the retry also fails, its error is
            ' shown and the method returns False.
            Try
                gblnCnnTrusted = False
                mconSQL.ConnectionString = gstrCnn
                mconSQL.Open()
                If mconSQL.State <> 1 Then Exit Try
            Catch OleDb As OleDb.OleDbException
            Catch Inv As InvalidExpressionException
            Catch ex As Exception
                mstrError = ex.Message
                MsgBox("Error: " & mstrError)
                Return False
            End Try
        End Try

        ' Get Table data
        Try

            ' This is cleared only once the connect step has passed. A connect failure therefore
            ' leaves its own message in place.
            mstrError = ""

            strSQL = "SELECT * FROM "

            ' Example: with intSelectedTable = inteRemoteOrderLine and intSelectedRONum = 42, the
            ' text becomes SELECT * FROM seltavo.RemoteOrderLine T WHERE T.RemoteOrderOID = 42
            ' ORDER BY T.RemoteOrderOID, T.LineNum, which lists that order's lines in line order.
            Select Case intSelectedTable
                Case enumROTables.inteRemoteOrder
                    strSQL &= " seltavo.RemoteOrder T "
                    ' The Integer is concatenated straight into the text, and only when it is
                    ' above zero.
                    If mintSelectedRONum > 0 Then
                        strSQL &= " WHERE T.objid = " & mintSelectedRONum
                    End If

                    strSQL &= " ORDER BY T.Objid "
                Case enumROTables.inteRemoteOrderLine
                    strSQL &= " seltavo.RemoteOrderLine T "
                    If mintSelectedRONum > 0 Then
                        strSQL &= " WHERE T.RemoteOrderOID = " & mintSelectedRONum
                    End If

                    strSQL &= " ORDER BY T.RemoteOrderOID, T.LineNum "

                ' Any selection index outside the enum falls back to seltavo.RemoteOrder. CreateTable
                ' does the same, so an unknown index creates RemoteOrder; DeleteTable drops nothing.
                Case Else
                    strSQL &= " seltavo.RemoteOrder T "

                    strSQL &= " ORDER BY T.Objid "
            End Select

            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            ' The reader keeps the connection busy until it is closed after the load below.
            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            ' Every failure in building or running the query reaches this handler with the same
            ' text, whatever the cause. The connection is disposed before returning.
            MsgBox("Error: Table doesn't exist. " & mstrError)
            mconSQL.Dispose()
            Return False
        End Try

        'Load dt 
        Try
            ' A new DataTable is created for every load because DataTable.Load adds the reader's
            ' schema and rows to what a table already holds. Reusing it would mix RemoteOrder and
            ' RemoteOrderLine columns or repeat rows.
            If Not mdtTable Is Nothing Then
                mdtTable = Nothing
                mdtTable = New DataTable

            End If

            ' Load consumes the reader. It is then closed so the connection can be closed in the
            ' last step.
            mdtTable.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: problem with reader. " & mstrError)
            sdrSQL.Close()
            mconSQL.Dispose()
            Return False
        End Try

        Try
            ' Only a non-empty result counts as loaded. An empty one leaves the flag False, so
            ' objTable queries again.
            If mdtTable.Rows.Count > 0 Then
                mblnTableLoaded = True
            Else
                mblnTableLoaded = False
            End If
        Catch ex As Exception
            mstrError = "Error: Problem with load of DT. " & ex.Message
            mblnTableLoaded = False
        End Try

        Try
            ' This step is reached even when the flag stayed False, so an empty result still
            ' returns True.
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Drops the selected table, rows included, then loads whatever the command's reader yields
    ''' into mdtTable. mblnTableLoaded is not changed here. If it was True, objTable keeps returning
    ''' this replacement table until a selection property is set.
    ''' </summary>
    Public Function DeleteTable() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            ' Unlike LoadTableInfo, only gstrAdminCnn is tried. A failed open is shown and the
            ' method returns False.
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception
            mstrError = e.Message
            MsgBox("Error: " & mstrError)
            Return False
        End Try

        Try

            mstrError = ""

            ' Example: inteRemoteOrderLine produces DROP TABLE seltavo.RemoteOrderLine.
            strSQL = "DROP TABLE "

            Select Case intSelectedTable
                Case enumROTables.inteRemoteOrder
                    strSQL &= " seltavo.RemoteOrder "
                Case enumROTables.inteRemoteOrderLine
                    strSQL &= " seltavo.RemoteOrderLine "

                Case Else
                    strSQL = ""

            End Select

            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            ' Dropping a table that is absent fails inside ExecuteReader and ends here.
            MsgBox("Error: Table doesn't exist. " & mstrError)
            Return False
        End Try

        'Load dt 
        Try
            If Not mdtTable Is Nothing Then
                mdtTable = Nothing
                mdtTable = New DataTable

            End If

            mdtTable.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            MsgBox("Error: Load- problem with reader. " & ex.Message)
            Return False
        End Try


        Try
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Creates the selected table from the DDL built by strSQLCreateRemoteOrderTable or
    ''' strSQLCreateRemoteOrderLineTable. Like DeleteTable, it replaces mdtTable with the reader's
    ''' output and leaves the loaded flag alone. Creating a table that already exists fails in
    ''' ExecuteReader and is reported with the "Table doesn't exist." text.
    ''' </summary>
    Public Function CreateTable() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception
            mstrError = e.Message
            MsgBox("Error: " & mstrError)
            Return False
        End Try

        Try

            mstrError = ""

            strSQL = ""

            Select Case intSelectedTable
                Case enumROTables.inteRemoteOrder
                    strSQL &= strSQLCreateRemoteOrderTable()

                Case enumROTables.inteRemoteOrderLine
                    strSQL &= strSQLCreateRemoteOrderLineTable()

                Case Else
                    strSQL &= strSQLCreateRemoteOrderTable()

            End Select

            ' This check rejects the empty string a DDL builder returns when its own Try fails.
            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: Table doesn't exist. " & mstrError)
            Return False
        End Try

        'Load dt 
        Try
            If Not mdtTable Is Nothing Then
                mdtTable = Nothing
                mdtTable = New DataTable

            End If

            mdtTable.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            MsgBox("Error: Load- problem with reader. " & ex.Message)
            Return False
        End Try

        Try
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    ''' <summary>
    ''' ObjID is an identity that starts at 1 and steps by 1. It is the positive number
    ''' intSelectedRONum filters on and the value sp_slCreateRemoteOrder returns. SalesOrderOID is
    ''' the only nullable column, and the insert procedure never supplies it, so new rows hold NULL
    ''' there.
    ''' </summary>
    Private Function strSQLCreateRemoteOrderTable() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE TABLE [seltavo].[RemoteOrder] ( "
            strSQL &= " [ObjID] [int] IDENTITY(1,1) NOT NULL, "
            strSQL &= " [SRNum] [varchar](6) NOT NULL, "
            strSQL &= " [Zeros] [varchar](2) NOT NULL, "
            strSQL &= " [CustNum] [varchar](50) NOT NULL, "
            strSQL &= " [ShipTo] [varchar](2) NOT NULL, "
            strSQL &= " [Message] [varchar](23) NOT NULL, "
            strSQL &= " [Created] [varchar](6) NOT NULL, "
            strSQL &= " [Route] [varchar](6) NOT NULL, "
            strSQL &= " [PO] [varchar](22) NOT NULL, "
            strSQL &= " [Source] [varchar](1) NOT NULL, "
            strSQL &= " [SalesOrderOID] [int] NULL, "
            strSQL &= " ) ON [PRIMARY] "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    ''' <summary>
    ''' RemoteOrderOID links each line to RemoteOrder.ObjID and, together with LineNum, gives the
    ''' sort order used by LoadTableInfo. The DDL declares no key or constraint, so the database
    ''' accepts repeated line numbers and lines whose order is absent.
    ''' </summary>
    Private Function strSQLCreateRemoteOrderLineTable() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE TABLE [seltavo].[RemoteOrderLine]( "
            strSQL &= " [RemoteOrderOID] [int] NOT NULL, "
            strSQL &= " [LineNum] [int] NOT NULL, "
            strSQL &= " [UPC] [varchar](13) NOT NULL, "
            strSQL &= " [Qty] [varchar](3) NOT NULL, "
            strSQL &= " [Sign] [varchar](1) NOT NULL, "
            strSQL &= " [Unit] [varchar](1) NOT NULL, "
            strSQL &= " [Zeros] [varchar](2) NOT NULL, "
            strSQL &= " [Price] [varchar](5) NOT NULL, "
            strSQL &= " [CR] [varchar](1) NOT NULL, "
            strSQL &= " ) ON [PRIMARY] "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

#End Region
#Region "Remote Order Stored Procedure Maint "
    ''' <summary>
    ''' The values index mstrROSP and pick the procedure in LoadSPInfo, DeleteSP and CreateSP.
    ''' inteCount (6) bounds the loop in LoadRemoteOrderSPs.
    ''' </summary>
    Private Enum enumROSPs
        inteViewCategories = 0
        inteViewProductsByCategory
        inteViewProductCatalog
        inteViewProduct
        inteCreateRemoteOrder
        inteCreateRemoteOrderLine
        inteCount

    End Enum

    Private mintSelectedSP As Integer = 0

    Public Property intSelectedSP() As Integer
        Get
            Return mintSelectedSP
        End Get
        Set(ByVal value As Integer)
            mintSelectedSP = value
            ' Invalidates the cached preview, so the next read of objSP runs the newly selected
            ' procedure.
            mblnSPLoaded = False
        End Set
    End Property

    Private mdtSP As New DataTable
    Private mblnSPLoaded As Boolean = False
    ''' <summary>
    ''' Loads on first read, like objTable. The flag is set only when the procedure returned rows,
    ''' so an empty preview runs again on every read.
    ''' </summary>
    Public ReadOnly Property objSP() As DataTable
        Get
            If mblnSPLoaded = False Then
                LoadSPInfo()
            End If
            Return mdtSP
        End Get
    End Property

    ''' <summary>
    ''' Previews a procedure by executing it with fixed sample arguments and loading its result into
    ''' mdtSP. Only gstrAdminCnn is tried, with no gstrCnn retry.
    ''' </summary>
    Private Function LoadSPInfo() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception
            mstrError = e.Message
            MsgBox("Error: " & mstrError)
            Return False
        End Try

        Try

            mstrError = ""

            strSQL = ""

            ' The sample arguments are fixed: 1 as the category number, 'a%' as the LIKE pattern,
            ' and 17900 as @ItemNumber.
            Select Case intSelectedSP
                Case enumROSPs.inteViewCategories
                    strSQL &= " EXECUTE [seltavo].[sp_slViewCategories]  "
                Case enumROSPs.inteViewProductsByCategory
                    strSQL &= " EXECUTE [seltavo].[sp_slViewProductsByCategory] 1 "
                Case enumROSPs.inteViewProductCatalog
                    strSQL &= " EXECUTE [seltavo].[sp_slViewProductCatalog] 'a%' "
                Case enumROSPs.inteViewProduct
                    strSQL &= " EXECUTE [seltavo].[sp_slViewProduct] 17900 "
                ' The two insert procedures leave the text empty. Previewing either one raises
                ' "Problem with query." below, and no row is inserted.
                Case enumROSPs.inteCreateRemoteOrder

                Case enumROSPs.inteCreateRemoteOrderLine

                Case Else
                    strSQL &= "  "

            End Select

            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: Table doesn't exist. " & mstrError)
            mconSQL.Dispose()
            Return False
        End Try

        'Load dt 
        Try
            If Not mdtSP Is Nothing Then
                mdtSP = Nothing
                mdtSP = New DataTable

            End If

            mdtSP.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: problem with reader. " & mstrError)
            Return False
        End Try

        Try
            ' As in LoadTableInfo, only a non-empty result marks the preview as loaded.
            If mdtSP.Rows.Count > 0 Then
                mblnSPLoaded = True
            Else
                mblnSPLoaded = False
            End If
        Catch ex As Exception
            mstrError = "Error: Problem with load of DT. " & ex.Message
            mblnSPLoaded = False
        End Try

        Try
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Drops the selected procedure. Every enum value maps to a DROP PROCEDURE, so the insert
    ''' procedures can be removed here even though LoadSPInfo cannot run them. mdtSP is replaced by
    ''' the reader's output, and mblnSPLoaded keeps its value.
    ''' </summary>
    Public Function DeleteSP() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception
            mstrError = e.Message
            MsgBox("Error: " & mstrError)
            Return False
        End Try

        Try

            mstrError = ""

            strSQL = ""

            Select Case intSelectedSP
                Case enumROSPs.inteViewCategories
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slViewCategories] "
                Case enumROSPs.inteViewProductsByCategory
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slViewProductsByCategory]  "
                Case enumROSPs.inteViewProductCatalog
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slViewProductCatalog]  "
                Case enumROSPs.inteViewProduct
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slViewProduct]  "
                Case enumROSPs.inteCreateRemoteOrder
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slCreateRemoteOrder]  "

                Case enumROSPs.inteCreateRemoteOrderLine
                    strSQL &= " DROP PROCEDURE [seltavo].[sp_slCreateRemoteOrderLine]  "

                ' An index outside the enum leaves only a space, which the check below rejects, so
                ' nothing is dropped. DeleteTable does the same.
                Case Else
                    strSQL &= " "

            End Select

            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: Table doesn't exist. " & mstrError)
            Return False
        End Try

        'Load dt 
        Try
            If Not mdtSP Is Nothing Then
                mdtSP = Nothing
                mdtSP = New DataTable

            End If

            mdtSP.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            MsgBox("Error: Load- problem with reader. " & ex.Message)
            Return False
        End Try

        Try

        Catch ex As Exception
            mstrError = "Error: Problem with load of DT. " & ex.Message
            mblnSPLoaded = False
        End Try

        Try
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    Public Function CreateSP() As Boolean
        Dim strSQL As String = ""
        Dim mconSQL As New SqlConnection
        Dim mcmdSQL As New SqlCommand
        Dim strError As String = ""
        Dim sdrSQL As SqlDataReader

        ' Connect

        Try
            mconSQL.ConnectionString = gstrAdminCnn
            mconSQL.Open()
            If mconSQL.State <> 1 Then Exit Try
        Catch OleDb As OleDb.OleDbException
        Catch Inv As InvalidExpressionException
        Catch e As Exception
            mstrError = e.Message
            MsgBox("Error: " & mstrError)
            Return False
        End Try

        Try

            mstrError = ""

            strSQL = ""

            Select Case intSelectedSP
                Case enumROSPs.inteViewCategories
                    strSQL &= strSQLViewCategoriesSP()

                Case enumROSPs.inteViewProductsByCategory
                    strSQL &= strSQLViewProductsByCategorySP()

                Case enumROSPs.inteViewProductCatalog
                    strSQL &= strSQLViewProductCatalogSP()

                Case enumROSPs.inteViewProduct
                    strSQL &= strSQLViewProductSP()


                Case enumROSPs.inteCreateRemoteOrder
                    strSQL &= strSQLCreateRemoteOrderSP()

                Case enumROSPs.inteCreateRemoteOrderLine
                    strSQL &= strSQLCreateRemoteOrderLineSP()

                Case Else
                    strSQL &= " "

            End Select

            If strSQL.Trim.Length = 0 Then Throw New Exception("Problem with query.")

            mcmdSQL = New SqlCommand(strSQL, mconSQL)
            sdrSQL = mcmdSQL.ExecuteReader()

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: Table doesn't exist. " & mstrError)
            Return False
        End Try

        'Load dt 
        Try
            If Not mdtSP Is Nothing Then
                mdtSP = Nothing
                mdtSP = New DataTable

            End If

            mdtSP.Load(sdrSQL)
            sdrSQL.Close()
        Catch ex As Exception
            MsgBox("Error: Load- problem with reader. " & ex.Message)
            Return False
        End Try

        Try

        Catch ex As Exception
            mstrError = "Error: Problem with load of DT. " & ex.Message
            mblnSPLoaded = False
        End Try

        Try
            mconSQL.Close()
            mconSQL.Dispose()

            mconSQL = Nothing

            Return True
        Catch ex As Exception
            mstrError = "Error: FillDataTable." & ex.Message
            Return False

        End Try


    End Function

    ''' <summary>
    ''' Lists category number and name, keeping only categories whose matching seltavo.object row
    ''' has clsid 3 and objDeleted other than 1. Rows whose objDeleted is NULL are also left out,
    ''' because NULL &lt;&gt; 1 is not true.
    ''' </summary>
    Private Function strSQLViewCategoriesSP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slViewCategories] "
            strSQL &= " as "
            strSQL &= " select C.Num as CatNum, C.Name as Category from seltavo.Category C join seltavo.object O on (O.clsid =" & 3 & " and O.objid = C.objid) where O.objDeleted <> 1 "
            ' The procedure returns 0 when @@Error is 0 right after the select.
            strSQL &= " if @@Error = 0 "
            strSQL &= "    begin "
            strSQL &= "        Return 0"
            strSQL &= "    End "
            strSQL &= " Else "
            strSQL &= "    begin "
            strSQL &= "        return @@Error "
            strSQL &= "    End "


            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    ''' <summary>
    ''' The subquery must yield at most one objid. If none matches, there are no rows, since
    ''' CategoryOID = NULL is never true. If more than one matches, SQL Server raises an error.
    ''' Example: EXECUTE sp_slViewProductsByCategory 1 lists the items of the category whose num is
    ''' 1.
    ''' </summary>
    Private Function strSQLViewProductsByCategorySP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slViewProductsByCategory] "
            strSQL &= " @CategoryNumber" & vbTab & "int "
            strSQL &= " as "
            strSQL &= " select Num as ItemNum, Name as Item, ListPrice as Price from seltavo.Item where CategoryOID = (Select objid from seltavo.category where num = @CategoryNumber)"

            strSQL &= " if @@Error = 0 "
            strSQL &= "    begin "
            strSQL &= "        Return 0"
            strSQL &= "    End "
            strSQL &= " Else "
            strSQL &= "    begin "
            strSQL &= "        return @@Error "
            strSQL &= "    End "
            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    Private Function strSQLViewProductCatalogSP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slViewProductCatalog] "
            strSQL &= " @ItemNameSearch" & vbTab & "varchar(20) "
            strSQL &= " as "
            strSQL &= " if @ItemNameSearch <> '' "
            strSQL &= "    begin "
            strSQL &= " select Num as ItemNum, Name as Item, ListPrice as Price from seltavo.Item where Name like @ItemNameSearch  "
            strSQL &= "    End "
            strSQL &= " Else "
            strSQL &= "    begin "
            strSQL &= "        select Num as ItemNum, Name as Item, ListPrice as Price from seltavo.Item  "
            strSQL &= "    End "
            strSQL &= "  "

            strSQL &= " if @@Error = 0 "
            strSQL &= "    begin "
            strSQL &= "        Return 0"
            strSQL &= "    End "
            strSQL &= " Else "
            strSQL &= "    begin "
            strSQL &= "        return @@Error "
            strSQL &= "    End "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    Private Function strSQLViewProductSP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slViewProduct] "
            strSQL &= " @ItemNumber" & vbTab & "int "
            strSQL &= " as "

            strSQL &= " select Num as ItemNum, Name as Item, ListPrice as Price from seltavo.Item where Num = @ItemNumber  "

            strSQL &= " if @@Error = 0 "
            strSQL &= "    begin "
            strSQL &= "        Return 0"
            strSQL &= "    End "
            strSQL &= " Else "
            strSQL &= "    begin "
            strSQL &= "        return @@Error "
            strSQL &= "    End "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    Private Function strSQLCreateRemoteOrderSP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slCreateRemoteOrder] "
            strSQL &= " @SRNum" & Chr(9) & "varchar (6), "
            strSQL &= " @Zeros varchar (2), "
            strSQL &= " @CustNum varchar (6), "
            strSQL &= " @ShipTo varchar (2), "
            strSQL &= " @Message varchar (23), "
            strSQL &= " @Created varchar (6), "
            strSQL &= " @Route varchar (6), "
            strSQL &= " @PO varchar (22), "
            strSQL &= " @Source varchar (1) "

            strSQL &= " as "

            ' SET NOCOUNT ON suppresses the row-count message from the INSERT. The caller then
            ' receives the SELECT @@IDENTITY result with no count message ahead of it.
            strSQL &= " SET NOCOUNT ON "

            strSQL &= " INSERT INTO [seltavo].[RemoteOrder] "
            strSQL &= " ([SRNum] "
            strSQL &= " ,[Zeros] "
            strSQL &= " ,[CustNum] "
            strSQL &= " ,[ShipTo] "
            strSQL &= " ,[Message] "
            strSQL &= "  ,[Created] "
            strSQL &= "  ,[Route] "
            strSQL &= "  ,[PO] "
            strSQL &= " ,[Source]) "

            strSQL &= "  VALUES "
            strSQL &= " (@SRNum "
            strSQL &= " ,@Zeros "
            strSQL &= " ,@CustNum "
            strSQL &= " ,@ShipTo "
            strSQL &= "  ,@Message "
            strSQL &= " ,@Created "
            strSQL &= " ,@Route "
            strSQL &= " ,@PO "
            strSQL &= " ,@Source ) "

            strSQL &= " SELECT @@IDENTITY SET NOCOUNT ON "

            strSQL &= " Return @@IDENTITY "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function

    Private Function strSQLCreateRemoteOrderLineSP() As String
        Dim strSQL As String = ""
        Try
            strSQL = "CREATE procedure [seltavo].[sp_slCreateRemoteOrderLine] "
            strSQL &= " @RemoteOrderOID" & Chr(9) & "int, "
            strSQL &= " @LineNum int, "
            strSQL &= " @UPC" & Chr(9) & "varchar (13), "
            strSQL &= " @Qty" & Chr(9) & "varchar (3), "
            strSQL &= " @Sign" & Chr(9) & "varchar (1), "
            strSQL &= " @Unit" & Chr(9) & "varchar (1), "
            strSQL &= " @Zeros" & Chr(9) & "varchar (2), "
            strSQL &= " @Price" & Chr(9) & "varchar (5), "
            strSQL &= " @CR" & Chr(9) & "varchar (1) "

            strSQL &= " as "
            strSQL &= " INSERT INTO [seltavo].[RemoteOrderLine] "
            strSQL &= "           ([RemoteOrderOID] "
            strSQL &= "           ,[LineNum] "
            strSQL &= "           ,[UPC] "
            strSQL &= "           ,[Qty] "
            strSQL &= "           ,[Sign] "
            strSQL &= "           ,[Unit] "
            strSQL &= "           ,[Zeros] "
            strSQL &= "           ,[Price] "
            strSQL &= "           ,[CR]) "
            strSQL &= "            VALUES "
            strSQL &= "           (@RemoteOrderOID "
            strSQL &= "           ,@LineNum "
            strSQL &= "           ,@UPC "
            strSQL &= "           ,@Qty "
            strSQL &= "           ,@Sign "
            strSQL &= "           ,@Unit "
            strSQL &= "           ,@Zeros "
            strSQL &= "           ,@Price "
            strSQL &= "           ,@CR) "

            strSQL &= " Return 0 "

            Return strSQL
        Catch ex As Exception
            strSQL = ""
            Return strSQL
        End Try


    End Function
#End Region
End Class
