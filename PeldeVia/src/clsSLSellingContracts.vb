' Loads the selling contracts that apply to one customer's pricing group from SQL Server and picks
' the contract rows that match an item. It then turns the first chosen row into a unit price plus
' a describing comment. LoadObjects runs the query once per customer into mdtDB. GetContract
' copies matching rows into mdtDBContract. strContractValue and GetUnitPrice read only the first
' row of mdtDBContract, so GetContract must have found a contract first. Load and lookup errors
' are kept in strError, and query problems are also written through gclsSLSettings.WriteToLogFile.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Linq

Public Class clsSLSellingContracts
    Private mstrError As String
    ''' <summary>
    ''' Customer whose contracts are in mdtDB. Resetting it to lngcSELTAVONull makes the next
    ''' LoadObjects run the query again.
    ''' </summary>
    Private mlngCustomerNumber As Long
    Private mdtDB As DataTable
    Private mblnTableLoaded As Boolean
    Private mblnObjectLoaded As Boolean
    Private mblnObjectChanged As Boolean
    ''' <summary>
    ''' Rows chosen by the last successful GetContract match. It stays Nothing until the first
    ''' match, and a later call that matches nothing leaves the earlier contract in place.
    ''' </summary>
    Private mdtDBContract As DataTable
    Sub New()
        mstrError = ""
        mlngCustomerNumber = lngcSELTAVONull
        mblnTableLoaded = False
        mblnObjectLoaded = False
        mblnObjectChanged = False
    End Sub
    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

#Region " Load "
    Public Function LoadObjects(ByVal plngCustomerNumber As Long) As Boolean
        Try
            ' The query runs only when the customer changes. A repeat call for the same customer
            ' returns the earlier result, and a failed load runs the query again on the next call.
            If mlngCustomerNumber <> plngCustomerNumber Then
                mlngCustomerNumber = plngCustomerNumber
                mblnTableLoaded = False
                mblnObjectLoaded = False
                If InternalLoadObject() = True Then
                    mblnTableLoaded = True
                    If FillFromTable() = True Then
                        mblnObjectLoaded = True
                    End If
                End If
                If mblnObjectLoaded = False Then
                    mlngCustomerNumber = lngcSELTAVONull
                End If
            End If
            LoadObjects = mblnObjectLoaded
        Catch ex As Exception
            mstrError = ex.Message
            LoadObjects = False
        End Try
    End Function

    ''' <summary>
    ''' Each stage has its own Try. A failure clears lblnLoaded but the later stages still run, and
    ''' the connection is closed at the end either way.
    ''' </summary>
    Private Function InternalLoadObject() As Boolean
        Dim Sql As String = ""
        Dim objConnection As New SqlConnection
        Dim objCommand As New SqlCommand
        Dim drReader As SqlDataReader
        Dim lblnLoaded As Boolean = True


        'Perform a connection to database
        Try
            objConnection.ConnectionString = gstrAdminCnn
            objConnection.Open()
            If objConnection.State <> ConnectionState.Open Then
            End If
        Catch OleExceptionErr As OleDb.OleDbException
            lblnLoaded = False
        Catch objErr As InvalidExpressionException
            lblnLoaded = False
        Catch exc As Exception
            lblnLoaded = False
        End Try

        'Create sql command string
        Try
            mstrError = ""
            Sql = "SELECT DISTINCT O.*, S.* "
            ' Str puts a leading space before a positive number, so LTrim removes it before the
            ' class id goes into the join condition.
            Sql = Sql & " FROM seltavo.SellingContract S JOIN seltavo.Object O ON (S.ObjID = O.ObjID AND O.ClsID = " & LTrim(Str(enumSELTAVOClassID.inteSELTAVOSellingContractClass)) & ") "
            Sql = Sql & " WHERE O.objDeleted =0 " & _
                " and S.PricingGroupOID = (Select PricingGroupOID from seltavo.Customer where num = " & mlngCustomerNumber & ") "
            Sql = Sql & " ORDER BY S.PricingGroupOID, S.WhatCID, S.WhatOID, S.RestrictToUnit "
            If Sql.Trim.Length = 0 Then
                gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
            End If

            objCommand = New SqlCommand(Sql, objConnection)
            drReader = objCommand.ExecuteReader
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & mstrError)
            lblnLoaded = False
        End Try

        'Load selling Contracts datatable (mdtDB)
        Try
            If Not mdtDB Is Nothing Then
                mdtDB = Nothing
            End If
            ' A fresh table replaces the previous customer's rows, and Load reads every row the
            ' reader returns.
            mdtDB = New DataTable
            mdtDB.Load(drReader)
            drReader.Close()
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & mstrError)
            lblnLoaded = False
        End Try

        'Close connection to database
        Try
            objConnection.Close()
            objConnection.Dispose()
            objConnection = Nothing
            ' The Return sits inside this Try, so a failure while closing returns False even when
            ' the rows loaded.
            Return lblnLoaded
        Catch exc As Exception
            mstrError = exc.Message
            gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & mstrError)
            Return False
        End Try

    End Function

    Public Function FillFromTable() As Boolean
        Try
            ' Returns True without reading mdtDB, so the result of LoadObjects depends only on the
            ' query.
            FillFromTable = True
        Catch ex As Exception
            mstrError = ex.Message
            FillFromTable = False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Rows are checked as item-level (WhatCID 2), then class-level (4), then category-level (3).
    ''' mdtDBContract is assigned when an item-level row exists, or when there is no item-level row
    ''' and a class-level row exists.
    ''' Otherwise it keeps its earlier value.
    ''' </summary>
    Public Function GetContract(ByVal plngItemOID As Long, ByVal plngClassOID As Long, ByVal plngCatOID As Long, ByVal pintUnit As Integer) As Boolean
        Try
            Dim dvrows As DataTable
            Dim i, j As Integer
            dvrows = New DataTable
            j = 0
            ' Ids are written into DataTable.Select filter text, and CopyToDataTable copies the
            ' matching rows into a new table. If LoadObjects has not filled mdtDB, Select throws
            ' and the Catch returns False.
            If mdtDB.Select("WhatCID = 2 and WhatOID = " & plngItemOID).Count() <= 0 Then
                If mdtDB.Select("WhatCID = 4 and WhatOID = " & plngClassOID).Count() > 0 Then
                    mdtDBContract = mdtDB.Select("WhatCID = 4 and WhatOID = " & plngClassOID).CopyToDataTable
                    For i = 0 To mdtDBContract.Rows.Count() - 1
                        j = j + 1
                    Next
                Else
                    If mdtDB.Select("WhatCID = 3 and WhatOID = " & plngCatOID).Count() > 0 Then
                    End If
                End If
            Else
                mdtDBContract = mdtDB.Select("WhatCID = 2 and WhatOID = " & plngItemOID).CopyToDataTable
            End If

            GetContract = True
        Catch ex As Exception
            mstrError = ex.Message
            GetContract = False
        End Try
    End Function
    ''' <summary>
    ''' This is the default property, so obj("Amount") reads the first contract row as text. A
    ''' missing column, no chosen contract or an empty table all give "".
    ''' </summary>
    Default ReadOnly Property strContractValue(ByVal pstrColumnName As String) As String
        Get
            Try
                strContractValue = mdtDBContract.Rows(0).Item(pstrColumnName).ToString
            Catch ex As Exception
                strContractValue = ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Prices the first contract row from the given cost or list price and writes the result
    ''' through the ByRef arguments. There is no Try, so a missing contract throws to the caller.
    ''' Other ContractType or AmountType values leave pcurUnitPrice as passed and the comment empty.
    ''' </summary>
    Public Function GetUnitPrice(ByVal pcurNetCost As Double, ByVal pcurListPrice As Double, ByRef pcurUnitPrice As Double, ByRef pstrComment As String) As Boolean
        Dim lblnRound As Boolean = False
        Dim lstrRoundFmt As String = ""
        Dim intCheckResult As Integer

        'ContractType - 0 = Cost Plus, 1 = From List, 2 = Fixed Price
        'AmountType - 0 = $, 1 = %
        Dim curcontract As Double
        ' Val reads the leading number of the text, so an empty Amount counts as 0.
        curcontract = Val(mdtDBContract.Rows(0).Item("Amount").ToString)
        pstrComment = ""
        Select Case Val(mdtDBContract.Rows(0).Item("ContractType").ToString)
            Case 0
                If Val(mdtDBContract.Rows(0).Item("AmountType").ToString) = 0 Then
                    ' Net cost 10 with an amount of 2 gives 12, with the comment "Cost plus $
                    ' 2.00.".
                    pcurUnitPrice = pcurNetCost + curcontract
                    lblnRound = False
                    pstrComment = "Cost plus " & Format(curcontract, "$ ####0.00") & "."
                ElseIf Val(mdtDBContract.Rows(0).Item("AmountType").ToString) = 1 Then
                    ' Net cost 10 at 15 percent gives 10 + 1.5 = 11.5.
                    pcurUnitPrice = pcurNetCost + (pcurNetCost * (curcontract / 100))
                    lblnRound = True
                    pstrComment = "Cost plus " & Format(curcontract, "##0.00") & " %."
                End If
            Case 1
                If Val(mdtDBContract.Rows(0).Item("AmountType").ToString) = 0 Then
                    pcurUnitPrice = pcurListPrice - curcontract
                    lblnRound = False
                    pstrComment = "List less " & Format(curcontract, "$ ####0.00") & "."
                ElseIf Val(mdtDBContract.Rows(0).Item("AmountType").ToString) = 1 Then
                    ' List price 20 at 10 percent gives 20 - 2 = 18.
                    pcurUnitPrice = pcurListPrice - (pcurListPrice * (curcontract / 100))
                    lblnRound = True
                    pstrComment = "List less " & Format(curcontract, "##0.00") & " %."
                End If
            Case 2
                pcurUnitPrice = curcontract
                lblnRound = False
                pstrComment = "Fixed price of " & Format(curcontract, "$ ####0.00") & "."
        End Select

        ' Rounds to two decimal places by way of a formatted string that is converted back to
        ' Double.
        pcurUnitPrice = FormatNumber(pcurUnitPrice, 2)

        ' Resetting lblnRound here means the block below does not run, whatever the cases above
        ' set.
        lblnRound = False
        If lblnRound = True Then
            Dim rndmethod As Integer
            Dim rnddigit1 As Integer
            Dim rnddigit2 As Integer
            rndmethod = mdtDBContract.Rows(0).Item("RoundMethod").ToString
            rnddigit1 = Val(mdtDBContract.Rows(0).Item("RoundDigit1").ToString)
            rnddigit2 = Val(mdtDBContract.Rows(0).Item("RoundDigit2").ToString)
            FormatNumber(pcurUnitPrice, rndmethod, rnddigit1, rnddigit2, lstrRoundFmt)
            pstrComment = pstrComment & "  " & lstrRoundFmt
        End If
        GetUnitPrice = True

    End Function
End Class
