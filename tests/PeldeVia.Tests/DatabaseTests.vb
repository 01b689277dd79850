Imports System.Data
Imports System.Data.SqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's database classes against the SQL Server stand-in that .ci/run starts, reached
''' through the program's own settings (DBServerName, DatabaseName, TrustedCnn), loaded as the
''' main window loads them. The test company (data/company.sql) is loaded once per database.
''' </summary>
Public Class DatabaseTests

    Shared Sub New()
        PeldeVia.objSettings.LoadGlobalRegistrySettings()
        If CInt(Scalar("select count(*) from seltavo.Customer where Num = 1001")) = 0 Then
            Scalar(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(DatabaseTests).Assembly.Location), "data", "company.sql")))
        End If
    End Sub

    ''' <summary>Every test class that reads the company calls this first (it runs the loader above).</summary>
    Friend Shared Sub UseCompany()
    End Sub

    ''' <summary>The first value the query returns; its values go in as @p0, @p1...</summary>
    Friend Shared Function Scalar(ByVal pstrSQL As String, ParamArray pobjValues() As Object) As Object
        Return Query(pstrSQL, pobjValues).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault
    End Function

    Friend Shared Function Query(ByVal pstrSQL As String, ParamArray pobjValues() As Object) As DataTable
        Using objCnn As New SqlConnection(PeldeVia.gstrCnn)
            objCnn.Open()
            Dim objCmd As New SqlCommand(pstrSQL, objCnn)
            For intValue As Integer = 0 To pobjValues.Length - 1
                objCmd.Parameters.AddWithValue("@p" & intValue, pobjValues(intValue))
            Next
            Dim dt As New DataTable
            dt.Load(objCmd.ExecuteReader())
            Return dt
        End Using
    End Function

    ''' <summary>Customer 1004's posted orders, 7, 20 and 200 days old (3, 5 and 40 of item 100), made once.</summary>
    Friend Shared Sub UsePostedHistory()
        If CInt(Scalar("select count(*) from seltavo.SalesOrder where CustomerOID = 1504")) = 0 Then
            PostedOrder(7, 3)
            PostedOrder(20, 5)
            PostedOrder(200, 40)
        End If
    End Sub

    ''' <summary>A posted sales order of customer 1004 for item 100, posted that many days ago.</summary>
    Private Shared Sub PostedOrder(ByVal intDaysAgo As Integer, ByVal intQty As Integer)
        Dim dtePosted As Date = Today.AddDays(-intDaysAgo)
        Dim intSO As Integer = CInt(Scalar("SET NOCOUNT ON INSERT INTO seltavo.SalesOrder (OrderType, CustomerOID, Status, InvoicedDate, PostedDate) " &
            "VALUES (0, 1504, 5, @p0, @p0) SELECT @@IDENTITY", dtePosted))
        Scalar("INSERT INTO seltavo.SalesOrderLine (SalesOrderOID, LineNum, Status, Type, ItemOID, OrderedQty, PickedQty, Unit) " &
            "VALUES (@p0, 1, 5, 0, 201, @p1, @p1, 1)", intSO, intQty)
    End Sub

    ''' <summary>The RemoteOrder tables and procedures, made through clsSLRODatabase where missing.</summary>
    Friend Shared Sub UseRemoteOrderTables()
        UseCompany()
        Try
            Scalar("select count(*) from seltavo.RemoteOrder")
        Catch ex As SqlException When ex.Number = 208
            CreateRemoteOrderSchema()
        End Try
    End Sub

    ''' <summary>Makes the RemoteOrder tables and procedures anew through clsSLRODatabase.</summary>
    Friend Shared Sub CreateRemoteOrderSchema()
        Dim objDB As New PeldeVia.clsSLRODatabase
        Try
            Scalar("EXEC seltavo.sp_slViewCategories")
            For intSP As Integer = 0 To 5
                objDB.intSelectedSP = intSP
                Assert.True(objDB.DeleteSP(), objDB.strError)
            Next
            For intTable As Integer = 0 To 1
                objDB.intSelectedTable = intTable
                Assert.True(objDB.DeleteTable(), objDB.strError)
            Next
        Catch ex As SqlException When ex.Number = 2812
        End Try
        For intTable As Integer = 0 To 1
            objDB.intSelectedTable = intTable
            Assert.True(objDB.CreateTable(), objDB.strError)
        Next
        For intSP As Integer = 0 To 5
            objDB.intSelectedSP = intSP
            Assert.True(objDB.CreateSP(), objDB.strError)
        Next
    End Sub

    <Fact>
    Public Sub RemoteOrderIsCreatedThroughTheProgramsProcedures()
        CreateRemoteOrderSchema()
        Dim objRO As New PeldeVia.clsSLRemoteOrder
        objRO.strRCVSRNum = "000007" : objRO.strRCVZeros = "00" : objRO.strRCVCustNum = "1234567"
        objRO.strRCVShipTo = "01" : objRO.strRCVMessage = "Leave at back" : objRO.strRCVCreated = "261215"
        objRO.strRCVRoute = "R1" : objRO.strRCVPO = "PO-1" : objRO.strRCVSource = "D"
        Dim intID As Integer = objRO.CreateRemoteOrder()
        Assert.True(intID > 0, objRO.strError)
        Dim objLoaded As New PeldeVia.clsSLRemoteOrder
        Assert.True(objLoaded.LoadByOrderID(CStr(intID)), objLoaded.strError)
        ' The procedure's varchar(6) parameter cuts the customer number.
        Assert.Equal("123456", objLoaded.strRCVCustNum)
        Assert.Equal("Leave at back", objLoaded.strRCVMessage)
        ' The next order gets the next identity.
        Assert.Equal(intID + 1, objRO.CreateRemoteOrder())
    End Sub

End Class
