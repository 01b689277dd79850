Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Settings > Import Data (diaSLImport): sales and returns files in the program's folder become
''' remote orders and then sales orders or credits; inventory files become an inventory batch; the
''' inventory snapshot grid. Run through the dialog's own handlers; MessageBoxes answers its boxes.
''' </summary>
Public Class ImportDataTests
    Inherits FormTest(Of PeldeVia.diaSLImport)

    ''' <summary>Writes a file into the program's folder and opens the dialog, which lists it.</summary>
    Private Function Prepare(ByVal pstrPrefix As String, ByVal ParamArray pstrRows() As String) As String
        Dim strFile As String = pstrPrefix & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper & ".CSV"
        File.WriteAllLines(PeldeVia.objSettings.strPath & "/" & strFile, pstrRows)
        mfrm.Show()
        Application.DoEvents()
        Return strFile
    End Function

    Private Shared Sub Check(ByVal pclb As CheckedListBox, ByVal pstrItem As String)
        For intItem As Integer = 0 To pclb.Items.Count - 1
            If pclb.GetItemText(pclb.Items(intItem)) = pstrItem Then pclb.SetItemChecked(intItem, True)
        Next
    End Sub

    Private Shared Function Texts(ByVal pclb As CheckedListBox) As String()
        Return pclb.Items.Cast(Of Object).Select(Function(i) pclb.GetItemText(i)).ToArray
    End Function

    <Fact>
    Public Sub SalesFileBecomesRemoteOrdersThenSalesOrders()
        Dim strFile As String = Prepare("SALES", "1002,100,,2,3", "1002,200,,2,1", "1002,888,,1,1", "1002,100,,1,0", "1009,100,,1,1", "1002")
        Check(mfrm.clbSalesImport, strFile)
        Run("btnSalesImport_Click")
        ' Rows too short or with no quantity are skipped and reported; the file is kept in Saved.
        Assert.Contains(mobjBoxes.Texts, Function(t) t.Contains("Qty is <= 0- skipped") AndAlso t.Contains("Row to short- skipped"))
        Assert.False(File.Exists(PeldeVia.objSettings.strPath & "/" & strFile))
        Assert.NotEmpty(Directory.GetFiles(PeldeVia.objSettings.strPath & "/Saved", strFile.Replace(".CSV", "*.CSV")))
        Assert.Contains("1009", Texts(mfrm.clbProblemCusts))
        Assert.Contains("888", Texts(mfrm.clbProblemItems).Select(Function(t) t.Trim))
        Dim intRO As Integer = CInt(DatabaseTests.Scalar("select max(ObjID) from seltavo.RemoteOrder where CustNum = '1002' and Source = 'S'"))
        mfrm.chkImportWithO.Checked = True
        Check(mfrm.clbROs, CStr(intRO))
        Run("btnROImport_Click")
        Dim drSO As DataRow = DatabaseTests.Query("select ObjID, Status, OrderType, ExcludeFromAllowances, AcceptsSubstitutions from seltavo.SalesOrder where ObjID = (select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0)", intRO).Rows(0)
        ' An imported sales order has no route: an order, in ordered status as the box says.
        Assert.Equal(1, CInt(drSO("Status")))
        Assert.Equal(0, CInt(drSO("OrderType")))
        ' Customer 1002 accepts substitutions (the customer's default) and is not excluded from allowances.
        Assert.Equal({0, 1}, {CInt(drSO("ExcludeFromAllowances")), CInt(drSO("AcceptsSubstitutions"))})
        Assert.Equal({"201:3:2", "202:1:2"}, DatabaseTests.Query("select ItemOID, OrderedQty, Unit from seltavo.SalesOrderLine where SalesOrderOID = @p0 order by LineNum", drSO("ObjID")).Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray)
    End Sub

    <Fact>
    Public Sub ReturnsFileBecomesReturnedCredit()
        Dim strFile As String = Prepare("RETURNS", "1002,100,,1,-2", "1002,200,,1,5")
        Check(mfrm.clbReturnsFile, strFile)
        Run("btnRetImportToROM_Click")
        Dim intRO As Integer = CInt(DatabaseTests.Scalar("select max(ObjID) from seltavo.RemoteOrder where CustNum = '1002' and Route = 'CR'"))
        Assert.Equal({"100"}, DatabaseTests.Query("select UPC from seltavo.RemoteOrderLine where RemoteOrderOID = @p0", intRO).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim).ToArray)
        mfrm.chkImportAsR.Checked = True
        Check(mfrm.clbRemoteReturns, CStr(intRO))
        Run("btnRetImportToSL_Click")
        Dim drSO As DataRow = DatabaseTests.Query("select Status, OrderType from seltavo.SalesOrder where ObjID = (select SalesOrderOID from seltavo.RemoteOrder where ObjID = @p0)", intRO).Rows(0)
        Assert.Equal(3, CInt(drSO("Status")))
        Assert.Equal(1, CInt(drSO("OrderType")))
    End Sub

    <Fact>
    Public Sub InventoryFileBecomesInventoryBatch()
        Dim strFile As String = Prepare("INV", "100,1,12", "200,2,3")
        Dim intBatches As Integer = CInt(DatabaseTests.Scalar("select count(*) from seltavo.InvBatch"))
        Check(mfrm.clbInvFiles, strFile)
        Run("btnImportInvFile_Click")
        Run("btnCreateInvBatch_Click")
        Assert.Empty(mobjBoxes.Texts)
        Assert.Equal(intBatches + 1, CInt(DatabaseTests.Scalar("select count(*) from seltavo.InvBatch")))
        Dim dtDetail As DataTable = DatabaseTests.Query("select ItemOID, Unit1Qty, Unit2Qty from seltavo.InvBatchDetail where BatchOID = (select max(ObjID) from seltavo.InvBatch) order by LineNum")
        Assert.Equal({"201:12:", "202::3"}, dtDetail.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1).ToString & ":" & r(2).ToString).ToArray)
    End Sub

    <Fact>
    Public Sub SnapshotGridShowsStockInStandardSellUnits()
        mfrm.Show()
        mfrm.cboSnap.SelectedIndex = 1
        Dim dtSnap As DataTable = CType(mfrm.dgSnap.DataSource, DataTable)
        ' 48 cans on hand, sold by the can.
        Assert.Equal(48D, CDec(dtSnap.Select("ItemNum = 100")(0)("SSQOH")))
        ' Its unit quantities, set in the standard sell unit, make the snapshot file.
        Dim objSnap As New PeldeVia.clsSLInvSnapshot
        Assert.True(objSnap.LoadDB() AndAlso objSnap.UpdateSSU() AndAlso objSnap.CreateFile(), objSnap.strError)
        Assert.Contains("100,1,10", File.ReadAllLines(objSnap.strPathFile))
    End Sub

End Class
