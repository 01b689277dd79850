Imports System.Data
Imports System.Windows.Forms

''' <summary>
''' Settings > Host Settings (frmDEMaintenance). Authorize asks the authentication host, whose
''' stand-in refuses, so the sections stay locked; their jobs are run behind that check through the
''' form's own handlers, as its buttons run them. The program's message boxes are answered by
''' MessageBoxes.
''' </summary>
Public Class HostSettingsTests
    Inherits FormTest(Of PeldeVia.frmDEMaintenance)

    ''' <summary>
    ''' DoEvents handles the messages queued by Show, so the form's load work is done before any
    ''' test touches its controls.
    ''' </summary>
    Public Sub New()
        mfrm.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The placeholder row that a grid shows for adding a new row is left out of the count. With
    ''' three data rows, pdg.Rows.Count gives 4 and this gives 3.
    ''' </summary>
    Private Shared Function Rows(ByVal pdg As DataGridView) As Integer
        Return pdg.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub AuthorizeIsRefusedAndTheSectionsStayLocked()
        mfrm.txtAuthUser.Text = "ACME01"
        mfrm.txtAuthPass.Text = "secret"
        ' The click handler is run by name, as the button would run it. Every message box it
        ' raises is collected in mobjBoxes.Texts rather than shown.
        Run("btnAuthorize_Click")
        Assert.Contains(mobjBoxes.Texts, Function(t) t.Contains("Could not sign in to the authorization site"))
        Assert.False(mfrm.grpUsers.Enabled)
        Assert.False(mfrm.grpScans1.Enabled)
        Assert.False(mfrm.grpPrice1.Enabled)
        ' The support unlock (SupportAdmin and the support login) is refused as well.
        mfrm.txtAuthUser.Text = "SupportAdmin"
        ' The Validated handler runs explicitly, because setting Text alone does not validate the
        ' control.
        Run("txtAuthUser_Validated")
        ' btnUnlock_Click opens a modal diaLogin, and Run does not return until that dialog
        ' closes. A WinForms Timer ticks on the UI thread inside the dialog's message loop, so
        ' every 50 ms it fills any open diaLogin and presses OK. ToList copies OpenForms first,
        ' because pressing OK can close the dialog while the loop runs. Using stops the timer once
        ' Run returns.
        Using tmrLogin As New Timer With {.Interval = 50}
            AddHandler tmrLogin.Tick, Sub()
                                          For Each dlg As PeldeVia.diaLogin In Application.OpenForms.OfType(Of PeldeVia.diaLogin).ToList
                                              dlg.txtUsername.Text = "SupportAdmin"
                                              FormMember.Run(dlg, "btnOK_Click")
                                          Next
                                      End Sub
            tmrLogin.Start()
            Run("btnUnlock_Click")
        End Using
        ' The dialog's password is never filled, so the refusal is the incorrect-password message.
        Assert.Contains(mobjBoxes.Texts, Function(t) t.StartsWith("Incorrect password"))
        Assert.False(mfrm.TabControl1.Enabled)
    End Sub

    <Fact>
    Public Sub SummaryListsTheHostsUsersAndTheirSettings()
        ' The user file, its own settings file and one order in COPY are written straight into the
        ' host's folders for the summary to find.
        File.WriteAllText(HostServerTests.HostFolder("DEVICES", "S000008.DAT"), "user")
        File.WriteAllText(HostServerTests.HostFolder("DEVICES", "S000008.INI"), "[Host Settings]" & vbCrLf)
        File.WriteAllText(HostServerTests.HostFolder("COPY", "S000008.001"), "H")
        ' Each section is cleared and then loaded again. The summary is built from what getUsers,
        ' getOrders and getSettings loaded, so those calls come first. Each returns True on
        ' success.
        Run("clearUsers") : Run("clearOrders") : Run("clearSettings")
        Assert.True(CBool(Run("getUsers")))
        Assert.True(CBool(Run("getOrders")))
        Assert.True(CBool(Run("getSettings")))
        Assert.True(CBool(Run("PerformSummaryRefresh")))
        Dim dtSummary As DataTable = CType(mfrm.dgSummary.DataSource, DataTable)
        ' A user with its own settings file shows it; a sales rep without one gets SALESREP.INI.
        Assert.Equal("S000008.INI", CStr(dtSummary.Select("User = 'S000008'")(0)("Settings")))
        ' Its orders are those in the host's COPY folder.
        Assert.Equal(1, CInt(dtSummary.Select("User = 'S000008'")(0)("Orders")))
        ' PerformOrderRefresh lists the orders of the user named in cboDevice.
        mfrm.cboDevice.Text = "S000008.DAT"
        Assert.True(CBool(Run("PerformOrderRefresh")))
    End Sub

    <Fact>
    Public Sub UserIsAddedWithSettingsPriceAndHistoryThenDeleted()
        ' These posted orders give rep 7's customer 1004 some history for the new user's history
        ' folder.
        DatabaseTests.UsePostedHistory()
        ' The dialog is shown modeless so that its fields can be set and its publish handler
        ' called directly. Using disposes it afterwards.
        Using dlgAdd As New PeldeVia.diaSLAddUserLicense
            dlgAdd.Show()
            ' The first mode whose text starts with "S" is chosen. If none matches, FindIndex
            ' gives -1, which clears the selection.
            dlgAdd.cboMode.SelectedIndex = dlgAdd.cboMode.Items.Cast(Of Object).ToList.FindIndex(Function(m) CStr(m).StartsWith("S"))
            ' With number 7 and the first device, the checks below expect the user files S7A.DAT
            ' and S7A.INI.
            dlgAdd.txtNumber.Text = "7"
            dlgAdd.cboDevice.SelectedIndex = 0
            dlgAdd.chkINI.Checked = True
            FormMember.Run(dlgAdd, "btnPublish_Click")
        End Using
        ' The collected message texts become the failure message, so any error box shows up in the
        ' test output.
        Assert.True(File.Exists(HostServerTests.HostFolder("DEVICES", "S7A.DAT")), String.Join("|", mobjBoxes.Texts))
        Assert.Contains("Mode^Salesrep Mode", File.ReadAllText(HostServerTests.HostFolder("DEVICES", "S7A.INI")))
        ' The user's history folder gets the rep's order-history files.
        Assert.Contains(mobjBoxes.Texts, Function(t) t.Contains("Files published successfully."))
        ' The users are loaded again so that S7A is listed before PerformUserDelete picks it from
        ' cboDevice.
        Run("clearUsers") : Run("clearOrders")
        Assert.True(CBool(Run("getUsers")))
        mfrm.cboDevice.Text = "S7A.DAT"
        Assert.True(CBool(Run("PerformUserDelete")), String.Join("|", mobjBoxes.Texts))
        Assert.False(File.Exists(HostServerTests.HostFolder("DEVICES", "S7A.DAT")))
    End Sub

    <Fact>
    Public Sub DeviceSettingsAreSavedPublishedAndDeleted()
        ' This name becomes the settings file C0010019.INI in the host's DEVICES folder.
        mfrm.txtManualLoad.Text = "C0010019"
        mfrm.chkBinary.Checked = True
        mfrm.nudDownloadMethod.Value = 7
        Run("btnINISave_Click")
        Dim strINI As String = File.ReadAllText(HostServerTests.HostFolder("DEVICES", "C0010019.INI"))
        ' Sections of lines Setting^Value.
        Assert.Matches("(?m)^\[H", strINI)
        ' (?m) lets ^ and $ match at each line. \r? is needed because in .NET $ matches only
        ' before \n, and the file may end its lines with CRLF.
        Assert.Matches("(?m)^DownloadMethod\^7\r?$", strINI)
        ' Loaded back from the host into the section's controls.
        Run("clearSettingsDetail")
        ' The file to load is taken from cboINI's text.
        mfrm.cboINI.Text = "C0010019.INI"
        Assert.True(CBool(Run("PerformRestrictionRefresh")))
        ' 7D is used because NumericUpDown.Value is a Decimal.
        Assert.Equal(7D, mfrm.nudDownloadMethod.Value)
        Assert.True(mfrm.chkBinary.Checked)
        Run("btnDealSave_Click")
        Assert.True(File.Exists(HostServerTests.HostFolder("OUT", "C0010019.TCK")), String.Join("|", mobjBoxes.Texts))
        ' cboINI is set again before the delete, because PerformINIDelete takes the file name from
        ' it.
        mfrm.cboINI.Text = "C0010019.INI"
        Run("PerformINIDelete")
        Assert.False(File.Exists(HostServerTests.HostFolder("DEVICES", "C0010019.INI")), String.Join("|", mobjBoxes.Texts))
    End Sub

    <Fact>
    Public Sub ScansTabImportsExportsAndPublishes()
        ' The four steps must run in this order: clear, import, export, publish. Publishing sends
        ' the file that the export wrote.
        Run("btnClearScans_Click")
        Run("btnImportScans_Click")
        Assert.Equal(3, Rows(mfrm.dgScans))
        Run("btnExportScans_Click")
        Run("btnPublishScans_Click")
        ' The boxes must match exactly and in order, so any extra message box fails the test.
        Assert.Equal({"File cleared", "file created", "Scans file published successfully"}, mobjBoxes.Texts.ToArray)
        ' Each line starts with the scan code padded to 15 characters, followed by the six-digit
        ' item number.
        Assert.StartsWith("012345678905   000100", File.ReadAllText(HostServerTests.HostFolder("OUT", "SCANS.DAT")))
    End Sub

    <Fact>
    Public Sub ItemsCustomersAndClassesTabsExportAndPublish()
        ' Each tab runs its clear, import, export and publish in turn, so every publish sends its
        ' own freshly exported file.
        For Each strStep In {"btnItemsClear_Click", "btnItemsImport_Click", "btnItemsExport_Click", "btnPublishItems_Click",
                             "btnCustsClear_Click", "btnCustsImport_Click", "btnCustsExport_Click", "btnPublishCusts_Click",
                             "btnClassesClear_Click", "btnClassesImport_Click", "btnClassesExport_Click", "btnClassesPublish_Click"}
            Run(strStep)
        Next
        Assert.StartsWith("IB1     000100", File.ReadAllText(HostServerTests.HostFolder("OUT", "ITEMS.DAT")))
        Assert.Contains(File.ReadAllLines(HostServerTests.HostFolder("OUT", "CUSTS.DAT")), Function(l) l.StartsWith("CU001001Corner Store"))
        Assert.Contains(File.ReadAllLines(HostServerTests.HostFolder("OUT", "CLASSES.DAT")), Function(l) l.Contains("301-Beverages"))
    End Sub

    <Fact>
    Public Sub DuplicateFinderNeedsASortedColumnAndReportsRepeats()
        ' Nothing is sorted yet, so the finder asks for a sorted column instead of searching.
        Run("btnImportScans_Click")
        Run("btnDupScans_Click")
        Assert.Contains(mobjBoxes.Texts, Function(t) t.StartsWith("Click on the column heading"))
        ' Sorting by the second column puts repeated values next to each other there. Item 100
        ' appears twice in that column.
        mfrm.dgScans.Sort(mfrm.dgScans.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        Run("btnDupScans_Click")
        ' Item 100 has two scan codes.
        Assert.Contains(mobjBoxes.Texts, Function(t) t.StartsWith("Duplicates found: (1)"))
    End Sub

    <Fact>
    Public Sub PricingTabPricesACustomerThroughVelvevoAndPublishes()
        ' With price type index 2, validating number 1001 names the file C1001.PRC, as the next
        ' check shows.
        mfrm.cboPriceType.SelectedIndex = 2
        mfrm.txtPriceSRNum.Text = "1001"
        Run("txtPriceSRNum_Validated")
        Assert.Equal("C1001.PRC", mfrm.txtPriceFile.Text)
        Run("btnPriceClear_Click")
        Run("btnPriceImport_Click")
        Run("btnUpdatePrices_Click")
        Run("btnPriceExport_Click")
        Run("btnPricePublish_Click")
        ' Not one message box may appear anywhere in the pricing chain.
        Assert.Empty(mobjBoxes.Texts)
        ' The customer and item numbers are padded to six digits in the comma-separated line.
        Assert.Contains(File.ReadAllLines(HostServerTests.HostFolder("OUT", "C1001.PRC")), Function(l) l.StartsWith("001001,000100,1,1,29.75,"))
        Assert.True(File.Exists(HostServerTests.HostFolder("OUT", "C1001.ZIP")))
    End Sub

    <Fact>
    Public Sub OrderHistoryTabExportsAndPublishesTheRepsFiles()
        ' Rep 7's customer 1004 has posted orders; the tab lists only customers with orders.
        DatabaseTests.UsePostedHistory()
        ' The handler is called directly rather than relying on the Text assignment to raise it.
        ' It loads the rep's customers into cboOSNum.
        mfrm.cboSR.Text = "7"
        Run("cboSR_SelectedIndexChanged")
        mfrm.cboOSNum.Text = "1004"
        Run("btnImportos_Click")
        Run("btnExportos_Click")
        ' The file name is "C" followed by the customer number padded to six digits.
        Assert.Equal("C001004.OSH", mfrm.txtOSFile.Text)
        Assert.True(File.Exists(PeldeVia.objSettings.strDECreatePath & "/C001004.OSH"))
        ' Publish one sends the file that export one wrote to the rep's folder on the host.
        Run("btnPublishOS_Click")
        Assert.Equal("File published successfully.", mfrm.lblActiveMessage.Text)
        Dim strHostFile As String = HostServerTests.HostFolder("DACOFF", "S7", "C001004.OSH")
        Assert.True(File.Exists(strHostFile))
        ' Publish all sends it again, with the rep's other customers' files.
        File.Delete(strHostFile)
        mfrm.chkCreateAll.Checked = True
        Run("btnExportos_Click")
        mfrm.chkPublishAll.Checked = True
        Run("btnPublishOS_Click")
        Assert.Equal("Files published successfully.", mfrm.lblActiveMessage.Text)
        Assert.True(File.Exists(strHostFile))
        ' The Misc rep's folder on the host is S999.
        Dim strMiscFile As String = HostServerTests.HostFolder("DACOFF", "S999", "C001004.OSH")
        ' The Misc file is removed first, because the host folder persists between runs.
        If File.Exists(strMiscFile) Then File.Delete(strMiscFile)
        mfrm.cboSR.Text = "Misc"
        ' The file name is set by hand, and the single publish sends the C001004.OSH already
        ' written by the earlier export.
        mfrm.txtOSFile.Text = "C001004.OSH"
        mfrm.chkPublishAll.Checked = False
        Run("btnPublishOS_Click")
        Assert.True(File.Exists(strMiscFile))
    End Sub

End Class
