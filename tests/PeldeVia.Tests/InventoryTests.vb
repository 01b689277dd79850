Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Settings > Inventory (diaSLInventory): a customer's sales orders into a sample SALES file, and
''' the clear-inventory file from the items grid, and a remote INV file made an inventory batch.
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
    Public Sub ClearInventoryWritesTenOfEachItemsStandardSellUnit()
        Dim strFile As String = PeldeVia.objSettings.strInventoryPathFile.Replace("\", "/")
        If File.Exists(strFile) Then File.Delete(strFile)
        ' A button clicks only while its tab is the one shown.
        mfrm.TabControl1.SelectedTab = mfrm.TabPage1
        Application.DoEvents()
        mfrm.btnLoadClear.PerformClick()
        mfrm.btnUpdate.PerformClick()
        mfrm.btnCreateClear.PerformClick()
        Dim dtItems As DataTable = CType(mfrm.dg.DataSource, DataTable)
        Assert.Contains("100,1,10", File.ReadAllLines(strFile))
        Assert.Equal(dtItems.Rows.Cast(Of DataRow).Select(Function(r) r("ItemNum") & "," & r("SSU") & ",10"), File.ReadAllLines(strFile))
    End Sub

    <Fact>
    Public Sub RemoteFileInTheProgramFolderBecomesInventoryBatch()
        Dim strFile As String = "INV" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper & ".CSV"
        Dim strPathFile As String = PeldeVia.objSettings.strPath & "/" & strFile
        File.WriteAllLines(strPathFile, {"100,2,2", "888,1,1"})
        ' Review Remote File lists the file when the dialog loads, and loads the listed file.
        Run("diaSLInventory_Load")
        Assert.Contains(strFile, mfrm.cboFiles.Items.Cast(Of Object).Select(Function(i) mfrm.cboFiles.GetItemText(i)))
        mfrm.cboFiles.Text = strFile
        Run("btnLoad_Click")
        ' The file comes back with each item's ObjID and standard sell unit.
        Dim drLoaded As DataRow = CType(mfrm.dg2.DataSource, DataTable).Rows(0)
        Assert.Equal({"100", "2", "2", "201", "1"}, {drLoaded("ItemNum"), drLoaded("Unit"), drLoaded("Qty"), drLoaded("ItemOID"), drLoaded("SSU")}.Select(Function(v) CStr(v)).ToArray)
        Run("btnCreateBatch_Click")
        ' The unknown item's line is left out of the batch.
        Assert.Equal("201:2", DatabaseTests.Query("select ItemOID, Unit2Qty from seltavo.InvBatchDetail where BatchOID = (select max(ObjID) from seltavo.InvBatch)").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).Single)
        File.Delete(strPathFile)
    End Sub

End Class
