' Menu, button and checkbox handlers for the main form, covering settings dialogs, building
' per-customer order history files, database backup and usage reporting. Each modal dialog is
' opened with the remote timer paused and resumed afterward, and most dialogs are followed by
' LoadGeneralInfo to reload settings. History creation runs CreateLocalHistoryFiles, then
' CreateLocalHistoryFile, then LoadCustomers and CreateOSFilesForSR, which writes files, zips them
' and publishes them. Backup runs InitBackup, BackupDatabase, ZipBackup and PublishZip in that
' order, passing file names and paths through shared m-prefixed fields. Helpers report failure by
' returning False with the reason in mstrError.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView

Partial Public Class frmSLROMmain
    Inherits System.Windows.Forms.Form

    Private Sub FTPSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPSettingsToolStripMenuItem.Click
        Try
            ' The timer's state is recorded before the dialog opens, so afterward it is restarted
            ' only if it was already running; a timer the user had stopped stays stopped.
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            ' ShowDialog blocks until the user closes the dialog, so the timer stays paused for as
            ' long as the dialog is open.
            Dim dia As New frmDEMaintenance
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try

    End Sub

    Private Sub DatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseToolStripMenuItem.Click
     Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLDatabase
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

            ' Settings are reloaded after the dialog closes so that the form picks up any changes.
            ' A failed reload is turned into an exception, and its message is shown through
            ' DisplayMessage.
            If Not LoadGeneralInfo() Then Throw New Exception(mstrError)

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try

    End Sub

    Private Sub RegistrySettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrySettingsToolStripMenuItem.Click
  Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLRegistry
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

            If Not LoadGeneralInfo() Then Throw New Exception(mstrError)

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try


    End Sub

    Private Sub CollectionDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectionDeviceToolStripMenuItem.Click
        Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLCollectionDevice
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Start and Stop call the same helpers that the dialog handlers use to pause and resume the
    ''' timer.
    ''' </summary>
    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        StartTimer()
    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        StopTimer()
    End Sub

    Private Sub btnCreateHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateHistory.Click
        ' Success here means that no exception escaped the loop; individual files that failed are
        ' only reported in the logs.
        If CreateLocalHistoryFiles() Then
            MsgBox("History files created")
        Else
            MsgBox("***History files could not be created: " & mstrError)
        End If

    End Sub

    Private Function CreateLocalHistoryFiles() As Boolean
        Dim strDRFs As String
        Dim intX As Integer
        Dim arrDRFs() As String
        Dim intcnt As Integer

        Try
            strDRFs = ""
            ' Collects every grid row whose first cell contains ".PRC" into a comma-separated
            ' list. Each name is followed by a comma, so the list always ends with one.
            For intX = 0 To dgRemoteFiles.RowCount - 1
                If dgRemoteFiles.Rows(intX).Cells(0).Value.ToString.Contains(".PRC") Then
                    strDRFs &= dgRemoteFiles.Rows(intX).Cells(0).Value.ToString & ","
                End If
            Next intX

            If strDRFs.Trim <> "" Then
                mblnProcessing = True
                ' Because of the trailing comma, the last element after Split is empty. The Exit
                ' For below stops on it, so the loop never reaches index Count.
                arrDRFs = strDRFs.Split(",")
                For intcnt = 0 To arrDRFs.Count
                    If arrDRFs(intcnt).Trim = "" Then Exit For

                    ' Removes the extension before the name is passed on, e.g. "S123.PRC" becomes
                    ' "S123".
                    arrDRFs(intcnt) = arrDRFs(intcnt).Replace(".PRC", "")

                    DisplayMessage(1, "Update History Files ..." & arrDRFs(intcnt) & " - " & Now.ToString)
                    rtbRemoteLog.Text &= "Update History File ... " & arrDRFs(intcnt) & " - " & Now.ToString & vbCrLf
                    ' A failure on one file is logged and the loop moves on to the next file.
                    ' After a success, the grid is reloaded; this does not affect the loop, which
                    ' works from the array captured earlier.
                    If Not CreateLocalHistoryFile(arrDRFs(intcnt)) Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbCrLf
                    Else
                        DisplayMessage(1, "History File Created..." & arrDRFs(intcnt) & " - " & Now.ToString)
                        rtbRemoteLog.Text &= "History File Created..." & arrDRFs(intcnt) & " - " & Now.ToString & vbCrLf

                        'Update RemoteFiles Datagrid
                        If Not LoadRemoteFiles() Then
                            DisplayMessage(1, "*** " & mstrError)
                            rtbRemoteLog.Text &= "*** " & mstrError & vbCrLf
                        End If

                    End If

                Next intcnt

                ' Clears the update request and the processing flag once all listed files have
                ' been handled.
                chkUpdateHistory.Checked = False
                mblnProcessing = False

                strDRFs = ""

            Else
                ' Reached when no grid row contained ".PRC". The method still returns True in this
                ' case.
                DisplayMessage(1, "***No history files are setup on the server. " & mstrError)
                rtbRemoteLog.Text &= "***No history files are setup on the server. " & vbCrLf
                chkUpdateHistory.Checked = False
                mblnProcessing = False
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Private Function CreateLocalHistoryFile(ByVal pstrFile As String) As Boolean
        Dim strLocalPath As String
        Dim strSR As String
        Try
            ' Drops the first character to get the number used for database lookups, e.g. "S123"
            ' gives "123". CreateOSFilesForSR adds "S" back to that number, so it works in the
            ' same folder created below.
            strSR = pstrFile.Substring(1, pstrFile.Length - 1)

            strLocalPath = objSettings.strDEPublishPath & "\" & pstrFile
            If Directory.Exists(strLocalPath) Then
                'don't do anything
            Else
                Directory.CreateDirectory(strLocalPath)
            End If

            'Load Customers 
            If LoadCustomers(strSR) Then
                DisplayMessage(1, "Customers: " & mdtCusts.Rows.Count.ToString)
                rtbRemoteLog.Text &= "Customers: " & mdtCusts.Rows.Count.ToString() & vbCrLf
            Else
                DisplayMessage(1, "No customers loaded.")
                rtbRemoteLog.Text &= "No customers loaded." & vbCrLf
            End If

            DisplayMessage(1, "Exporting All SR Data...")
            rtbRemoteLog.Text &= "Exporting All SR Data..." & vbCrLf

            ' Starts at row 0 so every loaded customer is exported. The result is logged but does
            ' not change this method's return value, which is True unless an exception is thrown.
            If Not CreateOSFilesForSR(strSR, mdtCusts, 0) Then
                DisplayMessage(1, "***problem Exporting files.")
                rtbRemoteLog.Text &= "***problem Exporting files." & vbCrLf
            Else
                DisplayMessage(1, "...Files Exported.")
                rtbRemoteLog.Text &= "...Files Exported." & vbCrLf
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Replaces mdtCusts with a new empty table before each load, so customers left over from an
    ''' earlier number are not carried into the next export.
    ''' </summary>
    Private Function LoadCustomers(ByVal pstrSR As String) As Boolean
        Try
            Dim clsDEOS As New clsDEOrderSheet

            If mdtCusts IsNot Nothing Then
                mdtCusts = Nothing
            End If

            mdtCusts = New DataTable

            Return clsDEOS.LoadCustNumFromDB(mdtCusts, pstrSR)

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one history file per customer row starting at pintStartAtRow, then a log file, a zip
    ''' of the history files, and finally publishes them. Errors while preparing the folder are only
    ''' added to the log. An exception in the export or publish stage shows a message box and
    ''' returns False.
    ''' </summary>
    Private Function CreateOSFilesForSR(ByVal pstrSRNum As String, ByVal pdtCusts As DataTable, ByVal pintStartAtRow As Integer) As Boolean
        Dim strLocalPath As String
        Dim intX As Integer

        Dim dtOS As DataTable
        Dim dtCusts As DataTable
        Dim strCustNum As String
        Dim clsDEOS As clsDEOrderSheet
        Dim strDORFile As String
        Dim strFileName As String
        Dim strHisOSFiles As String 'C*.OSH
        Dim strDORFiles As String
        Dim strLog As String = ""

        clsDEOS = New clsDEOrderSheet
        strCustNum = ""
        dtOS = New DataTable
        dtCusts = New DataTable

        strDORFiles = "C*.OSH"
        strHisOSFiles = "C*.OSH"

        strLocalPath = objSettings.strDEPublishPath

        Try 'Create Local Path
            ' The per-number subfolder is used only when the base publish path exists; otherwise
            ' strLocalPath stays as the base path and all later steps work there.
            If Directory.Exists(strLocalPath) Then
                strLocalPath = objSettings.strDEPublishPath & "\" & "S" & pstrSRNum.Trim
                If Directory.Exists(strLocalPath) Then
                    strLog &= "File Path: " & strLocalPath & vbCrLf
                Else
                    Directory.CreateDirectory(strLocalPath)

                End If

            End If

        Catch ex As Exception
            strLog &= "*** File Path: " & ex.Message & vbCrLf

        End Try

        Try 'Delete existing C*.OSH files
            ' Removes history files from an earlier run so that the zip and the publish step
            ' include only files from this run.
            If Not (RecursiveDelete(strLocalPath, strDORFiles)) Then
                mstrError &= "Could not delete existing files." & vbCrLf
            End If

        Catch ex As Exception
            strLog &= "*** Could delete existing: " & ex.Message & vbCrLf

        End Try

        Try 'Create history C*.OSH and S*.DOR files
            For intX = pintStartAtRow To pdtCusts.Rows.Count - 1
                ' The "CustNum" column must exist in pdtCusts. The number is zero-padded to six
                ' digits, so "42" becomes "C000042.OSH".
                strCustNum = CStr(pdtCusts.Rows.Item(intX).Item("CustNum"))
                strFileName = "C" & strCustNum.Trim.PadLeft(6, "0") & ".OSH"

                ' A fresh order-sheet object and table for each customer keep one customer's rows
                ' out of the next customer's file.
                clsDEOS = New clsDEOrderSheet
                dtOS = New DataTable

                strLog &= strFileName & "     "

                'Import OS Data From Database to DataTable
                If Not clsDEOS.LoadOSDataFromDB(dtOS, strCustNum) Then
                    strLog &= "*** Import Failed     "
                Else
                    strLog &= "Imported              "

                    'Export DataTable to OS File
                    If Not clsDEOS.WriteToFileCSV(strLocalPath, strFileName, dtOS) Then
                        strLog &= "*** Export Failed." & vbCrLf
                    Else
                        strLog &= "Exported.         " & vbCrLf
                    End If

                End If

                dtOS = Nothing
                clsDEOS = Nothing

            Next

            clsDEOS = New clsDEOrderSheet
            ' The leading backslash is part of the file name as passed to WriteToFile. The file
            ' holds the per-customer log built so far, so text appended after this point is not in
            ' the file.
            strDORFile = "\" & "S" & pstrSRNum.Trim & ".DOR"
            If Not clsDEOS.WriteToFile(strLocalPath, strDORFile, strLog) Then
                strLog &= "*** Export Failed." & vbCrLf
            Else
                strLog &= "Exported.         " & vbCrLf
            End If
            clsDEOS = Nothing



            'Create SR Zip File
            Dim strUserID As String = "ROUSER01"
            ' Builds the zip name from the log file name, e.g. "\S123.DOR" becomes "\S123.ZIP" and
            ' then "S123.ZIP" in the same folder.
            Dim strZipFile As String = strDORFile.Replace(".DOR", ".ZIP")
            strZipFile = strZipFile.Replace("\", "")
            Dim strPathFile As String = strLocalPath & "\" & strZipFile

            ' Only files matching the C*.OSH pattern are zipped.
            If Not modZipping.zipFile(strPathFile, strLocalPath, strDORFiles) Then
                strLog = "Could zip order history files. "
            End If


            strDORFiles = "C*.OSH"
            ' Publishes the C*.OSH files from the local folder under this number. A failure is
            ' only logged and does not change the return value.
            If Not (objSettings.objHostServer.PublishFilesInDOSR(pstrSRNum, strLocalPath, strDORFiles)) Then
                strLog &= "could not publish files:" & strFileName & vbCrLf
            Else
                strLog &= "Files published successfully."
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    Private Sub ImportDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataToolStripMenuItem.Click
        Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLImport
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

            If Not LoadGeneralInfo() Then Throw New Exception(mstrError)

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try
    End Sub

    Private Sub InventoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventoryToolStripMenuItem.Click
        Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLInventory
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

            If Not LoadGeneralInfo() Then Throw New Exception(mstrError)

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try
    End Sub

    Private Sub btnMisplacedOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMisplacedOrders.Click
        Try
            ' Any False result from the download becomes a generic exception, which is shown
            ' through DisplayMessage.
            If Not mobjDACServer.DownloadMisplacedOrders() Then
                Throw New Exception("problem downloading misplaced orders from remote host.")
            End If

        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLBackup
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

            If Not LoadGeneralInfo() Then Throw New Exception(mstrError)

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each step stops the chain on failure, and its mstrError becomes the displayed reason.
    ''' Finally clears the backup request whether the backup succeeded or failed.
    ''' </summary>
    Private Function PerformAutoBackup() As Boolean
        Try
            If Not InitBackup() Then Throw New Exception(mstrError)
            If Not BackupDatabase() Then Throw New Exception(mstrError)
            If Not ZipBackup() Then Throw New Exception(mstrError)
            If Not PublishZip() Then Throw New Exception(mstrError)

            DisplayMessage(1, "...Backup complete.")
            Return True

        Catch ex As Exception
            DisplayMessage(2, "***Backup Failed! " & ex.Message)
            Return False

        Finally
            mblnPerformBackup = False

        End Try

    End Function

    Private Function InitBackup() As Boolean
        Try
            ' The base name is the configured database name plus ".bak"; a timestamp is inserted
            ' before the extension further down.
            mstrBackupFile = gclsSLSettings.strDatabaseName & ".bak"

            ' Prefers the first folder if it already exists and falls back to the second. The
            ' chosen folder is created if it is missing; if it still does not exist after that,
            ' the backup is aborted.
            If Directory.Exists(mstrSLPath64) Then
                mstrSLPath = mstrSLPath64
            Else
                mstrSLPath = mstrSLPath32
            End If

            If Not Directory.Exists(mstrSLPath) Then
                Directory.CreateDirectory(mstrSLPath)
                If Not Directory.Exists(mstrSLPath) Then Throw New Exception("WelvaZo is not set up on this computer.")
            End If

            Dim dtm As Date = Now

            ' Clears older files matching the given pattern before the new backup is written. A
            ' delete error is only recorded in mstrError and does not stop the backup.
            Try
                RecursiveDelete(mstrSLPath, "Shakespeare*.bak")
            Catch ex As Exception
                mstrError = ex.Message
            End Try

            ' Year, then month, day, hour and minute, each padded to two digits; month 3 becomes
            ' "03". Name "Shop" would become Shop followed by these twelve digits and ".bak".
            Dim strDateTime As String = dtm.Year & dtm.Month.ToString.PadLeft(2, "0") &
                  dtm.Day.ToString.PadLeft(2, "0") & dtm.Hour.ToString.PadLeft(2, "0") &
                  dtm.Minute.ToString.PadLeft(2, "0")
            mstrBackupFile = mstrBackupFile.Replace(".bak", strDateTime & ".bak")
            ' Later steps rebuild the path from mstrSLPath and mstrBackupFile, so both fields must
            ' be set before BackupDatabase and ZipBackup run.
            mstrBackupPathFile = mstrSLPath & "\" & mstrBackupFile

            Return True

        Catch ex As Exception
            mstrError = "Error: " & ex.Message
            Return False
        End Try
    End Function

    Private Function BackupDatabase() As Boolean
        Dim Success As Integer
        Dim strExec As String = ""
        Dim cnn As New SqlConnection
        Dim cmd As New SqlCommand
        Dim strFile As String = ""

        Try
            ' Connects using the master connection string. Any failure to open the connection
            ' returns False with the message in mstrError before any command is run.
            cnn.ConnectionString = gstrMasterCnn
            cnn.Open()
            If cnn.State <> ConnectionState.Open Then
            End If

        Catch ex As OleDb.OleDbException
            mstrError = ex.Message
            Return False
        Catch ex As InvalidExpressionException
            mstrError = ex.Message
            Return False
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

        Try
            'set error string empty
            mstrError = ""

            strExec = ""

            ' The database name and target file are passed as parameters. The backup file path is
            ' built from the folder and name chosen by InitBackup.
            strExec = strExec & " BACKUP DATABASE @DatabaseName" &
                      " TO disk= @BackupFile "

            If strExec.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            Else
                'create cmd and execute
                cmd = New SqlCommand(strExec, cnn)
                cmd.Parameters.AddWithValue("@DatabaseName", gclsSLSettings.strDatabaseName)
                cmd.Parameters.AddWithValue("@BackupFile", mstrSLPath & "\" & mstrBackupFile)
                ' Allows the backup up to 300 seconds before the command times out.
                cmd.CommandTimeout = 300
                Success = cmd.ExecuteScalar

            End If

        Catch ex As Exception
            ' On failure, the message is shown and the command and connection are released before
            ' returning False.
            mstrError = ex.Message
            MsgBox("Error: " + mstrError)
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
            Return False

        End Try

        Try
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing

            Return True

        Catch ex As Exception
            mstrError = "Error: " & ex.Message
            Return False
        End Try

    End Function

    Private Function ZipBackup() As Boolean
        Try
            ' The zip takes the backup's name with ".zip", so a timestamped backup gives a zip
            ' with the same timestamp in the same folder.
            mstrDBZipFile = mstrBackupFile.Replace(".bak", ".zip")
            mstrDBZipPathFile = mstrSLPath & "\" & mstrDBZipFile

            If Not modZipping.zipFile(mstrDBZipPathFile, mstrSLPath, mstrBackupFile) Then
                Throw New Exception("*** Could not zip file.")
            Else
                ' The flag set here is what PublishZip checks before it uploads anything.
                mblnZipped = True
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function PublishZip() As Boolean
        Try
            If mblnZipped Then
                ' A failed upload is appended to mstrError but the method still returns True, so
                ' PerformAutoBackup goes on to report the backup as complete.
                If Not (objSettings.objHostServer.PublishFileInUserFolder(mstrDBZipPathFile, mstrDBZipFile)) Then
                    mstrError &= "Could not publish zipped backup file. " & vbCrLf
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Sub chkProcessROs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcessROs.CheckedChanged
        ' Copies the checkbox state into the matching flag each time the box changes.
        Dim chk As CheckBox = sender
        mblnProcessROs = chk.Checked
    End Sub

    Private Sub chkCreateBKUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateBKUp.CheckedChanged
        Dim chk As CheckBox = sender
        mblnProcessBackups = chk.Checked
    End Sub

    Private Sub chkCreateFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateFiles.CheckedChanged
        Dim chk As CheckBox = sender
        mblnCreateFiles = chk.Checked
    End Sub

    Private Sub nudBackup_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBackup.ValueChanged
        Try
            Dim nud As NumericUpDown = sender
            ' Turns a 24-hour value into the label text: below 12 shows AM, 12 shows Noon, and
            ' above 12 subtracts 12, so 15 shows "3 PM" and 0 shows "0 AM".
            If nud.Value < 12 Then
                lblBackup.Text = "Backup (" & nud.Value & " AM)"
            ElseIf nud.Value = 12 Then
                lblBackup.Text = "Backup (Noon)"
            Else
                lblBackup.Text = "Backup (" & CStr(nud.Value - 12) & " PM)"
            End If

        Catch ex As Exception
            lblBackup.Text = "Backup"
        End Try

    End Sub

    Private Sub nudFiles_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFiles.ValueChanged
        Try
            Dim nud As NumericUpDown = sender
            ' Uses the same hour-to-label rule as the backup control, so 13 shows "Create Files (1
            ' PM)".
            If nud.Value < 12 Then
                lblFiles.Text = "Create Files (" & nud.Value & " AM)"
            ElseIf nud.Value = 12 Then
                lblFiles.Text = "Create Files (Noon)"
            Else
                lblFiles.Text = "Create Files (" & CStr(nud.Value - 12) & " PM)"
            End If

        Catch ex As Exception
            lblFiles.Text = "Create Files"
        End Try

    End Sub

    Private Sub btnSendUsage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendUsage.Click
        ' Passing True shows the outcome in message boxes instead of writing it to the log box.
        SendUsageReport(True)
    End Sub

    Private Sub SendUsageReport(ByVal pblnDisplayMessages As Boolean)
        Dim strFile As String
        Dim strUsage As String
        Dim strUsageFile As String
        Dim dtROSummary As DataTable

        Try
            strFile = ""
            strUsageFile = ""
            strUsage = objSettings.objAuthServer.strCompany & vbCrLf

            ' The month is not zero-padded, so month 3 gives "Usage-" plus the year followed by
            ' "3.dat". One file name is used for each month.
            strFile = "Usage-" & Year(Now()).ToString() & Month(Now()).ToString() & ".dat"
            strUsageFile = objSettings.strLocalDevicesPath & "\" & strFile

            strUsage &= "As of " & Now.ToString() & vbCrLf

            dtROSummary = New DataTable
            ' The remote-orders object is created only if needed, then used for the summary query.
            ' A failed query throws its own error text.
            If mobjROs Is Nothing Then
                mobjROs = New clsSLRemoteOrders
            End If

            If mobjROs.GetROSummary() Then
                dtROSummary = mobjROs.dtROSummary
            Else
                Throw New Exception(mobjROs.strError)
            End If

            Dim y As Integer
            ' Each summary row becomes one line made of its first three columns joined by "-". The
            ' summary must have at least three columns.
            For y = 0 To dtROSummary.Rows.Count - 1
                strUsage &= dtROSummary.Rows(y).Item(0).ToString() & "-" & _
                            dtROSummary.Rows(y).Item(1).ToString() & "-" & _
                            dtROSummary.Rows(y).Item(2).ToString() & vbCrLf
            Next

            ' Any existing file for the month is deleted first, so the file holds only the latest
            ' report before it is uploaded to the "Devices" folder.
            If File.Exists(strUsageFile) Then
                File.Delete(strUsageFile)
            End If
            File.WriteAllText(strUsageFile, strUsage)

            If Not (mobjDACServer.UploadFile("Devices", strUsageFile, strFile)) Then
                Throw New Exception(mobjDACServer.strMessageDetail)
            Else
                If pblnDisplayMessages Then
                    MsgBox("Upload successful!")
                Else
                    rtbLog.Text &= "Usage report sent" & vbCrLf
                End If
            End If

        Catch ex As Exception
            ' The flag decides whether errors appear in a message box or in the log box, matching
            ' how success is reported.
            If pblnDisplayMessages Then
                MsgBox(ex.Message)
            Else
                rtbLog.Text &= "Usage report error: " & ex.Message & vbCrLf
            End If
        End Try
    End Sub

    Private Sub ViewLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem.Click
        ViewLogFile()
    End Sub

    Private Sub btnRemoteLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoteLog.Click
        ViewLogFile()
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the button, so both pause and resume the timer around the log
    ''' viewer in the same way.
    ''' </summary>
    Private Sub ViewLogFile()
        Try
            Dim blnTimer As Boolean = tmrRemote.Enabled
            If blnTimer Then
                StopTimer()
            End If

            Dim dia As New diaSLLogFile
            dia.ShowDialog()
            dia = Nothing

            If blnTimer Then
                StartTimer()
            End If

        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try

    End Sub

End Class 'frmSLROMMain
