Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Settings > Inventory (diaSLInventory): a customer's sales orders into a sample SALES file, and
''' the clear-inventory batch (the items grid into an INV file, loaded and made a batch).
''' </summary>
Public Class InventoryTests
    Inherits FormTest(Of PeldeVia.diaSLInventory)

    Public Sub New()
        mfrm.Show()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub CustomersPostedOrdersBecomeSampleSalesFile()
        Dim intSO As Integer = CInt(DatabaseTests.Scalar("SET NOCOUNT ON INSERT INTO seltavo.SalesOrder (OrderType, CustomerOID, Status) VALUES (0, 1502, 5) SELECT @@IDENTITY"))
        DatabaseTests.Scalar("INSERT INTO seltavo.SalesOrderLine (SalesOrderOID, LineNum, Status, Type, ItemOID, OrderedQty, PickedQty, Unit) VALUES (@p0, 1, 5, 0, 202, 4, 4, 2)", intSO)
        Dim strFile As String = PeldeVia.objSettings.strSalesPathFile.Replace("\", "/")
        If File.Exists(strFile) Then File.Delete(strFile)
        mfrm.cboSalesCusts.Text = "1002"
        Run("cboSalesCusts_SelectedIndexChanged")
        Assert.Contains(CStr(intSO), mfrm.clbSalesOrders.Items.Cast(Of Object).Select(Function(i) mfrm.clbSalesOrders.GetItemText(i)))
        Run("btnSalesCreate_Click")
        ' CustNum,ItemNum,UPC,Unit,Qty from the order's posted lines.
        Assert.Contains("1002,200,,2,4", File.ReadAllLines(strFile))
    End Sub

    <Fact>
    Public Sub ClearInventoryBatchFromTheItemsGrid()
        Run("btnRefresh_Click")
        Dim dtItems As DataTable = CType(mfrm.dg.DataSource, DataTable)
        dtItems.Select("ItemNum = 100")(0)("Unit2Qty") = 2
        Run("btnExport_Click")
        Dim strFile As String = Path.GetFileName(PeldeVia.objSettings.strInventoryPathFile.Replace("\", "/"))
        Assert.Equal("100,2,2", File.ReadAllText(PeldeVia.objSettings.strInventoryPathFile.Replace("\", "/")).Trim)
        ' Review Remote File lists the file when the dialog loads, and loads the listed file.
        Run("diaSLInventory_Load")
        Assert.Contains(strFile, mfrm.cboFiles.Items.Cast(Of Object).Select(Function(i) mfrm.cboFiles.GetItemText(i)))
        mfrm.cboFiles.Text = strFile
        Run("btnLoad_Click")
        ' The file comes back with each item's ObjID and standard sell unit.
        Dim drLoaded As DataRow = CType(mfrm.dg2.DataSource, DataTable).Rows(0)
        Assert.Equal({"100", "2", "2", "201", "1"}, {drLoaded("ItemNum"), drLoaded("Unit"), drLoaded("Qty"), drLoaded("ItemOID"), drLoaded("SSU")}.Select(Function(v) CStr(v)).ToArray)
        Run("btnCreateBatch_Click")
        Assert.Equal("201:2", DatabaseTests.Query("select ItemOID, Unit2Qty from seltavo.InvBatchDetail where BatchOID = (select max(ObjID) from seltavo.InvBatch)").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).Single)
    End Sub

End Class
