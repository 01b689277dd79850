' Gathers sales-order data for display and export from a SQL Server database under the seltavo
' schema and from CSV files in a settings folder. Each result is kept in its own DataTable field,
' which a read-only property exposes. Each public Get or Load wrapper sets blnProcessing, writes
' start and end log lines, and calls a worker; most workers open a fresh connection from
' modSLGlobal.gstrAdminCnn, run one fixed query, replace their table and close the connection. The
' export path depends on call order: set strSelCustNum, call GetSalesOrders, then CreateFile,
' which walks dtSalesOrders through clsSLSalesOrder and appends CSV lines. The four draft,
' ordered, pick/return and invoiced loaders all fill the single mdtOrders table, so dtOrders holds
' whichever ran last.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsSLSalesOrders
    Private Const strcClass As String = "clsSLSalesOrders"

    'local variable(s) to hold property value(s)
    Private mstrError As String = "" 'local copy
    ''' <summary>
    ''' Set to True when a wrapper starts and reset in its Finally block. It is a plain flag with no
    ''' locking, so it only signals state to code that polls it.
    ''' </summary>
    Private mblnProcessing As Boolean = False

    ''' <summary>
    ''' Holds customer num and name columns from LoadCustomers, sorted by name. A new table replaces
    ''' it on each load.
    ''' </summary>
    Private mdtCustomers As New DataTable
    Private mstrSelCustNum As String = ""

    ''' <summary>
    ''' Holds SalesOrder objids for strSelCustNum, highest objid first. CreateFile reads this
    ''' table's ObjID column row by row.
    ''' </summary>
    Private mdtSalesOrders As New DataTable

    ''' <summary>
    ''' This initializer runs once, when the instance is constructed, so modSLGlobal.objSettings
    ''' must already be loaded by then. A later change to the local export path does not reach an
    ''' existing instance.
    ''' </summary>
    Private mstrDirectory As String = modSLGlobal.objSettings.strLocalExportPath

    ''' <summary>
    ''' Holds one row per SALES*.CSV file found. The next three tables hold query results: unlinked
    ''' remote orders, customer numbers with no customer row, and UPCs with no item row.
    ''' </summary>
    Private mdtLiveSales As New DataTable
    Private mdtRemoteOrders As New DataTable
    Private mdtProblemCusts As New DataTable
    Private mdtProblemItems As New DataTable

    ''' <summary>
    ''' Return-side counterparts of the four tables above: RETURNS*.CSV files, unlinked route 'CR'
    ''' remote orders, and customer and UPC mismatches limited to 'CR' orders.
    ''' </summary>
    Private mdtLiveReturns As New DataTable
    Private mdtRemoteReturns As New DataTable
    Private mdtProblemRetCusts As New DataTable
    Private mdtProblemRetItems As New DataTable

    ''' <summary>
    ''' Shared by InternalLoadDrafts, InternalLoadOrderedOrders, InternalLoadPicksAndReturns and
    ''' InternalLoadInvoicedOrdersCredits. Each one replaces it, so its rows reflect only the most
    ''' recent of those calls.
    ''' </summary>
    Private mdtOrders As New DataTable

    ''' <summary>
    ''' Holds the last message recorded by a loader or by DeleteFile. Most loaders clear it before
    ''' their query, so a stale message from an earlier call is dropped once a later load runs.
    ''' </summary>
    Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(value As String)
            mstrError = value
        End Set
    End Property

    ''' <summary>
    ''' The public setter lets callers change the flag, but every wrapper overwrites it at its own
    ''' start and end.
    ''' </summary>
    Property blnProcessing() As Boolean
        Get
            blnProcessing = mblnProcessing
        End Get
        Set(Value As Boolean)
            mblnProcessing = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the current table reference. Every loader assigns a new DataTable instead of
    ''' clearing the old one, so a reference taken before a reload keeps showing the old rows; this
    ''' holds for each dt property in this class.
    ''' </summary>
    ReadOnly Property dtCustomers() As DataTable
        Get
            dtCustomers = mdtCustomers
        End Get
    End Property

    Property strSelCustNum() As String
        Get
            strSelCustNum = mstrSelCustNum
        End Get
        Set(ByVal value As String)
            mstrSelCustNum = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other Get wrappers, this one returns False when LoadCustomers fails, after
    ''' logging the row count of whatever table is then held.
    ''' </summary>
    Public Function GetCustomers() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            ' Level 0 is used for the start and end lines. Now adds the time of day, while the
            ' error line in the Catch uses Today, which carries only the date.
            gclsSLSettings.WriteToLogFile(0, "Getting Customers: " & Now())
            If Not LoadCustomers() Then
                gclsSLSettings.WriteToLogFile(1, "***Customers: " & dtCustomers.Rows.Count)
                Return False
            End If

            gclsSLSettings.WriteToLogFile(0, "Customers Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Customers: " & Today & ": " & strError)
            Return False

        Finally
            ' Runs on every exit, including the Return False inside the Try and the Catch path, so
            ' the flag does not stay True after this call.
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Loads every customer's num and name into a new mdtCustomers in separately guarded steps:
    ''' open, read, load and close. Each step catches its own errors so the later steps still run
    ''' and the connection is still closed. The result is blnData, which is True only when the table
    ''' loaded and the close step did not throw.
    ''' </summary>
    Private Function LoadCustomers() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        ' Each call creates and disposes its own connection, so no connection is shared between
        ' loaders or between calls.
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim blnData As Boolean = False
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            ' The query sorts by name, and DataTable.Load keeps the reader's row order, so the
            ' table comes out in name order.
            strSQL = " select C.num, C.name "
            strSQL += " from seltavo.Customer C "
            strSQL += " order by C.name "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            ' The command is built on the connection opened above. If opening did not succeed, the
            ' connection is still closed, so ExecuteReader throws and the Catch records the
            ' message.
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
            blnData = False
        End Try

        'create the datatable
        Try
            ' The field starts as a table from its initializer, so this branch runs and discards
            ' the previous rows. Load then creates the num and name columns from the reader's
            ' schema.
            If mdtCustomers IsNot Nothing Then
                mdtCustomers = Nothing
                mdtCustomers = New DataTable
            End If
            mdtCustomers.Load(sqlRead)
            sqlRead.Close()

            blnData = True
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
            blnData = False
        End Try

        'close connections
        Try
            ' Close and Dispose run whether or not the read and load succeeded, because each
            ' earlier step caught its own exception.
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return blnData
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function
    Public ReadOnly Property dtSalesOrders() As DataTable
        Get
            dtSalesOrders = mdtSalesOrders
        End Get
    End Property

    ''' <summary>
    ''' Fills dtSalesOrders for strSelCustNum. The loader's result only decides whether a warning
    ''' line is logged; this function returns True unless an exception reaches its Catch. Callers
    ''' see a load failure through strError, and GetLiveSales, GetRemoteOrders, the problem-list
    ''' wrappers and the four Load wrappers follow the same pattern.
    ''' </summary>
    Public Function GetSalesOrders() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting Sales orders: " & Now())
            If Not LoadSalesOrders() Then
                gclsSLSettings.WriteToLogFile(1, "***Remote orders: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Sales orders Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Sales orders: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Selects the objids of SalesOrder rows whose customeroid belongs to a customer whose num
    ''' equals strSelCustNum. It returns True only if none of the reader, load or close steps wrote
    ''' to mstrError, which is cleared just before the query.
    ''' </summary>
    Private Function LoadSalesOrders() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select SO.objid "
            strSQL += " from seltavo.SalesOrder SO "
            ' The IN subquery accepts every customer row with that num, so customers sharing a
            ' number have their orders merged. An unknown number gives an empty table, not an
            ' error.
            strSQL += " where so.customeroid in (select objid from seltavo.customer where num = @num) "
            strSQL += " order by sO.objid desc "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            ' The customer number is passed as a parameter instead of being joined into the SQL
            ' text. AddWithValue infers an nvarchar parameter from the String value.
            sqlCmd.Parameters.AddWithValue("@num", mstrSelCustNum)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            ' A fresh table also drops any columns left by an earlier load, so objid is the only
            ' column that CreateFile sees.
            If mdtSalesOrders IsNot Nothing Then
                mdtSalesOrders = Nothing
                mdtSalesOrders = New DataTable
            End If
            mdtSalesOrders.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return mstrError = ""
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function
    'defines the Sales flat file path and filename
    Public ReadOnly Property strFilename() As String
        Get
            ' Read from objSettings on every access, so a settings change shows here without
            ' recreating this object.
            strFilename = objSettings.strSalesFilename
        End Get
    End Property

    'defines the Sales flat file path and filename
    Public ReadOnly Property strPathFile() As String
        Get
            ' CreateFile appends to this path. It comes from settings separately from
            ' mstrDirectory, which is the folder CreateFile makes sure exists.
            strPathFile = objSettings.strSalesPathFile
        End Get
    End Property

    ''' <summary>
    ''' For each objid in mdtSalesOrders, loads that order through one reused clsSLSalesOrder and
    ''' appends one CSV line per row of its dtDB to strPathFile. A row whose ID cannot be read, or
    ''' whose LoadOrder returns False, is skipped silently. Returns False only when an exception
    ''' escapes the outer loop, and never writes to strError.
    ''' </summary>
    Function CreateFile() As Boolean
        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim objRemoteOrder As clsSLSalesOrder
        Dim strID As String
        Dim strLine As String

        Try
            'Create directory if it doesn't exist
            If Not Directory.Exists(mstrDirectory) Then
                Directory.CreateDirectory(mstrDirectory)
            End If

            strID = ""
            ' One order object serves every row. Each pass reads dtDB right after that pass's own
            ' LoadOrder call.
            objRemoteOrder = New clsSLSalesOrder
            strLine = ""

            For i = 0 To mdtSalesOrders.Rows.Count - 1
                Try
                    ' The query names the column objid. DataTable column lookup falls back to a
                    ' case-insensitive match, so "ObjID" finds it. A DBNull value fails the
                    ' conversion to String, and the Catch skips that row.
                    strID = mdtSalesOrders.Rows(i).Item("ObjID")
                Catch ex0 As Exception
                    strID = ""
                    Continue For
                End Try

                'load remote order object
                Try
                    ' A False result from LoadOrder is turned into an exception so that the same
                    ' Catch skips this order and moves to the next row.
                    If Not objRemoteOrder.LoadOrder(strID) Then Throw New System.Exception("problem with order")
                Catch ex1 As Exception
                    strID = ""
                    Continue For
                End Try

                'write each line to file
                For j = 0 To objRemoteOrder.dtDB.Rows.Count - 1

                    ' Joins CustNum, ItemNum, UPC, Unit and Qty with commas and no quoting, then
                    ' adds a line break. For example, the values C1, I2, 0123, EA and 5 produce
                    ' the line C1,I2,0123,EA,5.
                    strLine = objRemoteOrder.dtDB.Rows(j)("CustNum") & "," & objRemoteOrder.dtDB.Rows(j)("ItemNum") & "," & objRemoteOrder.dtDB.Rows(j)("UPC") & "," & objRemoteOrder.dtDB.Rows(j)("Unit") & "," & objRemoteOrder.dtDB.Rows(j)("Qty") & vbNewLine
                    ' AppendAllText creates the file if it is missing, then opens, appends and
                    ' closes it for each line. Nothing here truncates the file, so a second
                    ' CreateFile run adds to the earlier output.
                    File.AppendAllText(strPathFile, strLine)

                Next
            Next

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Archives pstrFilename from objSettings.strPath into the pstrDestFolder subfolder under a
    ''' timestamped name, then deletes the original. The delete runs only after the copy succeeds,
    ''' so a failed copy leaves the source in place. Any failure returns False with the message in
    ''' strError.
    ''' </summary>
    Public Function DeleteFile(ByVal pstrDestFolder As String, ByVal pstrFilename As String) As Boolean
        Dim strBackup As String
        Dim strNewFilename As String
        Dim strPathFilename As String

        Try
            strPathFilename = modSLGlobal.objSettings.strPath & "\" & pstrFilename

            'rename file with date/time
            strBackup = DateTime.Now.Year & DateTime.Now.Month.ToString.PadLeft(2, "0") & DateTime.Now.Day.ToString.PadLeft(2, "0") & DateTime.Now.Hour.ToString.PadLeft(2, "0") & DateTime.Now.Minute.ToString.PadLeft(2, "0") & DateTime.Now.Second.ToString.PadLeft(2, "0")
            ' Upper-cases the whole name and inserts the stamp before .CSV, so sales.csv becomes
            ' SALES followed by the stamp and .CSV. A name without .CSV gets no stamp and is
            ' copied under its upper-cased name.
            strNewFilename = pstrFilename.ToUpper.Replace(".CSV", strBackup & ".CSV")
            strBackup = modSLGlobal.objSettings.strPath & "\" & pstrDestFolder & "\" & strNewFilename

            ' This check comes before the archive folder is created, so a missing source leaves
            ' the folder tree unchanged.
            If Not File.Exists(strPathFilename) Then Throw New System.Exception("***Could not delete file- doesn't exist: " & pstrFilename)
            If Not Directory.Exists(modSLGlobal.objSettings.strPath & "\" & pstrDestFolder) Then
                Directory.CreateDirectory(modSLGlobal.objSettings.strPath & "\" & pstrDestFolder)
            End If
            Try
                ' File.Copy without an overwrite flag throws when the target already exists. Two
                ' archives of the same name within one second therefore fail here, and the source
                ' is kept.
                File.Copy(strPathFilename, strBackup)
            Catch exX As Exception
                Throw New System.Exception("***Could not copy file: " & pstrFilename)
            End Try

            'move/delete file
            Try
                File.Delete(strPathFilename)
            Catch exX As Exception
                Throw New System.Exception("***Could not delete file: " & pstrFilename)
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False

        End Try

    End Function
    'items from flat file for live orders not in SLSales
    Public ReadOnly Property dtLiveSales() As DataTable
        Get
            dtLiveSales = mdtLiveSales
        End Get
    End Property

    ''' <summary>
    ''' Lists SALES*.CSV files on disk rather than querying the database, and returns a result under
    ''' the same rule as GetSalesOrders.
    ''' </summary>
    Public Function GetLiveSales() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting live Sales orders: " & Now())
            If Not LoadLiveSalesOrders() Then
                gclsSLSettings.WriteToLogFile(1, "***Live Sales orders: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Live Sales orders Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Live Sales orders: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Rebuilds mdtLiveSales with one row per file matching SALES*.CSV in objSettings.strPath. Each
    ''' row holds the file name and its creation date as a short date string in the current culture.
    ''' A missing folder makes GetFiles throw, which returns False with the message in strError.
    ''' </summary>
    Private Function LoadLiveSalesOrders() As Boolean
        'Loads SCL format data - not remote orders
        'returns true/false
        'no exceptions

        Dim objDirectory As DirectoryInfo
        Dim objFiles As FileInfo()
        Dim dr As DataRow
        Dim nFile As Integer
        Dim strFilter As String
        Dim strPath As String
        Dim objFile As FileInfo

        Try
            mstrError = ""

            strFilter = "" : nFile = 0
            If mdtLiveSales IsNot Nothing Then mdtLiveSales = Nothing
            mdtLiveSales = New DataTable

            strPath = objSettings.strPath
            objDirectory = New DirectoryInfo(strPath)
            ' The pattern match is case-insensitive on Windows file systems, and GetFiles returns
            ' names in no guaranteed order.
            objFiles = objDirectory.GetFiles("SALES*.CSV")
            For Each objFile In objFiles
                If objFile.Name.Length > 0 Then
                    nFile += 1
                    dr = mdtLiveSales.NewRow
                    ' Columns are added only when the first matching file is seen. With no
                    ' matching files, the table ends up with no columns as well as no rows.
                    If mdtLiveSales.Columns.Count = 0 Then
                        mdtLiveSales.Columns.Add("File")
                        mdtLiveSales.Columns.Add("Created")
                    End If
                    dr("File") = objFile.Name
                    dr("Created") = objFile.CreationTime.ToShortDateString
                    mdtLiveSales.Rows.Add(dr)
                End If
            Next
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Passes the file name, exactly as given, to LoadOrderFromFile on a new clsSLSalesOrder. A
    ''' False result is turned into an exception, so either case returns False; strError is not set,
    ''' so the caller has only the Boolean.
    ''' </summary>
    Public Function ImportFile(ByVal pstrFilename As String) As Boolean

        Try
            'create remote order object
            Dim objNewRemote As New clsSLSalesOrder

            If Not objNewRemote.LoadOrderFromFile(pstrFilename) Then
                Throw New System.Exception("***could not import file: " & pstrFilename)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    'Remote orders not in SLSales
    Public ReadOnly Property dtRemoteOrders() As DataTable
        Get
            dtRemoteOrders = mdtRemoteOrders
        End Get
    End Property

    ''' <summary>
    ''' Fills dtRemoteOrders through LoadRemoteOrders, with the same result rule as GetSalesOrders.
    ''' </summary>
    Public Function GetRemoteOrders() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting live Remote Orders: " & Now())
            If Not LoadRemoteOrders() Then
                gclsSLSettings.WriteToLogFile(1, "***Live Remote Orders: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Live Remote Orders Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Remote Orders: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Lists remote orders that are not yet linked to a sales order and whose customer number
    ''' exists in seltavo.Customer. There is no Route filter, so 'CR' rows appear here as well as in the
    ''' returns list.
    ''' </summary>
    Private Function LoadRemoteOrders() As Boolean
        'returns true/false
        'no exceptions

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select RO.objid "
            strSQL += " from seltavo.RemoteOrder RO "
            strSQL += " Left Join seltavo.Customer C on C.num = RO.Custnum "
            ' A left join followed by not (C.objid is null) keeps only remote orders with a
            ' matching customer, which works like an inner join. SalesOrderOID is null limits the
            ' rows to orders not yet linked. If two customer rows share a num, the order appears
            ' twice.
            strSQL += " Where RO.SalesOrderOID is null and not (C.objid is null) "
            strSQL += " order by RO.objid "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtRemoteOrders IsNot Nothing Then
                mdtRemoteOrders = Nothing
                mdtRemoteOrders = New DataTable
            End If
            mdtRemoteOrders.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            ' True only when the reader, load and close steps all left mstrError empty.
            Return mstrError = ""
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    Public ReadOnly Property dtProblemCusts() As DataTable
        Get
            dtProblemCusts = mdtProblemCusts
        End Get
    End Property

    ''' <summary>
    ''' Fills dtProblemCusts through LoadProbCusts, with the same result rule as GetSalesOrders.
    ''' </summary>
    Public Function GetProblemCusts() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting problem customers: " & Now())
            If Not LoadProbCusts() Then
                gclsSLSettings.WriteToLogFile(1, "***problem customers: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "problem customers Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting problem customers: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' There is no SalesOrderOID filter, so remote orders already linked to a sales order count
    ''' too. One row comes back per remote order, so a customer number repeats once for each of its
    ''' orders.
    ''' </summary>
    Private Function LoadProbCusts() As Boolean
        'Cust numbers that are in live orders but not in SL Customer table

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select RO.custnum "
            strSQL += " from seltavo.RemoteOrder RO "
            strSQL += " Left Join seltavo.Customer C on C.num = RO.Custnum "
            ' A remote order whose Custnum is null also matches no customer. It appears as a null
            ' row, which SQL Server sorts first in ascending order.
            strSQL += " Where C.objid is null "
            strSQL += " order by RO.custnum "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtProblemCusts IsNot Nothing Then
                mdtProblemCusts = Nothing
                mdtProblemCusts = New DataTable
            End If
            mdtProblemCusts.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return mstrError = ""
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    Public ReadOnly Property dtProblemItems() As DataTable
        Get
            dtProblemItems = mdtProblemItems
        End Get
    End Property

    ''' <summary>
    ''' Fills dtProblemItems through LoadProbItems, with the same result rule as GetSalesOrders.
    ''' </summary>
    Public Function GetProblemItems() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting problem Items: " & Now())
            If Not LoadProbItems() Then
                gclsSLSettings.WriteToLogFile(1, "***problem Items: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "problem Items Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting problem Items: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Returns one UPC per remote order line whose UPC matches no seltavo.Item num, across all routes.
    ''' A UPC on several lines repeats.
    ''' </summary>
    Private Function LoadProbItems() As Boolean
        'UPCs that are in live orders but not in SL Item table

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select ROL.UPC "
            strSQL += " from seltavo.RemoteOrderLine ROL "
            ' Lines are matched by UPC against Item.num. A line with a null UPC finds no item, so
            ' it is listed as a null row sorted first, and lines of orders already linked to sales
            ' orders are included.
            strSQL += " Left Join seltavo.Item I on I.num = ROL.UPC "
            strSQL += " Where I.objid is null "
            strSQL += " order by ROL.upc "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtProblemItems IsNot Nothing Then
                mdtProblemItems = Nothing
                mdtProblemItems = New DataTable
            End If
            mdtProblemItems.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return mstrError = ""
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    'items from flat file for live returns not in SLSales
    Public ReadOnly Property dtLiveReturns() As DataTable
        Get
            dtLiveReturns = mdtLiveReturns
        End Get
    End Property

    ''' <summary>
    ''' Lists RETURNS*.CSV files through LoadLiveSalesReturns, with the same result rule as
    ''' GetSalesOrders.
    ''' </summary>
    Public Function GetLiveReturns() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting live Sales credits: " & Now())
            If Not LoadLiveSalesReturns() Then
                gclsSLSettings.WriteToLogFile(1, "***Live Sales credits: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Live Sales credits Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Live Sales credits: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Performs the same scan as LoadLiveSalesOrders, in the same folder, but for RETURNS*.CSV, and
    ''' puts the rows in mdtLiveReturns. The two patterns do not overlap, so a file such as
    ''' RETURNS1.CSV shows only here.
    ''' </summary>
    Private Function LoadLiveSalesReturns() As Boolean
        'Loads SCL format credit data
        'returns true/false
        'no exceptions

        Dim objDirectory As DirectoryInfo
        Dim objFiles As FileInfo()
        Dim dr As DataRow
        Dim nFile As Integer
        Dim strFilter As String
        Dim strPath As String
        Dim objFile As FileInfo

        Try
            mstrError = ""

            strFilter = "" : nFile = 0
            If mdtLiveReturns IsNot Nothing Then mdtLiveReturns = Nothing
            mdtLiveReturns = New DataTable

            strPath = objSettings.strPath
            objDirectory = New DirectoryInfo(strPath)
            ' As in the sales scan, the columns exist only after a first match, so an empty folder
            ' leaves a table without columns.
            objFiles = objDirectory.GetFiles("RETURNS*.CSV")
            For Each objFile In objFiles
                If objFile.Name.Length > 0 Then
                    nFile += 1
                    dr = mdtLiveReturns.NewRow
                    If mdtLiveReturns.Columns.Count = 0 Then
                        mdtLiveReturns.Columns.Add("File")
                        mdtLiveReturns.Columns.Add("Created")
                    End If
                    dr("File") = objFile.Name
                    dr("Created") = objFile.CreationTime.ToShortDateString
                    mdtLiveReturns.Rows.Add(dr)
                End If
            Next
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Works like ImportFile but calls LoadReturnsFromFile. False from that call or any thrown
    ''' error returns False, and strError is left unchanged.
    ''' </summary>
    Public Function ImportRetFile(ByVal pstrFilename As String) As Boolean

        Try
            'create remote order object
            Dim objNewRemote As New clsSLSalesOrder

            If Not objNewRemote.LoadReturnsFromFile(pstrFilename) Then
                Throw New System.Exception("***could not import file: " & pstrFilename)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    'Remote returns not in SLSales
    Public ReadOnly Property dtRemoteReturns() As DataTable
        Get
            dtRemoteReturns = mdtRemoteReturns
        End Get
    End Property

    ''' <summary>
    ''' Fills dtRemoteReturns through LoadRemoteReturns, with the same result rule as
    ''' GetSalesOrders.
    ''' </summary>
    Public Function GetRemoteReturns() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting live Remote Returns: " & Now())
            If Not LoadRemoteReturns() Then
                gclsSLSettings.WriteToLogFile(1, "***Live Remote Returns: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Live Remote Returns Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting Remote Returns: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    Private Function LoadRemoteReturns() As Boolean
        'returns true/false
        'no exceptions

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select RO.objid "
            strSQL += " from seltavo.RemoteOrder RO "
            strSQL += " Left Join seltavo.Customer C on C.num = RO.Custnum "
            ' Uses the same conditions as LoadRemoteOrders plus Route = 'CR', so every row here
            ' also appears in dtRemoteOrders when both lists are loaded from the same data.
            strSQL += " Where RO.SalesOrderOID is null and not (C.objid is null) and RO.Route = 'CR' "
            strSQL += " order by RO.objid "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtRemoteReturns IsNot Nothing Then
                mdtRemoteReturns = Nothing
                mdtRemoteReturns = New DataTable
            End If
            mdtRemoteReturns.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return mstrError = ""
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    Public ReadOnly Property dtProblemRetCusts() As DataTable
        Get
            dtProblemRetCusts = mdtProblemRetCusts
        End Get
    End Property

    ''' <summary>
    ''' Fills dtProblemRetCusts through LoadProbRetCusts, with the same result rule as
    ''' GetSalesOrders.
    ''' </summary>
    Public Function GetProblemRetCusts() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting problem Ret customers: " & Now())
            If Not LoadProbRetCusts() Then
                gclsSLSettings.WriteToLogFile(1, "***problem Ret customers: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "problem Ret customers Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting problem Ret customers: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    ''' <summary>
    ''' Works like LoadProbCusts but is limited to remote orders on route 'CR'. It returns one row
    ''' per such order whose customer number has no customer row, including orders already linked to
    ''' a sales order.
    ''' </summary>
    Private Function LoadProbRetCusts() As Boolean
        'Cust numbers that are in live returns but not in SL Customer table

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select RO.custnum "
            strSQL += " from seltavo.RemoteOrder RO "
            strSQL += " Left Join seltavo.Customer C on C.num = RO.Custnum "
            strSQL += " Where C.objid is null and RO.Route = 'CR' "
            strSQL += " order by RO.custnum "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtProblemRetCusts IsNot Nothing Then
                mdtProblemRetCusts = Nothing
                mdtProblemRetCusts = New DataTable
            End If
            mdtProblemRetCusts.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return True
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    Public ReadOnly Property dtProblemRetItems() As DataTable
        Get
            dtProblemRetItems = mdtProblemRetItems
        End Get
    End Property

    ''' <summary>
    ''' Fills dtProblemRetItems through LoadProbRetItems, with the same result rule as
    ''' GetSalesOrders.
    ''' </summary>
    Public Function GetProblemRetItems() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Getting problem return Items: " & Now())
            If Not LoadProbRetItems() Then
                gclsSLSettings.WriteToLogFile(1, "***problem return Items: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "problem return Items Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem getting problem return Items: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try

    End Function
    Private Function LoadProbRetItems() As Boolean
        'UPCs that are in live returns but not in SL Item table

        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim strFields As String() = Nothing
        Dim strValues As String() = Nothing
        Dim strDirection As String() = Nothing
        Dim sqlRead As SqlDataReader
        Dim strIDs As String = ""
        Dim strTemp As String = ""

        Try
            With sqlCnn
                .ConnectionString = modSLGlobal.gstrAdminCnn
                .Open()
                If .State <> ConnectionState.Open Then
                End If
            End With
        Catch exOLE As OleDbException
        Catch exIV As InvalidExpressionException
        Catch ex As Exception
        End Try

        'create the SQL DataReader
        Try
            mstrError = ""
            strSQL = " select ROL.UPC "
            strSQL += " from seltavo.RemoteOrderLine ROL "
            ' The order join is a left join, but RO.Route = 'CR' in the WHERE clause rejects lines
            ' whose RemoteOrderOID matches no order, because their Route is null. Only lines of
            ' existing 'CR' orders remain.
            strSQL += " LEFT Join seltavo.RemoteOrder RO on RO.objid = ROL.RemoteOrderOID "
            strSQL += " Left Join seltavo.Item I on I.num = ROL.UPC "
            strSQL += " Where I.objid is null and RO.Route = 'CR'  "
            strSQL += " order by ROL.upc "

            If strSQL.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If
            sqlCmd = New SqlCommand(strSQL, sqlCnn)
            sqlRead = sqlCmd.ExecuteReader()
        Catch ex1 As Exception
            mstrError = ex1.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
        End Try

        'create the datatable
        Try
            If mdtProblemRetItems IsNot Nothing Then
                mdtProblemRetItems = Nothing
                mdtProblemRetItems = New DataTable
            End If
            mdtProblemRetItems.Load(sqlRead)
            sqlRead.Close()
        Catch ex2 As Exception
            mstrError = ex2.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
        End Try

        'close connections
        Try
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCnn = Nothing
            Return True
        Catch ex3 As Exception
            mstrError = ex3.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The columns come from select * over SalesOrder and object, so their names and types follow
    ''' those tables' schemas rather than anything fixed here.
    ''' </summary>
    Public ReadOnly Property dtOrders() As DataTable
        Get
            dtOrders = mdtOrders
        End Get
    End Property
    ''' <summary>
    ''' Wraps InternalLoadDrafts. A False result from that loader only triggers a warning log line,
    ''' so this function returns True unless an exception escapes.
    ''' </summary>
    Public Function LoadDrafts() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------
        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Loading drafts: " & Now())
            If Not InternalLoadDrafts() Then
                gclsSLSettings.WriteToLogFile(1, "***Load drafts: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Loading drafts Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem loading drafts: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try
    End Function
    ''' <summary>
    ''' Wraps InternalLoadOrderedOrders under the same result rule as LoadDrafts.
    ''' </summary>
    Public Function LoadOrderedOrders() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------
        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Loading Ordered Orders: " & Now())
            If Not InternalLoadOrderedOrders() Then
                gclsSLSettings.WriteToLogFile(1, "***Load Ordered Orders: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Loading Ordered Orders Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem loading Ordered Orders: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try
    End Function
    ''' <summary>
    ''' Wraps InternalLoadPicksAndReturns under the same result rule as LoadDrafts.
    ''' </summary>
    Public Function LoadPicksAndReturns() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------
        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Loading Load Picks And Returns: " & Now())
            If Not InternalLoadPicksAndReturns() Then
                gclsSLSettings.WriteToLogFile(1, "***Load Load Picks And Returns: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Loading Load Picks And Returns Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem loading Load Picks And Returns: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try
    End Function
    ''' <summary>
    ''' Wraps InternalLoadInvoicedOrdersCredits under the same result rule as LoadDrafts.
    ''' </summary>
    Public Function LoadInvoicedOrdersCredits() As Boolean
        '--------------------------------------------
        'returns false with strError if error
        '--------------------------------------------

        Try
            blnProcessing = True

            gclsSLSettings.WriteToLogFile(0, "Loading Invoiced Orders Credits: " & Now())
            If Not InternalLoadInvoicedOrdersCredits() Then
                gclsSLSettings.WriteToLogFile(1, "***Load Invoiced Orders Credits: " & dtSalesOrders.Rows.Count)
            End If

            gclsSLSettings.WriteToLogFile(0, "Loading Invoiced Orders Credits Complete: " & Now)

            blnProcessing = False
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            blnProcessing = False
            gclsSLSettings.WriteToLogFile(2, "Problem loading Invoiced Orders Credits: " & Today & ": " & strError)
            Return False

        Finally
            blnProcessing = False

        End Try
    End Function

    ''' <summary>
    ''' Loads non-deleted Status 0 sales orders into a new mdtOrders. Unlike the private loaders,
    ''' each inner step rethrows, so the outer Catch skips the remaining steps, disposes the
    ''' connection and returns False with the message in strError. Being Public, it can also be
    ''' called directly, which skips blnProcessing and the wrapper's log lines.
    ''' </summary>
    Public Function InternalLoadDrafts() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim strTemp As String = ""

        Try
            Try
                With sqlCnn
                    .ConnectionString = modSLGlobal.gstrAdminCnn
                    .Open()
                    If .State <> ConnectionState.Open Then
                    End If
                End With
            Catch exOLE As OleDbException
                ' Rethrowing as a plain Exception keeps only the message. The original exception
                ' type and stack trace are not passed on to the outer Catch.
                Throw New System.Exception(exOLE.Message)
            Catch exIV As InvalidExpressionException
                Throw New System.Exception(exIV.Message)
            Catch ex As Exception
                Throw New System.Exception(ex.Message)
            End Try

            'create the SQL DataReader
            Try
                mstrError = ""
                strSQL = " select * "
                strSQL += " from seltavo.SalesOrder SO"
                ' Only sales orders that have a seltavo.object row with clsid 22 and the same objid
                ' are returned. select * brings the columns of both tables.
                strSQL += " join seltavo.object O on (O.clsid =22 and O.objid =SO.objid)"
                ' Status is the only filter that differs between the four sibling loaders: 0 here,
                ' 1 with OrderType 0, 2 or 3, and 4. A row with any other Status, or Status 1 with
                ' another OrderType, is loaded by none of them.
                strSQL += " where(O.objdeleted = 0 And SO.Status = 0)"
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New System.Exception("Problem with SQL query: ")
                End If
                sqlCmd = New SqlCommand(strSQL, sqlCnn)
                sqlRead = sqlCmd.ExecuteReader()
            Catch ex1 As Exception
                mstrError = ex1.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                ' The full query text is logged so that the failing statement can be read from the
                ' log.
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New System.Exception(mstrError)
            End Try

            'create the recordset
            Try
                If mdtOrders IsNot Nothing Then
                    mdtOrders = Nothing
                End If
                ' Assigned before Load runs, so the previous rows are gone even when Load throws,
                ' and dtOrders is then an empty table.
                mdtOrders = New DataTable
                mdtOrders.Load(sqlRead)
                sqlRead.Close()
            Catch ex2 As Exception
                mstrError = ex2.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New System.Exception(mstrError)
            End Try

            'close connections
            Try
                ' A failure while closing is only logged, so the function still returns True even
                ' though strError now holds text.
                sqlCnn.Close()
                sqlCnn.Dispose()
                sqlCnn = Nothing
            Catch ex3 As Exception
                mstrError = ex3.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            ' Dispose on this path releases a connection that may still be open after a reader or
            ' load failure. sqlCnn is Nothing only after a successful close, which the check
            ' allows for.
            If sqlCnn IsNot Nothing Then sqlCnn.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the same three guarded steps as InternalLoadDrafts but selects Status 1 orders with
    ''' OrderType 0. It shares mdtOrders, so calling it replaces any drafts loaded earlier.
    ''' </summary>
    Public Function InternalLoadOrderedOrders() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim strTemp As String = ""

        Try
            Try
                With sqlCnn
                    .ConnectionString = modSLGlobal.gstrAdminCnn
                    .Open()
                    If .State <> ConnectionState.Open Then
                    End If
                End With
            Catch exOLE As OleDbException
                Throw New System.Exception(exOLE.Message)
            Catch exIV As InvalidExpressionException
                Throw New System.Exception(exIV.Message)
            Catch ex As Exception
                Throw New System.Exception(ex.Message)
            End Try

            'create the SQL DataReader
            Try
                mstrError = ""
                strSQL = " select * "
                strSQL += " from seltavo.SalesOrder SO"
                strSQL += " join seltavo.object O on (O.clsid =22 and O.objid =SO.objid)"
                strSQL += " where(O.objdeleted = 0 And SO.Status = 1 and SO.OrderType = 0)"
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New System.Exception("Problem with SQL query: ")
                End If
                sqlCmd = New SqlCommand(strSQL, sqlCnn)
                sqlRead = sqlCmd.ExecuteReader()
            Catch ex1 As Exception
                mstrError = ex1.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New System.Exception(mstrError)
            End Try

            'create the recordset
            Try
                If mdtOrders IsNot Nothing Then
                    mdtOrders = Nothing
                End If
                ' As in InternalLoadDrafts, the old rows are dropped here even if Load fails.
                mdtOrders = New DataTable
                mdtOrders.Load(sqlRead)
                sqlRead.Close()
            Catch ex2 As Exception
                mstrError = ex2.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New System.Exception(mstrError)
            End Try

            'close connections
            Try
                sqlCnn.Close()
                sqlCnn.Dispose()
                sqlCnn = Nothing
            Catch ex3 As Exception
                mstrError = ex3.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If sqlCnn IsNot Nothing Then sqlCnn.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the same steps as InternalLoadDrafts for Status 2 or 3. Both statuses land in one
    ''' table, and callers tell them apart by the Status column that select * brings along.
    ''' </summary>
    Public Function InternalLoadPicksAndReturns() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim strTemp As String = ""

        Try
            Try
                With sqlCnn
                    .ConnectionString = modSLGlobal.gstrAdminCnn
                    .Open()
                    If .State <> ConnectionState.Open Then
                    End If
                End With
            Catch exOLE As OleDbException
                Throw New System.Exception(exOLE.Message)
            Catch exIV As InvalidExpressionException
                Throw New System.Exception(exIV.Message)
            Catch ex As Exception
                Throw New System.Exception(ex.Message)
            End Try

            'create the SQL DataReader
            Try
                mstrError = ""
                strSQL = " select * "
                strSQL += " from seltavo.SalesOrder SO"
                strSQL += " join seltavo.object O on (O.clsid =22 and O.objid =SO.objid)"
                strSQL += " where(O.objdeleted = 0 And SO.Status in (2,3))"
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New System.Exception("Problem with SQL query: ")
                End If
                sqlCmd = New SqlCommand(strSQL, sqlCnn)
                sqlRead = sqlCmd.ExecuteReader()
            Catch ex1 As Exception
                mstrError = ex1.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New System.Exception(mstrError)
            End Try

            'create the recordset
            Try
                If mdtOrders IsNot Nothing Then
                    mdtOrders = Nothing
                End If
                ' The new table is assigned before Load, so a failed load leaves dtOrders empty
                ' rather than holding the previous status filter's rows.
                mdtOrders = New DataTable
                mdtOrders.Load(sqlRead)
                sqlRead.Close()
            Catch ex2 As Exception
                mstrError = ex2.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New System.Exception(mstrError)
            End Try

            'close connections
            Try
                sqlCnn.Close()
                sqlCnn.Dispose()
                sqlCnn = Nothing
            Catch ex3 As Exception
                mstrError = ex3.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If sqlCnn IsNot Nothing Then sqlCnn.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs the same steps as InternalLoadDrafts for Status 4 only, again replacing the shared
    ''' mdtOrders.
    ''' </summary>
    Public Function InternalLoadInvoicedOrdersCredits() As Boolean
        '------------------------------------------------
        'returns true/false
        'no exceptions
        '------------------------------------------------
        Dim strSQL As String = ""
        Dim sqlCnn As New SqlConnection
        Dim sqlCmd As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim strTemp As String = ""

        Try
            Try
                With sqlCnn
                    .ConnectionString = modSLGlobal.gstrAdminCnn
                    .Open()
                    If .State <> ConnectionState.Open Then
                    End If
                End With
            Catch exOLE As OleDbException
                Throw New System.Exception(exOLE.Message)
            Catch exIV As InvalidExpressionException
                Throw New System.Exception(exIV.Message)
            Catch ex As Exception
                Throw New System.Exception(ex.Message)
            End Try

            'create the SQL DataReader
            Try
                mstrError = ""
                strSQL = " select * "
                strSQL += " from seltavo.SalesOrder SO"
                strSQL += " join seltavo.object O on (O.clsid =22 and O.objid =SO.objid)"
                strSQL += " where(O.objdeleted = 0 And SO.Status = 4)"
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New System.Exception("Problem with SQL query: ")
                End If
                sqlCmd = New SqlCommand(strSQL, sqlCnn)
                sqlRead = sqlCmd.ExecuteReader()
            Catch ex1 As Exception
                mstrError = ex1.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New System.Exception(mstrError)
            End Try

            'create the recordset
            Try
                If mdtOrders IsNot Nothing Then
                    mdtOrders = Nothing
                End If
                ' As in the sibling loaders, the previous rows are gone before Load runs, whether
                ' or not it succeeds.
                mdtOrders = New DataTable
                mdtOrders.Load(sqlRead)
                sqlRead.Close()
            Catch ex2 As Exception
                mstrError = ex2.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New System.Exception(mstrError)
            End Try

            'close connections
            Try
                sqlCnn.Close()
                sqlCnn.Dispose()
                sqlCnn = Nothing
            Catch ex3 As Exception
                mstrError = ex3.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            ' Releases the connection after any earlier step failed; the close step's own errors
            ' never reach here, because its Catch does not rethrow.
            If sqlCnn IsNot Nothing Then sqlCnn.Dispose()
            Return False
        End Try

    End Function


End Class
