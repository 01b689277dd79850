Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Settings > Import Data's order processing tab (diaSLImport) moving sales orders through the
''' VELVEVO server's steps: reprice and place the drafts, pick, invoice, post.
''' </summary>
Public Class OrderProcessingTests

    Public Sub New()
        ' The VELVEVO objects the form makes would otherwise finalize through its message loop,
        ' which is gone when the test run ends.
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    <Fact>
    Public Sub DraftOrderIsRepricedPlacedPickedInvoicedAndPosted()
        DatabaseTests.UseRemoteOrderTables()
        Dim intRO As Integer = RemoteOrderTests.CreateFromFile(RemoteOrderTests.Header("1001", "R1", "POSTED" & Guid.NewGuid.ToString("N").Substring(0, 8)),
            RemoteOrderTests.Line("100", 4, "2"))
        Assert.True(New PeldeVia.clsSLRemoteOrders().CreateSalesOrder(intRO))
        Dim intSO As Integer = CInt(DatabaseTests.Scalar("select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0", intRO))
        Using frmImport As New PeldeVia.diaSLImport
            frmImport.Show()
            ' A button clicks only while its tab is the one shown.
            frmImport.TabControl1.SelectedTab = frmImport.TabPage5
            For Each objStep In {Tuple.Create(0, frmImport.btnOPReprice), Tuple.Create(1, frmImport.btnOPPlace), Tuple.Create(2, frmImport.btnOPPick),
                                 Tuple.Create(3, frmImport.btnOPInvoice), Tuple.Create(4, frmImport.btnOPPost)}
                frmImport.cboOPAction.SelectedIndex = objStep.Item1
                Application.DoEvents()
                objStep.Item2.PerformClick()
            Next
            frmImport.Close()
        End Using
        Dim drSO As DataRow = DatabaseTests.Query("select Status, PostedDate, TotalOrder from seltavo.SalesOrder where ObjID = @p0", intSO).Rows(0)
        Assert.Equal(5, CInt(drSO("Status")))
        Assert.False(IsDBNull(drSO("PostedDate")))
        ' Four cases at the pricing group's contract: list 30.00 less 0.25.
        Assert.Equal(119D, CDec(drSO("TotalOrder")))
        Assert.Equal(5, CInt(DatabaseTests.Scalar("select min(Status) from seltavo.SalesOrderLine where SalesOrderOID = @p0", intSO)))
    End Sub

End Class
