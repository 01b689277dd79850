Imports System.Data
Imports System.IO.Compression

''' <summary>
''' The jobs the main window runs from its buttons and timer stages, through its own functions:
''' order-history files per sales rep, the usage report and the automatic backup.
''' </summary>
Public Class MainWindowJobsTests

    Public Sub New()
        DatabaseTests.UseRemoteOrderTables()
        ' The VELVEVO objects the forms make would otherwise finalize through the forms' message
        ' loop, which is gone when the test run ends.
        System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    <Fact>
    Public Sub HistoryFilesOfTheLastThirteenWeeksArePublishedPerSalesRep()
        DatabaseTests.UsePostedHistory()
        Directory.CreateDirectory(HostServerTests.HostFolder("DACOFF", "S7"))
        File.WriteAllText(HostServerTests.HostFolder("DACOFF", "S7", "C009999.OSH"), "old")
        Using frmMain As New PeldeVia.frmSLROMmain
            Assert.True(CBool(FormMember.Run(frmMain, "CreateLocalHistoryFile", "S7")))
        End Using
        Dim strHost As String = HostServerTests.HostFolder("DACOFF", "S7")
        Dim strLines() As String = File.ReadAllLines(Path.Combine(strHost, "C001004.OSH"))
        Assert.StartsWith("whse,CatNo,SCNo,PCNo,Brand,PHNo,ItemNo,Item,SSU,Unit,Sellable,YTDQty,TotInv", strLines(0))
        ' The order posted 200 days ago is outside the window: 3 + 5 in two invoices.
        Dim strCola() As String = strLines.Single(Function(l) l.Contains(",Cola 12oz,")).Split(","c)
        Assert.Equal({"8", "2", "3", "5"}, strCola.Skip(11).Take(4).ToArray)
        Assert.True(File.Exists(Path.Combine(strHost, "S7.DOR")))
        ' The rep's earlier history files on the host are removed first.
        Assert.False(File.Exists(Path.Combine(strHost, "C009999.OSH")))
        Using objZip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(Path.Combine(strHost, "S7.ZIP"))
            Assert.Contains("C001004.OSH", objZip.Entries.Select(Function(e) e.Name))
        End Using
    End Sub

    <Fact>
    Public Sub UsageReportIsUploadedToTheDevicesFolder()
        Dim intRO As Integer = RemoteOrderTests.CreateFromFile(RemoteOrderTests.Header("1001", "R1", "USAGE" & Guid.NewGuid.ToString("N").Substring(0, 8)), RemoteOrderTests.Line("100", 1, "1"))
        Assert.True(New PeldeVia.clsSLRemoteOrders().CreateSalesOrder(intRO))
        Using frmMain As New PeldeVia.frmSLROMmain
            frmMain.Show()
            FormMember.Run(frmMain, "SendUsageReport", False)
            Assert.Contains("Usage report sent", frmMain.rtbLog.Text)
            frmMain.Close()
        End Using
        Dim strFile As String = HostServerTests.HostFolder("DEVICES", "Usage-" & Today.Year & Today.Month & ".dat")
        ' One line per month and sales rep: month-rep-orders.
        Assert.Matches("(?m)^" & Today.Month & "-000007-\d+\r?$", File.ReadAllText(strFile))
    End Sub

    <Fact>
    Public Sub AutomaticBackupIsZippedAndPublished()
        Using frmMain As New PeldeVia.frmSLROMmain
            frmMain.Show()
            Assert.True(CBool(FormMember.Run(frmMain, "PerformAutoBackup")))
            frmMain.Close()
        End Using
        Dim strZip As String = Directory.GetFiles(HostServerTests.HostFolder(), "Seltavo*.zip").OrderBy(Function(f) f).Last
        Using objZip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(strZip)
            Assert.EndsWith(".bak", objZip.Entries.Single.Name)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterIsRefusedAndLeavesTheLicenceAsItWas()
        Dim dteExpiration As Date = PeldeVia.gdateExpiration
        Dim strKey As String = PeldeVia.objSettings.strLicenseKey
        Using frmMain As New PeldeVia.frmSLROMmain
            FormMember.Run(frmMain, "btnRegister_Click")
            Assert.Contains("Could not register license", frmMain.rtbLog.Text)
        End Using
        Assert.Equal(dteExpiration, PeldeVia.gdateExpiration)
        Assert.Equal(strKey, PeldeVia.objSettings.strLicenseKey)
    End Sub

    <Fact>
    Public Sub TimerTakesAHostOrderToASalesOrder()
        Dim strPO As String = "TICK" & Guid.NewGuid.ToString("N").Substring(0, 8)
        File.WriteAllLines(HostServerTests.HostFolder("IN", strPO & ".001"), {RemoteOrderTests.Header("1001", "R1", strPO), RemoteOrderTests.Line("100", 2, "1")})
        Const strDone As String = "select count(*) from seltavo.RemoteOrder where PO = @p0 and SalesOrderOID is not null"
        Using objBoxes As New MessageBoxes, frmMain As New PeldeVia.frmSLROMmain
            frmMain.Show()
            ' A tick runs one stage: list the host's IN, download, read the local files, list the
            ' current orders, make their sales orders.
            For intTick As Integer = 1 To 8
                FormMember.Run(frmMain, "tmrRemote_Tick")
                If CInt(DatabaseTests.Scalar(strDone, strPO)) > 0 Then Exit For
            Next
            frmMain.Close()
        End Using
        Assert.False(File.Exists(HostServerTests.HostFolder("IN", strPO & ".001")))
        Dim drLine As DataRow = DatabaseTests.Query("select ItemOID, OrderedQty from seltavo.SalesOrderLine where SalesOrderOID = (select SalesOrderOID from seltavo.RemoteOrder where PO = @p0)", strPO).Rows.Cast(Of DataRow).Single
        Assert.Equal({201, 2}, {CInt(drLine("ItemOID")), CInt(drLine("OrderedQty"))})
    End Sub

End Class
