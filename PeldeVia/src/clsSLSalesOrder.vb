Option Strict Off
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

Public Class clsSLSalesOrder
    Public mstrError As String = ""
    Public strSO As String = ""
    Public strCustNum As String = ""
    Public strItemNum As String = ""
    Public strUPC As String = ""
    Public strUnit As String = "0"
    Public intQty As Integer = 0

    'SELTAVO database results to remote order table
    Dim mdtDB As New DataTable

    ''' <summary>
    ''' Shares its backing field with mstrError, so setting either one changes both.
    ''' </summary>
    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property


    Public ReadOnly Property dtDB() As DataTable
        Get
            dtDB = mdtDB
        End Get
    End Property

    ''' <summary>
    ''' InternalLoadSO already catches its own errors and returns False, so this handler only sees
    ''' errors that escape it.
    ''' </summary>
    Public Function LoadOrder(ByVal pstrSO As String) As Boolean
        Try
            LoadOrder = InternalLoadSO(pstrSO)
        Catch ex As Exception
            strError = ex.Message
            LoadOrder = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True with mdtDB holding the picked lines of the order, or False with strError set
    ''' and the failure logged.
    ''' </summary>
    Public Function InternalLoadSO(ByVal pstrSO As String) As Boolean
        Dim strSQL As String = ""
        Dim cn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Try

            'SCR 50207
            'Connect to Database
            Try
                cn.ConnectionString = gstrAdminCnn
                cn.Open()

                If cn.State <> ConnectionState.Open Then
                End If
            Catch ee As OleDb.OleDbException
                Throw New Exception(ee.Message)
            Catch ex As InvalidExpressionException
                Throw New Exception(ex.Message)
            Catch e As Exception
                Throw New Exception(e.Message)
            End Try

            'Retrieve picked lines of the sales order
            Try
                strError = ""
                ' UPC comes back empty so the result has the same five columns as the import
                ' files. Ordering by customer keeps each customer's lines together, the same
                ' grouping the file import expects.
                strSQL = " select C.Num as CustNum, I.Num as ItemNum " & _
                    " , '' as UPC " & _
                    " , L.Unit " & _
                    " , L.Pickedqty as Qty " & _
                    " from seltavo.salesOrderLine L " & _
                    " join seltavo.salesorder SO on (SO.objid = L.SalesOrderOID)" & _
                    " join seltavo.Customer C on (C.objid = SO.CustomerOID)" & _
                    " join seltavo.Item I on (I.objid = L.Itemoid)" & _
                    " where SO.objid = @SO and L.type = 0 and L.status = 5 " & _
                    " order by CustNum, ItemNum, Unit "

                If strSQL.Trim.Length = 0 Then
                    gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
                    Throw New Exception("Problem with SQL query: ")
                End If

                cmd = New SqlClient.SqlCommand(strSQL, cn)
                ' The order id is sent as a parameter, never joined into the SQL text.
                cmd.Parameters.AddWithValue("@SO", pstrSO)

                dr = cmd.ExecuteReader()
            Catch ex As Exception
                strError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & strError)
                gclsSLSettings.WriteToLogFile(2, "*** " & strSQL)
                Throw New Exception(strError)
            End Try

            Try
                'Release old datatable
                If mdtDB IsNot Nothing Then mdtDB = Nothing
                'Load datatable with data
                mdtDB = New DataTable
                mdtDB.Load(dr)

                dr.Close()
            Catch ex As Exception
                strError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & strError)
                Throw New Exception(strError)
            End Try

            ' A failure while closing is only logged, and the load still counts as successful
            ' because the data is already in mdtDB.
            Try
                'Close sql connection to this system
                cn.Close()
                cn.Dispose()
                cn = Nothing
            Catch ex As Exception
                strError = ex.Message
                gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & strError)
            End Try

            Return True
        Catch ex As Exception
            strError = ex.Message
            gclsSLSettings.WriteToLogFile(2, "*** Error: " & Today & ": " & strError)
            If dr IsNot Nothing Then dr.Close()
            If cn IsNot Nothing Then cn.Dispose()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The member values are the zero-based field positions in a file row. inteColCount must stay
    ''' last so that it equals the number of required fields.
    ''' </summary>
    Private Enum enumSalesColumns
        inteColCustNum
        inteColItemNum
        inteColUPC
        inteColUnit
        inteColQty
        inteColCount
    End Enum

    Dim mdtDBSales As New DataTable

    Public ReadOnly Property dtDBSales() As DataTable
        Get
            dtDBSales = mdtDBSales
        End Get
    End Property

    ''' <summary>
    ''' Returns False with strError set when the file cannot be opened or read.
    ''' </summary>
    Public Function LoadOrderFromFile(ByVal pstrFileName As String) As Boolean
        Try
            LoadOrderFromFile = InternalLoadSOFromFile(pstrFileName)
        Catch ex As Exception
            strError = ex.Message
            LoadOrderFromFile = False
        End Try
    End Function
    Dim mstrProblemLines As String = ""
    Dim mintProblemLines As Integer = 0
    Dim mintLines As Integer = 0
    ''' <summary>
    ''' Creates one remote order per run of rows with the same customer, with one detail line per
    ''' valid row. Invalid rows are skipped and listed to the user.
    ''' </summary>
    Public Function InternalLoadSOFromFile(ByVal pstrFileName As String) As Boolean
        ' The file name is taken relative to the settings folder.
        Dim strPath As String = objSettings.strPath & "\" & pstrFileName
        Dim parserImportFile As Microsoft.VisualBasic.FileIO.TextFieldParser

        'Variables needed for correct column arrangement
        Dim strLine() As String             'Store textline fields
        Dim strCustNum As String = ""
        Dim intNextRowSeq As Integer = 0    'Keep track of row number as CN changes
        Dim strItemNum As String = ""       'Hold on to this number when it moves to the next detail line

        'Create remote order object
        Dim oRmtOrd As New clsSLRemoteOrders
        Dim intRmtOrd As Integer = 0        'Keep the remote order number after creating it

        Try

            'Code now to read text from a file
            parserImportFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(strPath)

            'Instantiate what all we will need to hold text file data
            Dim intLine As Integer = 0

            Dim strPrevCustomer As String = ""      'Catch control breaks

            parserImportFile.TextFieldType = FieldType.Delimited
            ' TextFieldParser splits on commas. A comma inside a quoted field stays part of that
            ' field.
            parserImportFile.SetDelimiters(",")

            'Initialize
            mstrProblemLines = ""
            mintLines = 0
            mintProblemLines = 0

            ' Columns are added only on the first call, so repeated imports do not try to add the
            ' same column names twice.
            If mdtDBSales.Columns.Count = 0 Then
                mdtDBSales.Columns.Add("CustNum")
                mdtDBSales.Columns.Add("ItemNum")
                mdtDBSales.Columns.Add("UPC")
                mdtDBSales.Columns.Add("Unit")
                mdtDBSales.Columns.Add("Qty")
            End If

            While Not parserImportFile.EndOfData
                'Get data by line
                strLine = parserImportFile.ReadFields()

                ' A row needs at least five fields in enum order: CustNum, ItemNum, UPC, Unit,
                ' Qty. Extra fields are ignored.
                If strLine.Length < CInt(enumSalesColumns.inteColCount) Then
                    mintProblemLines = mintProblemLines + 1
                    ' Every skipped or failed row gets this number in the problem list, built from
                    ' mintLines plus the running problem count.
                    intLine = mintLines + mintProblemLines
                    mstrProblemLines = mstrProblemLines & "*** Row to short- skipped " & intLine & vbCrLf
                    Continue While
                Else
                    'Catch record if CN is 0
                    If Val(strLine(enumSalesColumns.inteColCustNum)) = 0 Then
                        mintProblemLines = mintProblemLines + 1
                        intLine = mintLines + mintProblemLines
                        mstrProblemLines = mstrProblemLines & "*** Customer number is 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Catch record if item number is 0
                    If Val(strLine(enumSalesColumns.inteColItemNum)) = 0 Then
                        mintProblemLines = mintProblemLines + 1
                        intLine = mintLines + mintProblemLines
                        mstrProblemLines = mstrProblemLines & "*** Item number is 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Catch record if Qty <= 0
                    If Val(strLine(enumSalesColumns.inteColQty)) <= 0 Then
                        mintProblemLines = mintProblemLines + 1
                        intLine = mintLines + mintProblemLines
                        mstrProblemLines = mstrProblemLines & "*** Qty is <= 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Get customer code to get sub codes for each order
                    strCustNum = strLine(enumSalesColumns.inteColCustNum)

                    'If customer number changes, create a new row (seq) number
                    'If CN changed, then create new remote order record
                    If strCustNum <> strPrevCustomer Then
                        'Use code to create new remote order/row
                        intRmtOrd = oRmtOrd.createROforCustomer(strCustNum) 'New remote order id
                        If intRmtOrd = 0 Then
                            'Bad record count
                            mintProblemLines = mintProblemLines + 1
                            intLine = mintLines + mintProblemLines
                            mstrProblemLines = mstrProblemLines & "*** Could not create remote order for customer- Exit " & intLine & vbCrLf
                            ' Stopping here ends the whole import. Orders and lines already
                            ' created stay in place, and the function still returns True after
                            ' showing the problem list.
                            Exit While
                        End If
                        'Remember customer and restart row numbering
                        strPrevCustomer = strCustNum
                        ' Detail lines are numbered from 1 within each remote order. For example,
                        ' three rows for one customer give 1, 2, 3, and the next customer starts
                        ' again at 1.
                        intNextRowSeq = 1
                    End If

                    'Get item number to get the detail info
                    strItemNum = strLine(enumSalesColumns.inteColItemNum)

                    'Use code to create new remote order detail line
                    If Not oRmtOrd.createROL(intRmtOrd,
                                             intNextRowSeq,
                                             strItemNum,
                                             strLine(enumSalesColumns.inteColUPC),
                                             strLine(enumSalesColumns.inteColUnit),
                                             strLine(enumSalesColumns.inteColQty)) Then
                        mintProblemLines = mintProblemLines + 1
                        intLine = mintLines + mintProblemLines
                        mstrProblemLines = mstrProblemLines & "*** Could not create remote order line- Exit " & intLine & vbCrLf
                        ' Stopping here leaves this customer's order partly filled and ends the
                        ' import. Later rows in the file are not read.
                        Exit While
                    End If

                    'Increment next row sequence
                    intNextRowSeq = intNextRowSeq + 1
                    mintLines = mintLines + 1
                End If
            End While

            parserImportFile.Dispose()

            'If problem lines, show the problem lines only
            If mintProblemLines > 0 Then MsgBox(mstrProblemLines)

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            If parserImportFile IsNot Nothing Then parserImportFile.Dispose()
            Return False
        End Try


    End Function

    Dim mdtDBReturns As New DataTable

    Public ReadOnly Property dtDBReturns() As DataTable
        Get
            dtDBReturns = mdtDBReturns
        End Get
    End Property

    Public Function LoadReturnsFromFile(ByVal pstrFileName As String) As Boolean
        Try
            LoadReturnsFromFile = InternalLoadReturnsFromFile(pstrFileName)
        Catch ex As Exception
            strError = ex.Message
            LoadReturnsFromFile = False
        End Try
    End Function

    Dim mstrProbRetLines As String = ""
    Dim mintProbRetLines As Integer = 0
    Dim mintRetLines As Integer = 0
    ''' <summary>
    ''' Same flow as the sales import, but it creates remote credits and keeps only rows whose
    ''' quantity is zero or below.
    ''' </summary>
    Public Function InternalLoadReturnsFromFile(ByVal pstrFileName As String) As Boolean
        Dim strPath As String = objSettings.strPath & "\" & pstrFileName
        Dim parserImportFile As Microsoft.VisualBasic.FileIO.TextFieldParser

        'Variables needed for correct column arrangement
        Dim strLine() As String             'Store textline fields
        Dim strCustNum As String = ""
        Dim intNextRowSeq As Integer = 0    'Keep track of row number as CN changes
        Dim strItemNum As String = ""       'Hold on to this number when it moves to the next detail line

        'Create remote order object
        Dim oRmtRet As New clsSLRemoteOrders
        Dim intRmtOrd As Integer = 0        'Keep the remote order number after creating it

        Try

            'Code now to read text from a file
            parserImportFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(strPath)

            'Instantiate what all we will need to hold text file data
            Dim intLine As Integer = 0

            Dim strPrevCustomer As String = ""      'Catch control breaks

            parserImportFile.TextFieldType = FieldType.Delimited
            parserImportFile.SetDelimiters(",")

            'Initialize
            mstrProbRetLines = ""
            mintRetLines = 0
            mintProbRetLines = 0

            If mdtDBReturns.Columns.Count = 0 Then
                mdtDBReturns.Columns.Add("CustNum")
                mdtDBReturns.Columns.Add("ItemNum")
                mdtDBReturns.Columns.Add("UPC")
                mdtDBReturns.Columns.Add("Unit")
                mdtDBReturns.Columns.Add("Qty")
            End If

            While Not parserImportFile.EndOfData
                'Get data by line
                strLine = parserImportFile.ReadFields()

                If strLine.Length < CInt(enumReturnsColumns.inteColCount) Then
                    mintProbRetLines = mintProbRetLines + 1
                    intLine = mintRetLines + mintProbRetLines
                    mstrProbRetLines = mstrProbRetLines & "*** Row to short- skipped " & intLine & vbCrLf
                    Continue While
                Else
                    'Catch record if CN is 0
                    If Val(strLine(enumReturnsColumns.inteColCustNum)) = 0 Then
                        mintProbRetLines = mintProbRetLines + 1
                        intLine = mintRetLines + mintProbRetLines
                        mstrProbRetLines = mstrProbRetLines & "*** Customer number is 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Catch record if item number is 0
                    If Val(strLine(enumReturnsColumns.inteColItemNum)) = 0 Then
                        mintProbRetLines = mintProbRetLines + 1
                        intLine = mintRetLines + mintProbRetLines
                        mstrProbRetLines = mstrProbRetLines & "*** Item number is 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Catch record if qty > 0
                    If Val(strLine(enumReturnsColumns.inteColQty)) > 0 Then
                        mintProbRetLines = mintProbRetLines + 1
                        intLine = mintRetLines + mintProbRetLines
                        mstrProbRetLines = mstrProbRetLines & "*** Qty is > 0- skipped " & intLine & vbCrLf
                        Continue While
                    End If

                    'Get customer code to get sub codes for each order
                    strCustNum = strLine(enumReturnsColumns.inteColCustNum)

                    'If customer number changes, create a new row (seq) number
                    'If CN changed, then create new remote order record
                    If strCustNum <> strPrevCustomer Then
                        'Use code to create new remote order/row
                        intRmtOrd = oRmtRet.createRCforCustomer(strCustNum) 'New remote return id
                        If intRmtOrd = 0 Then
                            'Bad record count
                            mintProbRetLines = mintProbRetLines + 1
                            intLine = mintRetLines + mintProbRetLines
                            mstrProbRetLines = mstrProbRetLines & "*** Could not create remote return for customer- Exit " & intLine & vbCrLf
                            Exit While
                        End If
                        'Remember customer and restart row numbering
                        strPrevCustomer = strCustNum
                        intNextRowSeq = 1
                    End If

                    'Get item number to get the detail info
                    strItemNum = strLine(enumReturnsColumns.inteColItemNum)

                    'Use code to create new remote order detail line
                    If Not oRmtRet.createRCL(intRmtOrd,
                                             intNextRowSeq,
                                             strItemNum,
                                             strLine(enumReturnsColumns.inteColUPC),
                                             strLine(enumReturnsColumns.inteColUnit),
                                             strLine(enumReturnsColumns.inteColQty)) Then
                        mintProbRetLines = mintProbRetLines + 1
                        intLine = mintRetLines + mintProbRetLines
                        mstrProbRetLines = mstrProbRetLines & "*** Could not create remote credit line- Exit " & intLine & vbCrLf
                        Exit While
                    End If

                    'Increment next row sequence
                    intNextRowSeq = intNextRowSeq + 1
                    mintRetLines = mintRetLines + 1
                End If
            End While

            parserImportFile.Dispose()

            'If problem lines, show the problem lines only
            If mintProbRetLines > 0 Then MsgBox(mstrProbRetLines)

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            If parserImportFile IsNot Nothing Then parserImportFile.Dispose()
            Return False
        End Try


    End Function

    Private Enum enumReturnsColumns
        inteColCustNum
        inteColItemNum
        inteColUPC
        inteColUnit
        inteColQty
        inteColCount
    End Enum

End Class
