' Keeps the lines of one remote order in an in-memory DataTable and hands them out either as
' clsSLRemoteOrderLine objects or as single column values by row index. LoadByOrderID must run
' first: it replaces the table with every seltavo.remoteorderline row for the order and so gives
' it the columns that AddLine and the accessors address by name. The accessors catch their own
' failures, store the message in strError and return a fixed fallback value instead of throwing.
Imports System.Data.SqlClient
''' <summary>
''' Row indexes taken by the accessors are zero-based positions in mdtLines, valid from 0 to
''' intCount - 1.
''' </summary>
Public Class clsSLRemoteOrderLines
    ' --------------------------------------------------------------------
    ' clsSLRemoteOrderLines
    ' --------------------------------------------------------------------

    Private Const strcClass As String = "clsSLRemoteOrderLines"
    Private mdtLines As DataTable 'holds the remote order lines
    Private mstrError As String
    ''' <summary>
    ''' False until a LoadByOrderID query has filled mdtLines.
    ''' </summary>
    Private mblnLinesLoaded As Boolean

    ''' <summary>
    ''' Holds the object most recently returned by objLine; each call replaces it with a new
    ''' instance, so objects handed out earlier are not changed by later calls.
    ''' </summary>
    Private mobjLine As clsSLRemoteOrderLine
   

    Public Property strError() As String   'Exposes the string that holds the last error message that occured within an instance of this class

        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Sub New()
        ' --------------------------------------------------------------------------------
        ' New instance of clsSLRemoteOrderLines
        ' --------------------------------------------------------------------------------
        mstrError = ""
        mblnLinesLoaded = False
        If mdtLines Is Nothing Then
            ' The new table has no columns until LoadByOrderID replaces it, so AddLine and the
            ' accessors fail on it until then.
            mdtLines = New DataTable
        End If

    End Sub
    ''' <summary>
    ''' Copies the line's nine fields into a new row of the in-memory table only; nothing is written
    ''' to the database. Returns False with the message in strError when a column is missing, as
    ''' before any LoadByOrderID.
    ''' </summary>
    Public Function AddLine(ByVal pobj As clsSLRemoteOrderLine) As Boolean
        ' --------------------------------------------------------------------------------
        ' Add a line to the table
        ' --------------------------------------------------------------------------------
        Try
            ' The columns are those of seltavo.remoteorderline, as LoadByOrderID loads them.
            Dim dr As DataRow = mdtLines.NewRow()
            dr("RemoteOrderOID") = pobj.intRemoteOrderOID
            dr("LineNum") = pobj.intLineNum
            dr("UPC") = pobj.strUPC
            dr("Qty") = pobj.strQty
            dr("Sign") = pobj.strSign
            dr("Unit") = pobj.strUnit
            dr("Zeros") = pobj.strZeros
            dr("Price") = pobj.strPrice
            dr("CR") = pobj.strCR
            ' The row joins the table only at Rows.Add, so a failure on any earlier column leaves
            ' the table unchanged.
            mdtLines.Rows.Add(dr)

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Counts the rows held in memory, including lines added with AddLine after the load.
    ''' </summary>
    Public ReadOnly Property intCount() As Integer
        ' --------------------------------------------------------------------------------
        ' Return the number of lines
        ' --------------------------------------------------------------------------------
        Get
            Try
                Return mdtLines.Rows.Count

            Catch ex As Exception
                mstrError = ex.Message
                Return 0

            End Try
        End Get
    End Property
    ''' <summary>
    ''' Replaces the held lines with every line stored for the order. The ID arrives as a string and
    ''' is sent as an nvarchar parameter. Returns False when the query or the cleanup failed, with
    ''' the message in strError.
    ''' </summary>
    Public Function LoadByOrderID(ByVal pintOrderID As String) As Boolean
        ' --------------------------------------------------------------------------------
        ' Load the lines of a remote order

        ' ARGUMENTS:    pintOrderID - remote order ID
        ' --------------------------------------------------------------------------------
        Dim objCnn As New SqlClient.SqlConnection
        Dim objSQLCmd As New SqlClient.SqlCommand
        Dim objSQLDTR As SqlClient.SqlDataReader
        Dim lngRows As Integer = 0
        Dim strSQL As String = ""

        Dim intCount As Integer = 0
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

        ' strError is cleared here and the final result is read from it, so it must not be cleared
        ' again between the query and the return.
        mstrError = ""
        intCount = 0
        Try
            strSQL = "Select * from seltavo.remoteorderline where RemoteOrderOID = @Num "
            objSQLCmd = New SqlClient.SqlCommand(strSQL, objCnn)
            objSQLCmd.Parameters.AddWithValue("@Num", pintOrderID)
            ' If the connection did not open, ExecuteReader throws here, before the table is
            ' touched, so the previously held lines stay in place.
            objSQLDTR = objSQLCmd.ExecuteReader


            'Load dataset
            If mdtLines IsNot Nothing Then

                mdtLines = Nothing

            End If
            ' The fresh table takes its columns from the reader's result set, which supplies the
            ' column names that AddLine and the accessors use.
            mdtLines = New DataTable

            ' Load reads the reader to its end; a result with no rows leaves an empty table that
            ' still has the columns.
            mdtLines.Load(objSQLDTR)

            objSQLDTR.Close()

            mblnLinesLoaded = True
        Catch ex As Exception

            mstrError = ex.Message
            gclsSLSettings.WriteToLogFile(cintMAJOR, mstrError)

        End Try

        Try
            objSQLCmd.Dispose()

            objCnn.Close()
            objCnn.Dispose()
            objCnn = Nothing
            ' True exactly when no error message was recorded since it was cleared above, so a
            ' failed query followed by a clean close still returns False.
            Return mstrError = ""

        Catch ex As Exception

            mstrError = "Problem loading lines. " & ex.Message

            gclsSLSettings.WriteToLogFile(cintMAJOR, mstrError)

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds a new clsSLRemoteOrderLine from the given row on each call, and LoadFromDatatable
    ''' also runs one item query per call. Whatever the load returns, the object is handed back as
    ''' filled so far, and its intRemoteOrderOID and intLineNum stay 0 because LoadFromDatatable
    ''' does not copy them.
    ''' </summary>
    Public Function objLine(ByVal pintRow As Integer) As clsSLRemoteOrderLine
        ' --------------------------------------------------------------------------------
        ' Return the line object loaded from the given row
        ' --------------------------------------------------------------------------------
        Try
            If mobjLine IsNot Nothing Then

                mobjLine = Nothing

            End If
            mobjLine = New PeldeVia.clsSLRemoteOrderLine

            If mobjLine.LoadFromDatatable(mdtLines.Rows(pintRow)) Then

            Else
            End If

            Return mobjLine

        Catch ex As Exception

            ' A row index out of range throws at Rows(pintRow) and yields an empty line with
            ' default values; strError is not set in that case.
            Return New clsSLRemoteOrderLine

        End Try
    End Function
    ''' <summary>
    ''' The cell is converted to Integer implicitly; an out-of-range row, a DBNull cell or a value
    ''' that cannot convert returns -1 with the message in strError.
    ''' </summary>
    Public Function intRemoteOrderID(ByVal pintRow As Integer) As Integer
        ' --------------------------------------------------------------------------------
        ' Return the RemoteOrderID
        ' --------------------------------------------------------------------------------
        Try
            Return mdtLines.Rows(pintRow)("RemoteOrderOID")
        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Same rule as intRemoteOrderID: -1 on any failure, with the message in strError.
    ''' </summary>
    Public Function intLineNum(ByVal pintRow As Integer) As Integer
        ' --------------------------------------------------------------------------------
        ' Return the LineNum
        ' --------------------------------------------------------------------------------
        Try
            Return mdtLines.Rows(pintRow)("LineNum")
        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' The text accessors share one pattern: on failure each returns the fixed string in its Catch
    ''' and records the message in strError, which a successful call does not clear, so only
    ''' strError tells a fallback from a stored value.
    ''' </summary>
    Public Function strUPC(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the UPC
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("UPC")
        Catch ex As Exception
            mstrError = ex.Message
            Return "000000"
        End Try
    End Function
    Public Function strQty(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the Qty
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("Qty")
        Catch ex As Exception
            mstrError = ex.Message
            Return "000"
        End Try
    End Function
    Public Function strSign(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the sign
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("Sign")
        Catch ex As Exception
            mstrError = ex.Message
            Return "+"
        End Try
    End Function
    Public Function strUnit(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the Unit
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("Unit")
        Catch ex As Exception
            mstrError = ex.Message
            Return "0"
        End Try
    End Function
    Public Function strZeros(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the Zeros
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("Zeros")
        Catch ex As Exception
            mstrError = ex.Message
            Return "00"
        End Try
    End Function
    Public Function strPrice(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the Price
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("Price")
        Catch ex As Exception
            mstrError = ex.Message
            Return "00000"
        End Try
    End Function
    ''' <summary>
    ''' A DBNull or out-of-range row here returns the single-space fallback.
    ''' </summary>
    Public Function strCR(ByVal pintRow As Integer) As String
        ' --------------------------------------------------------------------------------
        ' Return the CR
        ' --------------------------------------------------------------------------------
        Try

            Return mdtLines.Rows(pintRow)("CR")
        Catch ex As Exception
            mstrError = ex.Message
            Return " "
        End Try
    End Function

End Class
