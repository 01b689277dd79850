Imports System.Data
Imports System.IO.Compression
Imports System.Windows.Forms

''' <summary>
''' The Settings menu's dialogs, each run through its own handlers: Backup, Collection Device,
''' Registry Settings, Database and View Log File.
''' </summary>
Public Class SettingsDialogsTests
    Implements IDisposable

    ''' <summary>
    ''' Answers the dialogs' message boxes so a handler that shows one does not block the test.
    ''' </summary>
    Private ReadOnly mobjBoxes As MessageBoxes

    ''' <summary>
    ''' The remote-order tables and the switched-off synchronization context must be in place before
    ''' any dialog below is made.
    ''' </summary>
    Public Sub New()
        DatabaseTests.UseRemoteOrderTables()
        WindowsFormsSynchronizationContext.AutoInstall = False
        mobjBoxes = New MessageBoxes
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so the answering timer
    ''' stops at the end of every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mobjBoxes.Dispose()
    End Sub

    <Fact>
    Public Sub BackupDialogBacksUpZipsAndPublishes()
        Using dlg As New PeldeVia.diaSLBackup
            dlg.Show()
            FormMember.Run(dlg, "btnBackup_Click")
            Assert.StartsWith("Backup complete", dlg.lblMessage.Text)
            FormMember.Run(dlg, "btnZip_Click")
            FormMember.Run(dlg, "btnPublish_Click")
            ' The published archive is named after the backup file with .bak changed to .zip
            ' (x.bak gives x.zip), and it must hold that backup alone.
            Dim strZip As String = dlg.txtBackupFile.Text.Replace(".bak", ".zip")
            Dim strHost As String = HostServerTests.HostFolder(strZip)
            Using objZip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(strHost)
                Assert.Equal(dlg.txtBackupFile.Text, objZip.Entries.Single.Name)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CollectionDeviceKeepsItsPortAndScanType()
        ' Disposal runs in reverse order, so the dialog closes first and then RegistryValues puts
        ' back the port and scan type the save wrote.
        Using objRegistry As New RegistryValues, dlg As New PeldeVia.diaSLCollectionDevice
            dlg.Show()
            dlg.txtCommPort.Text = "4"
            dlg.cboScanTypes.SelectedIndex = 1
            FormMember.Run(dlg, "PerformSave")
            ' A fresh settings object reads the values back from the registry, so the check sees
            ' what was stored rather than the dialog's fields.
            Dim objSettings As New PeldeVia.clsSLSettings
            Assert.True(objSettings.LoadCollectionDeviceSettings())
            Assert.Equal("4", objSettings.strColDevPort)
            Assert.Equal(1, objSettings.intScanType)
        End Using
    End Sub

    <Fact>
    Public Sub RegistryDialogSavesTheSettingsTheProgramReads()
        ' RegistryValues restores only the registry, so the program-wide setting is kept here and
        ' put back by hand.
        Dim intSaved As Integer = PeldeVia.objSettings.intTMInventoryPostSeconds
        Using objRegistry As New RegistryValues
            Using dlg As New PeldeVia.diaSLRegistry
                dlg.nudInventoryPostSeconds.Value = 17
                FormMember.Run(dlg, "btnSave_Click")
                Assert.Equal(DialogResult.OK, dlg.DialogResult)
            End Using
            Dim objSettings As New PeldeVia.clsSLSettings
            Assert.True(objSettings.LoadGlobalRegistrySettings())
            Assert.Equal(17, objSettings.intTMInventoryPostSeconds)
            ' A value the dialog was not given must come through the save unchanged.
            Assert.Equal(PeldeVia.objSettings.strDBServerName, objSettings.strDBServerName)
            PeldeVia.objSettings.intTMInventoryPostSeconds = intSaved
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseDialogShowsTheRemoteOrderTables()
        ' Adds at least one remote order for the dialog's first table to count.
        RemoteOrderTests.CreateFromFile(RemoteOrderTests.Header("1001", "R1", "DIALOG" & Guid.NewGuid.ToString("N").Substring(0, 8)), RemoteOrderTests.Line("100", 1, "1"))
        Using dlg As New PeldeVia.diaSLDatabase
            dlg.Show()
            ' Setting the index raises the list's selection handler, which fills the status label
            ' and the grid.
            dlg.lbxTables.SelectedIndex = 0
            Assert.Matches("^Remote Order: \d+ rows$", dlg.lblStatus.Text)
            Assert.Contains("PO", CType(dlg.dgvInfo.DataSource, DataTable).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        End Using
    End Sub

    <Fact>
    Public Sub LogFileDialogShowsAndClearsTheLog()
        ' The dialog reads the log when it is constructed, without Show, so the marker has to be
        ' written first.
        PeldeVia.objSettings.WriteToLogFile(1, "Marker for the log dialog")
        Using dlg As New PeldeVia.diaSLLogFile
            Assert.Contains("Marker for the log dialog", dlg.txtLog.Text)
            FormMember.Run(dlg, "btnClear_Click")
            Assert.Equal("", dlg.txtLog.Text)
        End Using
    End Sub

End Class
