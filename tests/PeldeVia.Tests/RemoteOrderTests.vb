Imports System.Data

''' <summary>
''' Remote orders as the main window's timer makes them: an order file into RemoteOrder and
''' RemoteOrderLine (clsSLRemoteOrders.createROfromFile), then into a sales order, a credit or an
''' inventory audit batch.
''' </summary>
Public Class RemoteOrderTests

    Public Sub New()
        DatabaseTests.UseRemoteOrderTables()
    End Sub

    ''' <summary>An H record in the device layout; the PO tells the test's orders apart.</summary>
    Friend Shared Function Header(ByVal pstrCust As String, ByVal pstrRoute As String, ByVal pstrPO As String) As String
        Return "H000007" & "00" & pstrCust.PadLeft(6, "0"c) & "01" & "Ring the bell".PadRight(23) & "261215" &
            pstrRoute.PadRight(6) & pstrPO.PadRight(22) & "D"
    End Function

    Friend Shared Function Line(ByVal pstrItem As String, ByVal intQty As Integer, ByVal pstrUnit As String) As String
        Return "I" & pstrItem.PadRight(13) & intQty.ToString.PadLeft(3, "0"c) & "+" & pstrUnit & "00" & "00000" & " "
    End Function

    ''' <summary>Writes the order file and makes it a remote order; returns its ObjID.</summary>
    Friend Shared Function CreateFromFile(ByVal ParamArray pstrLines() As String) As Integer
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".001")
        File.WriteAllLines(strFile, pstrLines)
        Dim objROs As New PeldeVia.clsSLRemoteOrders
        Assert.True(objROs.createROfromFile(strFile), objROs.strError)
        Return CInt(DatabaseTests.Scalar("select max(ObjID) from seltavo.RemoteOrder where PO = @p0", pstrLines(0).Substring(52, 22).Trim))
    End Function

    Private Shared Function NewPO() As String
        Return "PO" & Guid.NewGuid.ToString("N").Substring(0, 8)
    End Function

    <Fact>
    Public Sub OrderFileBecomesRemoteOrderWithItsLines()
        Dim strPO As String = NewPO()
        Dim intRO As Integer = CreateFromFile(Header("1001", "R1", strPO), Line("100", 5, "2"), "I1234567      001+1", Line("1234567", 1, "1"), Line("200", 3, " "), "X ignored", "H000007", Line("100", 9, "1"))
        Dim dtLines As DataTable = DatabaseTests.Query("select * from seltavo.RemoteOrderLine where RemoteOrderOID = @p0 order by LineNum", intRO)
        ' The short line and the seven-digit item are skipped; so is the item after a short header.
        Assert.Equal({"100", "200"}, dtLines.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("UPC")).Trim).ToArray)
        Assert.Equal({"005", "003"}, dtLines.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Qty"))).ToArray)
        Assert.Equal("001001", CStr(DatabaseTests.Scalar("select CustNum from seltavo.RemoteOrder where ObjID = @p0", intRO)))
    End Sub

    <Fact>
    Public Sub RemoteOrderBecomesDraftSalesOrderWithItsLines()
        Dim intRO As Integer = CreateFromFile(Header("1001", "R1", NewPO()), Line("100", 5, "2"), Line("200", 3, " "), Line("999", 1, "1"))
        Dim objROs As New PeldeVia.clsSLRemoteOrders
        Assert.True(objROs.GetRemoteOrders(), objROs.strError)
        Assert.Single(objROs.dtRemoteOrders.Select("ObjID = " & intRO))
        Assert.True(objROs.CreateSalesOrder(intRO), objROs.strError)
        Dim intSO As Integer = CInt(DatabaseTests.Scalar("select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0", intRO))
        Dim drSO As DataRow = DatabaseTests.Query("select * from seltavo.SalesOrder where ObjID = @p0", intSO).Rows(0)
        Assert.Equal(1501, CInt(drSO("CustomerOID")))
        Assert.Equal(0, CInt(drSO("OrderType")))
        Assert.Equal(0, CInt(drSO("Status")))
        Assert.Equal(1, CInt(DatabaseTests.Scalar("select count(*) from seltavo.Object where ClsID = 22 and ObjID = @p0", intSO)))
        ' The unknown item 999 gets no line; a blank unit is the item's standard sell unit.
        Dim dtLines As DataTable = DatabaseTests.Query("select ItemOID, OrderedQty, Unit from seltavo.SalesOrderLine where SalesOrderOID = @p0 order by LineNum", intSO)
        Assert.Equal({"201:5:2", "202:3:2"}, dtLines.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray)
        ' Processed orders leave the current list for the history.
        Assert.True(objROs.GetRemoteOrders(), objROs.strError)
        Assert.Empty(objROs.dtRemoteOrders.Select("ObjID = " & intRO))
        Assert.True(objROs.GetHistoryRemoteOrders(), objROs.strError)
        Assert.Single(objROs.dtRemoteOrdersH.Select("ObjID = " & intRO))
    End Sub

    <Fact>
    Public Sub CreditRouteBecomesCreditOrder()
        Dim intRO As Integer = CreateFromFile(Header("1002", "CR", NewPO()), Line("100", 2, "1"))
        Dim objROs As New PeldeVia.clsSLRemoteOrders
        Assert.True(objROs.CreateSalesOrder(intRO), objROs.strError)
        Assert.Equal(1, CInt(DatabaseTests.Scalar("select OrderType from seltavo.SalesOrder where ObjID = (select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0)", intRO)))
    End Sub

    <Fact>
    Public Sub InventoryRouteBecomesAuditBatch()
        Dim intRO As Integer = CreateFromFile(Header("1001", "RTLINV", NewPO()), Line("100", 7, "1"))
        Dim objROs As New PeldeVia.clsSLRemoteOrders
        Assert.True(objROs.CreateInvAuditBatch(intRO), objROs.strError)
        ' The batch takes its own ObjID as BatchID, and the remote order points at it.
        Dim dtDetail As DataTable = DatabaseTests.Query("select D.ItemOID, D.Unit1Qty from seltavo.InvBatchDetail D join seltavo.InvBatch B on (B.ObjID = D.BatchOID and B.BatchID = B.ObjID) " &
            "where B.ObjID = (select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0)", intRO)
        Assert.Equal(1, dtDetail.Rows.Count)
        Assert.Equal(201, CInt(dtDetail.Rows(0)("ItemOID")))
        Assert.Equal(7, CInt(dtDetail.Rows(0)("Unit1Qty")))
    End Sub

End Class
