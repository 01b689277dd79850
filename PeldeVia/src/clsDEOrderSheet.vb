' Loads sales reps, their customers and one customer's item purchase history from SQL Server into
' DataTables, and writes tables or text to files under a local folder. Callers normally go from
' LoadSRFromDB to LoadCustNumFromDB with a rep code, then to LoadOSDataFromDB with a customer
' number, setting bln13Weeks beforehand to limit the history by date. Each loader keeps its result
' in an instance field and hands the same table back through its ByRef argument. WriteToFileCSV,
' CheckFile and ClearFile set mstrFile and refresh the file date and size properties through
' DetermineFileDate. Failures are logged, stored in strError and reported as a False return.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Public Class clsDEOrderSheet ' Data Entry Order Sheet
    Private mstrMessage As String = ""
    Private mstrError As String = ""
    Private mdtSalesreps As System.Data.DataTable
    Private mdtSRCustomers As System.Data.DataTable
    Private mdtOS As System.Data.DataTable
    ''' <summary>
    ''' Read only when getOSSQL builds the history query, so it must be set before LoadOSDataFromDB
    ''' is called.
    ''' </summary>
    Private mbln13Weeks As Boolean = True ' true for last 13 weeks, false for all
    Private mstrFile As String = ""
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, so this holds that value until a file has been found.
    ''' </summary>
    Private mdteFile As Date = Nothing
    ''' <summary>
    ''' Only DetermineFileDate changes this, and only to False, when the file's last write date is
    ''' today.
    ''' </summary>
    Private mblnFileOutOfDate As Boolean = True
    Private mintFileCount As Integer = 0
    Private mstrFileDate As String = ""
    Private mlngFileSize As Long = 0

    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property

    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    ''' <summary>
    ''' Each stage runs in its own inner Try that logs a stage-specific message and rethrows. The
    ''' outer Catch logs again, disposes the connection and returns False, so pdt is assigned only
    ''' on success and keeps the caller's previous table on failure.
    ''' </summary>
    Public Function LoadSRFromDB(ByRef pdt As System.Data.DataTable) As Boolean
        Dim strSQL As String = ""
        Dim sqlDR As SqlDataReader
        Dim sqlCmd As SqlCommand
        Dim sqlCn As SqlConnection
        sqlCn = New SqlConnection
        sqlCmd = New SqlCommand
        Dim strResp As String = ""

        Try : Try
                sqlCn.ConnectionString = gstrCnn
                sqlCn.Open()
                If sqlCn.State <> ConnectionState.Open Then
                    Throw New Exception(sqlCn.State.ToString())
                End If
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message)
            Catch ex As System.Data.InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try

            Try
                mstrError = ""
                strSQL = getSRSQL()
                ' getSRSQL returns an empty string only if building the text throws, and that case
                ' is treated as a fatal query problem.
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                sqlCmd = New SqlCommand(strSQL, sqlCn)
                sqlDR = sqlCmd.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                Throw New Exception(mstrError)

            End Try

            Try
                ' A new table is created on every call, so a table returned by an earlier call
                ' stays with its caller and is not overwritten.
                If mdtSalesreps IsNot Nothing Then mdtSalesreps = Nothing
                mdtSalesreps = New System.Data.DataTable
                mdtSalesreps.Load(sqlDR)
                sqlDR.Close()

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            ' A failure while closing is logged but not rethrown, so the method still returns True
            ' with the loaded data.
            Try
                sqlCn.Close()
                sqlCn.Dispose()
                sqlCn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            pdt = mdtSalesreps
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If sqlCn IsNot Nothing Then sqlCn.Dispose()
            Return False
        End Try
    End Function

    Private Function getSRSQL() As String
        Dim strTempSQL As String = ""

        Try
            ' Null name parts become empty strings, so a rep with only a first name gets a
            ' trailing space, not a null Salesrep.
            strTempSQL = "select distinct sr.Code as SR, (Isnull(SR.FirstName,'') + ' ' + Isnull(SR.LastName,'')) as Salesrep "
            ' Only reps whose matching object row is not marked deleted are returned; DISTINCT
            ' removes duplicate code and name pairs.
            strTempSQL &= "  from seltavo.SalesRep SR JOIN seltavo.object O on (O.clsid=16 and O.objid = SR.objid) "
            strTempSQL &= "  where O.objDeleted = 0 "

            Return strTempSQL
        Catch ex As Exception
            Return strTempSQL
        End Try
    End Function

    ''' <summary>
    ''' Works like LoadSRFromDB. An empty pstrSRNum returns every customer that has at least one
    ''' sales order.
    ''' </summary>
    Public Function LoadCustNumFromDB(ByRef pdt As System.Data.DataTable, Optional ByVal pstrSRNum As String = "") As Boolean
        Dim strSQL As String = ""
        Dim sqlDR As SqlDataReader
        Dim sqlCmd As SqlCommand
        Dim sqlCn As SqlConnection
        sqlCn = New SqlConnection
        sqlCmd = New SqlCommand
        Dim strResp As String = ""

        Try : Try
                sqlCn.ConnectionString = gstrCnn
                sqlCn.Open()
                If sqlCn.State <> ConnectionState.Open Then
                    Throw New Exception(sqlCn.State.ToString())
                End If
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message)
            Catch ex As System.Data.InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try

            Try
                mstrError = ""
                strSQL = getCustNumSQL(pstrSRNum)
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                sqlCmd = New SqlCommand(strSQL, sqlCn)
                ' The parameter is added even when the query text has no @SRNum, which happens
                ' when pstrSRNum is blank.
                sqlCmd.Parameters.AddWithValue("@SRNum", pstrSRNum)
                sqlDR = sqlCmd.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                Throw New Exception(mstrError)

            End Try

            Try
                If mdtSRCustomers IsNot Nothing Then mdtSRCustomers = Nothing
                mdtSRCustomers = New System.Data.DataTable
                mdtSRCustomers.Load(sqlDR)
                sqlDR.Close()

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            Try
                sqlCn.Close()
                sqlCn.Dispose()
                sqlCn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            pdt = mdtSRCustomers
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If sqlCn IsNot Nothing Then sqlCn.Dispose()
            Return False
        End Try
    End Function

    Private Function getCustNumSQL(Optional ByVal pstrSRNum As String = "") As String
        Dim strTempSQL As String = ""

        Try
            strTempSQL = "select distinct C.Num as CustNum , C.Name as Customer "
            ' The inner join to salesorder keeps only customers with orders, and DISTINCT
            ' collapses the one row per order into one row per customer.
            strTempSQL &= " from seltavo.salesorder SO "
            strTempSQL &= " join seltavo.customer C on (C.ObjID = SO.customerOID ) "
            ' The rep code is passed as a parameter, not pasted into the text; a blank or
            ' whitespace-only code leaves out the filter entirely.
            If pstrSRNum.Trim.Length > 0 Then
                strTempSQL &= " where c.SalesRepOID in (select ObjID from seltavo.SalesRep where Code = @SRNum) "
            End If
            strTempSQL &= " order by customer "

            Return strTempSQL
        Catch ex As Exception
            Return strTempSQL
        End Try
    End Function
    Public Property bln13Weeks() As Boolean
        Get
            Return mbln13Weeks
        End Get
        Set(ByVal Value As Boolean)
            mbln13Weeks = Value
        End Set
    End Property

    ''' <summary>
    ''' Works like LoadSRFromDB, loading one row per item and unit the customer has bought. Whether
    ''' the rows are limited by date depends on bln13Weeks at call time.
    ''' </summary>
    Public Function LoadOSDataFromDB(ByRef pdt As System.Data.DataTable, ByVal pstrCustNum As String) As Boolean
        Dim strSQL As String = ""
        Dim sqlDR As SqlDataReader
        Dim sqlCmd As SqlCommand
        Dim sqlCn As SqlConnection
        sqlCn = New SqlConnection
        sqlCmd = New SqlCommand
        Dim strResp As String = ""

        Try : Try
                sqlCn.ConnectionString = gstrCnn
                sqlCn.Open()
                If sqlCn.State <> ConnectionState.Open Then
                    Throw New Exception(sqlCn.State.ToString())
                End If
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message)
            Catch ex As System.Data.InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch ex As Exception
                Throw New Exception(ex.Message)
            End Try

            Try
                mstrError = ""
                strSQL = getOSSQL(pstrCustNum)
                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")

                End If

                sqlCmd = New SqlCommand(strSQL, sqlCn)
                sqlCmd.Parameters.AddWithValue("@CustNum", pstrCustNum)
                sqlDR = sqlCmd.ExecuteReader

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                Throw New Exception(mstrError)

            End Try

            Try
                If mdtOS IsNot Nothing Then mdtOS = Nothing
                mdtOS = New System.Data.DataTable
                mdtOS.Load(sqlDR)
                sqlDR.Close()

            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(mstrError)
            End Try

            Try
                sqlCn.Close()
                sqlCn.Dispose()
                sqlCn = Nothing
            Catch ex As Exception
                mstrError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try
            pdt = mdtOS
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If sqlCn IsNot Nothing Then sqlCn.Dispose()
            Return False
        End Try
    End Function

    Private Function getOSSQL(ByVal pstrCustNum As String) As String
        Dim strTempSQL As String = ""
        Dim dteMonthAgo As Date
        Dim dteToday As Date

        dteToday = Today
        ' The cutoff is three calendar months before today, not a count of weeks.
        dteMonthAgo = DateAdd(DateInterval.Month, -3, dteToday)
        Try
            ' whse and PHNo are constant text values, and a null manufacturer id is reported as 1.
            strTempSQL = "select '1' as whse, I.CategoryOID as CatNo, I.ClassOID as SCNo, isnull(I.MnfrOID,1) as PCNo, I.BrandOID as Brand, '0000' as PHNo "
            strTempSQL &= " , I.Num as ItemNo, I.Name as Item, I.stdsellunit as SSU, SOL.unit, "
            strTempSQL &= " case I.SellingStatus when 1 then 'Y' else 'N' end as Sellable, "
            ' All aggregates use PickedQty per group. For example, picked quantities 2, 5 and 5
            ' give YTDQty 12, TotInv 3, MinQty 2, MaxQty 5 and AvgQty 5, since AVG over an integer
            ' column is integer division on SQL Server.
            strTempSQL &= " SUM(PickedQty) as YTDQty, Count(PickedQty) as TotInv, min(PickedQty) as MinQty "
            strTempSQL &= " , max(PickedQty) as MaxQty, avg(PickedQty) as AvgQty "
            strTempSQL &= " , cast(max(invoiceddate) as date) as LastPurchased "
            strTempSQL &= " from seltavo.SalesOrderLine SOL JOIN seltavo.salesorder SO on (so.objid = sol.salesorderoid) "
            strTempSQL &= " left join seltavo.Item I on (I.objid = sol.ItemOID) "
            strTempSQL &= " where sol.Type = 0 and SOL.Status in (5,6) and SO.customerOID in (Select objid from seltavo.Customer C where C.num = @CustNum)"
            If bln13Weeks = True Then
                ' The dates are concatenated as text through VB's culture-dependent Date to String
                ' conversion, so the server has to accept that format. BETWEEN includes both ends.
                strTempSQL &= " and SO.PostedDate between '" & dteMonthAgo & "' and '" & dteToday & "' "
            End If
            ' The group list matches every non-aggregated column in the select list except the
            ' constant ones, which SQL Server requires.
            strTempSQL &= " group by I.CategoryOID, I.ClassOID, I.MnfrOID, I.BrandOID, I.Num, I.Name, I.StdSellUnit, SOL.unit, I.SellingStatus  "
            strTempSQL &= " order by itemno "

            Return strTempSQL
        Catch ex As Exception
            Return strTempSQL
        End Try
    End Function

    ''' <summary>
    ''' Comes from the shared settings object. CheckFile and ClearFile use it as their folder, while
    ''' WriteToFileCSV and WriteToFile take their folder as an argument.
    ''' </summary>
    Public ReadOnly Property strPath() As String
        Get
            Return gclsSLSettings.strLocalImportPath
        End Get
    End Property

    Public ReadOnly Property intFileCount() As Integer
        Get
            Return mintFileCount
        End Get
    End Property

    Public ReadOnly Property strFileDate() As String
        Get
            Return mstrFileDate
        End Get
    End Property

    ''' <summary>
    ''' CInt throws OverflowException if the stored size is over Integer.MaxValue bytes.
    ''' </summary>
    Public ReadOnly Property lngFileSize() As Integer
        Get
            Return CInt(mlngFileSize)
        End Get
    End Property

    ''' <summary>
    ''' Writes comma-separated output, then refreshes strFileDate and lngFileSize for the new file.
    ''' An error inside DataTable2CSV is kept in strError, but this method still returns True.
    ''' </summary>
    Public Function WriteToFileCSV(ByVal pstrPath As String, ByVal pstrFile As String, ByVal pdt As System.Data.DataTable) As Boolean
        Try
            Dim strPathFile As String
            Dim strPath As String

            mstrFile = pstrPath & "\" & pstrFile

            strPath = pstrPath
            If Not Directory.Exists(strPath) Then
                Directory.CreateDirectory(strPath)
            End If
            DataTable2CSV(pdt, mstrFile, ",")

            DetermineFileDate(mstrFile)
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Overwrites any existing file with pstrData plus a line break. It sets mstrFile but leaves
    ''' the file date and size properties unchanged.
    ''' </summary>
    Public Function WriteToFile(ByVal pstrPath As String, ByVal pstrFile As String, ByVal pstrData As String) As Boolean
        Try
            Dim strPathFile As String
            Dim strPath As String

            mstrFile = pstrPath & "\" & pstrFile

            strPath = pstrPath
            If Not Directory.Exists(strPath) Then
                Directory.CreateDirectory(strPath)
            End If
            Using outputWriter As StreamWriter = New StreamWriter(mstrFile)
                outputWriter.WriteLine(pstrData)
            End Using
            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False

        End Try
    End Function

    ''' <summary>
    ''' The two-argument overload separates fields with tabs.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String)
        Call DataTable2CSV(table, filename, ControlChars.Tab)
    End Sub

    ''' <summary>
    ''' Writes a header row of column names and then one line per row. Values are written as they
    ''' are, without quoting or escaping, so a value containing sepChar shifts the columns that
    ''' follow.
    ''' </summary>
    Public Sub DataTable2CSV(ByVal table As DataTable, ByVal filename As String, ByVal sepChar As String)
        ' open file for writing
        Dim writer As System.IO.StreamWriter = New System.IO.StreamWriter(filename)
        Dim strRow As String = ""

        Try
            ' first write a line with the columns name
            Dim sep As String = ""
            Dim builder As StringBuilder = New StringBuilder
            For Each col As DataColumn In table.Columns
                ' Setting sep after the first append puts separators only between fields, never at
                ' the start of a line.
                builder.Append(sep).Append(col.ColumnName)
                sep = sepChar
            Next
            writer.WriteLine(builder.ToString())

            ' then write all the rows
            For Each row As DataRow In table.Rows
                sep = ""
                builder = New StringBuilder

                For Each col As DataColumn In table.Columns
                    builder.Append(sep).Append(row(col.ColumnName))
                    sep = sepChar
                Next
                ' The replace runs over the whole joined line, so it strips the midnight time
                ' suffix from date values and also from any text value that happens to contain it.
                strRow = builder.ToString.Replace(" 12:00:00 AM", "")
                writer.WriteLine(strRow)
            Next
        Catch ex As Exception
            mstrError = ex.Message
        End Try
        ' Runs after the Catch as well, so a write that fails partway still closes the file and
        ' leaves the lines already written.
        writer.Close()
    End Sub

    ''' <summary>
    ''' Returns False only if the outer block fails. A missing file gives an empty strFileDate and
    ''' size 0, and an error while reading file info gives "Never"; both cases still return True.
    ''' </summary>
    Private Function DetermineFileDate(ByVal pstrPathFile As String) As Boolean
        Dim dir As IO.FileInfo
        Try : Try
                ' Cleared first so a missing or unreadable file never keeps the size from an
                ' earlier call.
                mlngFileSize = 0
                dir = New IO.FileInfo(pstrPathFile)
                If dir.Exists Then
                    mdteFile = dir.LastWriteTime.Date
                    If mdteFile = Today.Date Then
                        mblnFileOutOfDate = False
                    End If
                    ' This is an implicit Date to String conversion; because the value is at
                    ' midnight, VB writes only the date part in the current culture's format.
                    mstrFileDate = mdteFile.Date
                    mlngFileSize = dir.Length
                Else
                    mstrFileDate = ""
                End If
            Catch ex As Exception
                mstrFileDate = "Never"
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Points mstrFile at pstrFile in the settings folder, creating the folder if needed, and
    ''' refreshes the file date and size properties from disk.
    ''' </summary>
    Public Function CheckFile(ByVal pstrFile As String) As Boolean
        ' This local hides the strMessage property and stays empty here, so only mstrError ends up
        ' in the thrown message.
        Dim strMessage As String = ""

        Try
            mstrFile = strPath & "\" & pstrFile
            Dim strLocalPath As String
            strLocalPath = strPath
            If Not Directory.Exists(strLocalPath) Then
                Directory.CreateDirectory(strLocalPath)
            End If
            If Not DetermineFileDate(Me.mstrFile) Then
                If strMessage.Trim.Length > 0 Then
                    Throw New Exception(strMessage & ". " & mstrError)
                Else
                    Throw New Exception(mstrError)
                End If
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Refreshes file info like CheckFile. With pblnDeleteExisting it also removes the file and
    ''' then recreates it as a zero-length file.
    ''' </summary>
    Public Function ClearFile(ByVal pstrFile As String, Optional ByVal pblnDeleteExisting As Boolean = False) As Boolean
        Dim strMessage As String = ""

        Try
            mstrFile = strPath & "\" & pstrFile
            Dim strLocalPath As String
            Dim strPathFile As String
            strLocalPath = strPath
            If Not Directory.Exists(strLocalPath) Then
                Directory.CreateDirectory(strLocalPath)
            End If
            Try
                If pblnDeleteExisting = True Then
                    If File.Exists(mstrFile) Then
                        File.Delete(mstrFile)
                    End If
                End If
            Catch ex As Exception
                ' A failed delete is remembered and added to any later error message, but it does
                ' not stop the method.
                strMessage = ex.Message
            End Try
            'file does not exist so assume not being used....
            If Not DetermineFileDate(mstrFile) Then
                If strMessage.Trim.Length > 0 Then
                    Throw New Exception(strMessage & ". " & mstrError)
                Else
                    Throw New Exception(mstrError)
                End If
            End If
            If pblnDeleteExisting = True Then
                ' Close releases the FileStream that File.Create returns, so the new empty file is
                ' not left locked.
                File.Create(mstrFile).Close()
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

End Class
