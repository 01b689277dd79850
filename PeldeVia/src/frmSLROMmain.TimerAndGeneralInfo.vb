' Runs an unattended cycle from the form's timer and loads the form's startup settings. Each tick
' refreshes the status labels. It then works through stages: scheduled flagging of backend file
' rebuilds, a daily backup, downloading remote orders, reading downloaded local orders, creating
' sales orders from the RO grid, refreshing the remote file list, and rebuilding the customer,
' scan, classes, item, history and price files. The order grids act as queues: an empty grid
' triggers a load, a filled grid triggers processing, then clearing, then an early return, so most
' ticks advance one stage. mblnProcessing is shared by the timer, history creation and
' CreatePriceFiles so that a tick does nothing while that long work runs. The startup half checks
' licence expiry, directories, settings, authorization and activation, and it logs each failing
' section to rtbLog instead of stopping.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml.XPath
Imports ChilkatDotNet2
Imports Opticon.csp2.net
Imports edtFTPnet
Partial Public Class frmSLROMmain
    Inherits Form

#Region "Form Events"

    ''' <summary>
    ''' Every early Exit Sub ends only this tick. The stages further down wait for a later tick, so
    ''' the order of the blocks below is the order of work.
    ''' </summary>
    Private Sub tmrRemote_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRemote.Tick
        Try
            grpRemoteLog.Text = "Remote Log (" & Now.ToString & ") "
            ' The labels are updated before the busy check so the clock and upload times keep
            ' refreshing while long work is running.
            lblLastUpload.Text = "Last Upload: " & mdteLastUpload & " (" & mdteFirstUpload & ") "
            
            ' Set around history and price file creation. While it is True, a tick only refreshes
            ' the labels.
            If mblnProcessing = True Then Exit Sub
            
            ' figure out current time
            Dim lngHour As Integer = Now.Hour
            Dim lngMin As Integer = Now.Minute


            ' *****************************************************
            ' CREATE BACKEND FILES
            ' *****************************************************
            If lngHour = nudFiles.Value And lngMin = nudMinute.Value Then
                ' At the configured hour and minute the tick only arms mblnCreateFiles and
                ' returns. The checkboxes are set one minute later, so repeated ticks within the
                ' trigger minute do nothing more.
                mblnCreateFiles = True
                Exit Sub
            ElseIf lngHour = (nudFiles.Value + (nudMinute.Value + 1) \ 60) Mod 24 And lngMin = (nudMinute.Value + 1) Mod 60 And mblnCreateFiles = True Then
                chkUpdateCusts.Checked = True
                chkUpdateItems.Checked = True
                chkUpdateScans.Checked = True
                chkUpdateClasses.Checked = True

                ' With the exclude option on, a scheduled rebuild leaves prices out, though the
                ' price button can still create them.
                If chkExcludePriceFile.Checked Then
                    chkUpdatePrices.Checked = False
                Else
                    chkUpdatePrices.Checked = True
                End If

                chkUpdateHistory.Checked = True

                ' Disarmed so later ticks in this minute don't set the checkboxes again.
                mblnCreateFiles = False
            End If


            ' *****************************************************
            ' BACKUP
            ' *****************************************************
            If lngHour = nudBackup.Value And lngMin = 0 And mblnPerformBackup = False Then
                ' send usage report
                Call SendUsageReport(False)

                ' The backup block matches any tick in minute 0 of the backup hour while
                ' mblnPerformBackup is False. Setting it True here keeps later ticks in that
                ' minute from repeating the backup. On the skip path the flag stays False, so the
                ' usage report and skip message repeat on each tick of that minute.
                If mblnProcessBackups = True Then
                    DisplayMessage(1, "Backup initiated. ")
                    rtbRemoteLog.Text &= "Backup initiated. " & vbNewLine
                    mblnPerformBackup = True

                    ' backup folder
                    Call PerformAutoBackup()
                Else
                    DisplayMessage(1, "Backup skipped. ")
                    rtbRemoteLog.Text &= "Backup skipped. " & vbNewLine
                End If
            End If

            ' *****************************************************
            ' Remote Orders
            ' *****************************************************
            ' See if any remote orders to download
            If dgRemoteOrders.RowCount = 0 Then
                ' load remote orders
                If Not LoadRemoteOrders() Then
                    ' LoadRemoteOrders reports its reason through mstrError. A failed load just
                    ' leaves the grid empty, and the flow continues to the local order stage on
                    ' the same tick.
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                End If
            ElseIf dgRemoteOrders.RowCount > 0 AndAlso mblnProcessROs = True Then
                ' download
                If Not downloadAllRemoteOrders() Then
                    ' The download runs only while mblnProcessROs is True. With rows loaded and
                    ' the flag off, neither branch runs, so the grid keeps its rows and the tick
                    ' falls through to the later stages.
                    DisplayMessage(1, "*** Problem Downloading Orders..." & Now.ToString)
                    rtbRemoteLog.Text &= "*** Problem Downloading Orders..." & Now.ToString & vbNewLine
                Else
                    DisplayMessage(1, "Downloading Orders..." & Now.ToString)
                    rtbRemoteLog.Text &= "Downloading Orders..." & Now.ToString & vbNewLine
                End If

                ' Clearing the grid makes the next tick reload the remote order list, whatever the
                ' download result.
                Call ClearRemoteOrderGrid()

                ' Exit process
                Exit Sub
            End If

            ' *****************************************************
            ' Downloaded RO order file reading
            ' *****************************************************
            ' See if any orders to read.
            If dgLocalOrders.RowCount = 0 Then
                ' Process Orders.
                If Not LoadLocalOrders() Then
                    ' Same queue pattern as the remote orders, logged to rtbLocalLog. Load when
                    ' empty; process, clear and return when filled.
                    DisplayMessage(1, "*** " & mstrError)
                    rtbLocalLog.Text &= "*** " & mstrError & vbNewLine
                End If
            ElseIf dgLocalOrders.RowCount > 0 Then
                ' process local orders
                If Not ProcessLocalOrders() Then
                    ' Any rows in the grid are processed here; there is no extra flag as with the
                    ' remote orders.
                    DisplayMessage(1, "*** Problem Processing Orders..." & Now.ToString)
                    rtbLocalLog.Text &= "*** Problem Processing Orders..." & Now.ToString & vbNewLine
                Else
                    DisplayMessage(1, "Processing Orders..." & Now.ToString)
                    rtbLocalLog.Text &= "Processing Orders..." & Now.ToString & vbNewLine
                End If

                ' The grid is cleared even on failure, so the next tick reloads from disk, not
                ' from the old rows.
                Call ClearLocalOrderGrid()

                ' Exit process
                Exit Sub
            End If


            ' *****************************************************
            ' Sales Orders
            ' *****************************************************
            If dgRO.RowCount = 0 Then
                'load SO corresponding to RO orders
                If Not LoadCurrentROs() Then  'load current RO's.
                    ' The current and history loads both run on an empty grid, and a failure in
                    ' the first does not stop the second.
                    DisplayMessage(1, "*** " & mstrError)
                    rtbSLLog.Text &= "*** " & mstrError & vbNewLine
                End If
                'load so corresponding to RO history's.
                If Not LoadHistoryROs() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbSLLog.Text &= "*** " & mstrError & vbNewLine
                End If

            ElseIf dgRO.RowCount > 0 Then
                ' process remote orders
                If Not CreateSOfromROGrid() Then
                    ' Creating sales orders ends the tick. This file never clears dgRO, so this
                    ' branch repeats on later ticks while it has rows.
                    DisplayMessage(1, "*** Problem Creating Sales Orders..." & Now.ToString)
                    rtbSLLog.Text &= "*** Problem Creating Sales Orders..." & Now.ToString & vbNewLine
                Else
                    DisplayMessage(1, "Created Orders..." & Now.ToString)
                    rtbSLLog.Text &= "Created Orders..." & Now.ToString & vbNewLine
                End If
                ' Exit process
                Exit Sub
            End If


            ' *****************************************************
            ' Remote file check.
            ' *****************************************************
            ' Re-populate the remote file grid.
            If dgRemoteFiles.RowCount = 0 Then
                ' Counts how many times the remote file list had to be repopulated after being
                ' found empty. The count is shown in the log line.
                mintRefreshGridCount += 1

                rtbRemoteLog.Text &= "Refresh Grid (" & mintRefreshGridCount.ToString & ")... " & Now.ToString & vbNewLine

                If Not LoadRemoteFiles() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                End If
            End If
            ' If remote files are missing then there is a pending order, reset the data so files are rebuilt.
            If dgRemoteFiles.RowCount < 5 Then
                ' This check also runs right after a failed or empty load above. A grid still
                ' under five rows sets the last upload date to yesterday, and the status label
                ' then shows that date.
                mdteLastUpload = DateAdd(DateInterval.Day, -1, Today)
            End If

            ' *****************************************************
            ' Routine Back End File Functions
            ' *****************************************************

            ' Now, we process creation of these files by the checkmarks'
            ' This ensures all the files are available for each other so
            ' that views like HistoryROItem don't fail because the Item.fil
            ' was missing or a CustomerItem.fil is missing.
            ' Process order is:
            ' Customer
            ' Scan
            ' Classes
            ' Item
            ' History
            ' Price

            ' ************************
            ' Customer File
            ' ************************
            If chkUpdateCusts.Checked Then
                ' The customer file is built first because the later files depend on it. After a
                ' successful build, LoadRemoteFiles repopulates dgRemoteFiles, which
                ' CreatePriceFiles and the five-row check read.
                DisplayMessage(1, "Update Customer File ... " & Now.ToString)
                rtbRemoteLog.Text &= "Update Customer File ... " & Now.ToString & vbNewLine

                ' Create Local Customer file.
                If Not CreateLocalCustFile() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                Else
                    ' Send files.
                    If Not LoadRemoteFiles() Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                    End If
                End If
                ' The checkbox is cleared whether or not the build succeeded, so a failed file is
                ' not retried until it is checked again by hand or by the schedule.
                chkUpdateCusts.Checked = False

                ' Updating takes place on the next clock interval.
                ' let's not hog the resource.
                Exit Sub
            End If

            ' ************************
            ' Scan file
            ' ************************
            If chkUpdateScans.Checked Then
                ' Same create, refresh, clear and return sequence as the customer file, one tick
                ' later.
                DisplayMessage(1, "Update Scan File ... " & Now.ToString)
                rtbRemoteLog.Text &= "Update Scan File ... " & Now.ToString & vbNewLine

                ' Create Local Scan file.
                If Not CreateLocalScanFile() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                Else
                    ' Send files.
                    If Not LoadRemoteFiles() Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                    End If
                End If
                chkUpdateScans.Checked = False

                ' Updating takes place on the next clock interval.
                ' let's not hog the resource.
                Exit Sub
            End If

            ' ************************
            ' Classes
            ' ************************
            If chkUpdateClasses.Checked Then
                ' Classes are built before items, following the order in the comment above.
                DisplayMessage(1, "Update Classes File ..." & Now.ToString)
                rtbRemoteLog.Text &= "Update Classes File ... " & Now.ToString & vbNewLine

                If Not CreateLocalClassesFile() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                Else
                    ' Send files.
                    If Not LoadRemoteFiles() Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                    End If
                End If
                chkUpdateClasses.Checked = False

                ' Updating takes place on the next clock interval.
                ' let's not hog the resource.
                Exit Sub
            End If

            ' ************************
            ' Item File
            ' ************************
            If chkUpdateItems.Checked Then
                ' The item file is the last single-file stage that ends the tick. History and
                ' prices may then both run on one later tick.
                DisplayMessage(1, "Update Item File ..." & Now.ToString)
                rtbRemoteLog.Text &= "Update Item File ... " & Now.ToString & vbNewLine

                ' Create Local Item file.
                If Not CreateLocalItemFile() Then
                    DisplayMessage(1, "*** " & mstrError)
                    rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                Else
                    ' Send files 
                    If Not LoadRemoteFiles() Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                    End If
                End If
                chkUpdateItems.Checked = False

                ' Exit
                Exit Sub
            End If

            ' ************************
            ' Create History
            ' ************************
            ' Create History Files.
            ' 
            ' Item file history invokes multiple file changes including
            ' research of Item objects (Descriptions, pricing, taxed items, etc.)
            ' The Interval was a compromise. The checkbox used above also
            ' starts the updating process so a User can request an early
            ' refresh.
            If chkUpdateHistory.Checked Then
                ' History creation can be long, so the flag makes ticks that arrive during it
                ' return right after the label refresh.
                mblnProcessing = True
                If CreateLocalHistoryFiles() Then
                    DisplayMessage(1, "History files created")
                    rtbRemoteLog.Text &= "History files created" & vbNewLine
                Else
                    DisplayMessage(1, "***History files could not be created: " & mstrError)
                    rtbRemoteLog.Text &= "***History files could not be created: " & mstrError & vbNewLine
                End If

                ' Cleared on both outcomes; no Exit Sub follows, so the price stage below can run
                ' in this same tick.
                chkUpdateHistory.Checked = False
                mblnProcessing = False
            End If

            ' ************************
            ' Create Price files
            ' ************************
            If chkUpdatePrices.Checked Then

                ' CreatePriceFiles clears the checkbox and the processing flag itself.
                CreatePriceFiles()

            End If

        Catch ex As Exception
            ' Any exception ends only this tick. The timer keeps firing, and the message stays in
            ' mstrError.
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only the current ROs. Unlike the timer, it skips LoadHistoryROs and logs failures
    ''' only to rtbSLLog.
    ''' </summary>
    Private Sub btnRefreshCurrent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefreshCurrent.Click
        Try
           
            If Not LoadCurrentROs() Then
                rtbSLLog.Text &= "*** " & mstrError & vbNewLine
            End If


        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' Manual trigger for the same price routine the timer uses. It ignores the exclude option and
    ''' the processing flag.
    ''' </summary>
    Private Sub btnPriceFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPriceFiles.Click
        CreatePriceFiles()
    End Sub

#End Region

#Region "UI Load"

    ''' <summary>
    ''' Builds one price file per entry in the remote file list. It relies on dgRemoteFiles already
    ''' being populated by LoadRemoteFiles.
    ''' </summary>
    Private Sub CreatePriceFiles()
        Try
            Dim strFiles As String = ""

            ' Column 0 holds the file name. The match on ".PRC" is case-sensitive and may appear
            ' anywhere in the name.
            For lngFile As Integer = 0 To dgRemoteFiles.RowCount - 1
                If dgRemoteFiles.Rows(lngFile).Cells(0).Value.ToString.Contains(".PRC") Then
                    strFiles &= dgRemoteFiles.Rows(lngFile).Cells(0).Value.ToString & ","
                End If
            Next

            ' Example: rows "A.PRC", "ITEM.FIL" and "B.PRC" give "A.PRC,B.PRC,". Splitting that
            ' yields three elements, the last of them empty.
            If strFiles.Trim <> "" Then
                mblnProcessing = True
                Dim strData() As String = strFiles.Split(","c)
                ' In the example the loop bound is 3, but the trailing empty element at index 2
                ' ends it. The trailing comma means an empty entry is always reached before the
                ' index runs past the array.
                For lngData As Integer = 0 To strData.Count
                    If strData(lngData).Trim = "" Then Exit For

                    DisplayMessage(1, "Update Price File ..." & strData(lngData) & " - " & Now.ToString)
                    rtbRemoteLog.Text &= "Update Price File ... " & strData(lngData) & " - " & Now.ToString & vbNewLine

                    ' Create Local Price file.
                    If Not CreateLocalPriceFile(strData(lngData), chkUseV2.Checked) Then
                        DisplayMessage(1, "*** " & mstrError)
                        rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                    Else
                        ' Send files
                        DisplayMessage(1, "Price File Created..." & strData(lngData) & " - " & Now.ToString)
                        rtbRemoteLog.Text &= "Price File Created..." & strData(lngData) & " - " & Now.ToString & vbNewLine
                        ' Refreshing the grid after each file does not change which files are
                        ' processed, because strData was fixed before the loop.
                        If Not LoadRemoteFiles() Then
                            DisplayMessage(1, "*** " & mstrError)
                            rtbRemoteLog.Text &= "*** " & mstrError & vbNewLine
                        End If
                    End If
                Next

                ' Reset only after the whole list is processed. An exception inside the loop skips
                ' these resets.
                chkUpdatePrices.Checked = False
                mblnProcessing = False
                strFiles = ""
            Else
                ' Reached when the grid has no price entries, including when it is empty because
                ' the remote list never loaded.
                DisplayMessage(1, "***No Price files are setup on the server. " & mstrError)
                rtbRemoteLog.Text &= "***No Price files are setup on the server. " & vbNewLine
                chkUpdatePrices.Checked = False
                mblnProcessing = False
            End If


        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' Loads registry setting, ROM values and UI
    ''' element values.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadGeneralInfo() As Boolean
        ' Runs the three settings sections in order and only logs each failure. It returns False
        ' only if an exception escapes, not when a section fails.
        Try
            ' ROM Section
            If Not LoadROMSection() Then
                rtbLog.Text &= "***Problem loading ROM section. " & vbNewLine
            End If

            ' Remote Server section
            If Not LoadRemoteServerSection() Then
                rtbLog.Text &= "***Problem loading remote server section. " & vbNewLine
            End If

            ' SL server section
            If Not LoadSLServerSection() Then
                rtbLog.Text &= "***Problem loading SL server section. " & vbNewLine
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the settings for the ROM
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadROMSection() As Boolean
        ' The labels get their defaults first, so a failure partway through still leaves readable
        ' captions.
        Try
            

            ' Set defaults
            lblROMVersion.Text = "Version: "
            lblROMPath.Text = "Path: "
            lblROMExpiration.Text = "Expiration: "
            lblKey.Text = "Key: "

            ' set ui
            nudBackup.Value = gintBackupTime

            ' **************************************
            ' check expiration
            ' **************************************
            If gdateExpiration = Today Then
                ' An expiry date of today only warns, in the log and in a dialog, and loading
                ' continues.
                rtbLog.Text &= "***Expiration Warning: This version will expire tomorrow.  Please run WelvaZo Update to get the new version. Contact support at 555.010.0199 or email support@vendor.example" & vbNewLine
                MsgBox("This version will expire tomorrow.  Please run WelvaZo Update to get the new version. Contact support at 555.010.0199 or email support@vendor.example")
            ElseIf gdateExpiration < Today Then
                ' A past expiry date logs, shows a dialog and then ends the whole application with
                ' End, so nothing after this runs.
                rtbLog.Text &= "***Expiration Warning: This version has expired.  Please run WelvaZo Update to get the new version. Contact support at 555.010.0199 or email support@vendor.example" & vbNewLine
                MsgBox("This version has expired.  Please run WelvaZo Update to get the new version. Contact support at 555.010.0199 or email support@vendor.example")
                End
            End If


            
            ' Verify the base directories are present
            If Not VerifyDirectories() Then
                ' This runs before the registry settings are loaded, so the directories are made
                ' under whatever objSettings.strPath holds at this point.
                rtbLog.Text &= "***Problem with directories. " & vbNewLine
            End If

            ' load reg vals 
            If Not objSettings.LoadGlobalFilterSettings() Then
                ' Filter and registry settings report failures through objSettings.strError. Both
                ' loads are attempted even if the first fails.
                rtbLog.Text &= "***Problem loading global filter settings" & vbNewLine
                rtbLog.Text &= "***" & objSettings.strError & vbNewLine
            End If

            ' Load the registry values
            If Not objSettings.LoadGlobalRegistrySettings() Then
                rtbLog.Text &= "***Problem loading global registry settings" & vbNewLine
                rtbLog.Text &= "***" & objSettings.strError & vbNewLine
            End If

            ' ROM UI values
            ' Display the version information
            lblROMVersion.Text = objSettings.strAppVersion
            ' The version label shows the bare version string, while the path label keeps its
            ' caption.
            lblROMPath.Text = "Path: " & objSettings.strPath.ToString

            ' Both branches show the expiry date; the key is shown only when registration
            ' succeeds.
            If Not RegisterLicense() Then
                lblROMExpiration.Text = "Expiration: " & gdateExpiration.ToString("MM/dd/yyyy")
                lblKey.Text = "Key: Expired "
            Else
                lblROMExpiration.Text = "Expiration: " & gdateExpiration.ToString("MM/dd/yyyy")
                lblKey.Text = "Key: " & objSettings.strLicenseKey
            End If


            ' Load the authentication information.
            If Not objSettings.objAuthServer.LoadAuthenticationSettings() Then
                ' The authentication settings must be loaded before LoadUIAuthorization, which
                ' reads objAuthServer fields for its labels and DAC connection.
                rtbLog.Text &= "***Problem authentication settings." & vbNewLine
                rtbLog.Text &= "***" & objSettings.objAuthServer.strError & vbNewLine
            End If

            ' Load authoriaciton information
            If Not LoadUIAuthorization() Then
                ' LoadUIAuthorization also sets nudBackup from gintBackupTime again.
                rtbLog.Text &= "***Problem authorization." & vbNewLine
            End If


            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the root folder, then IN, OUT, Devices and Copy under it. Each is checked
    ''' separately, so only missing folders are created and logged. An exception stops the remaining
    ''' folders and returns False.
    ''' </summary>
    Private Function VerifyDirectories() As Boolean
        Try
            ' Create the main directories.
            If Not System.IO.Directory.Exists(objSettings.strPath) Then
                rtbLog.Text &= "Create Directory: " & objSettings.strPath.ToString & vbNewLine
                System.IO.Directory.CreateDirectory(objSettings.strPath)
            End If

            ' Create the IN directory
            If Not System.IO.Directory.Exists(objSettings.strPath & "\IN") Then
                rtbLog.Text &= "Create Directory: " & objSettings.strPath.ToString & "\IN" & vbNewLine
                System.IO.Directory.CreateDirectory(objSettings.strPath & "\IN")
            End If

            ' Create the OUT directory
            If Not System.IO.Directory.Exists(objSettings.strPath & "\OUT") Then
                rtbLog.Text &= "Create Directory: " & objSettings.strPath.ToString & "\OUT" & vbNewLine
                System.IO.Directory.CreateDirectory(objSettings.strPath & "\OUT")
            End If

            ' Create the Devices Directory
            If Not System.IO.Directory.Exists(objSettings.strPath & "\Devices") Then
                rtbLog.Text &= "Create Directory: " & objSettings.strPath.ToString & "\Devices" & vbNewLine
                System.IO.Directory.CreateDirectory(objSettings.strPath & "\Devices")
            End If

            ' Create the Copy directory
            If Not System.IO.Directory.Exists(objSettings.strPath & "\Copy") Then
                rtbLog.Text &= "Create Directory: " & objSettings.strPath.ToString & "\Copy" & vbNewLine
                System.IO.Directory.CreateDirectory(objSettings.strPath & "\Copy")
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts with both status indicators off and the labels filled from the auth server. The auth
    ''' indicator turns on only when the account is a host and is active.
    ''' </summary>
    Private Function LoadUIAuthorization() As Boolean
        Try
            ' set defaults
            lblAuthAccount.Text = "Account: "
            lblAuthCompany.Text = "Company: "


            ' The indicators are reset first so a re-run after a lapsed account shows it as off.
            DisplayAuthStatus(False)
            DisplayHostStatus(False)

            ' *************************************************
            ' disply the auth account info
            ' *************************************************
            lblAuthAccount.Text = "Account: " & objSettings.objAuthServer.strAuthAccount
            lblAuthCompany.Text = "Company: " & objSettings.objAuthServer.strCompany


            ' see if the account has a host server
            lblHostSite.Text = "Host: " & objSettings.objAuthServer.strDACHostFriendly
            lblHostExpiration.Text = "Expiration: " & objSettings.objAuthServer.strExpirationDate


            ' See if the account has a host, if so make sure it's active
            ' If the account is active let's display the account info
            If objSettings.objAuthServer.IsAuthHost Then
                ' The labels are rewritten with the same values set above; only
                ' DisplayAuthStatus(True) differs on this path.
                If objSettings.objAuthServer.IsActiveAccount Then

                    ' Display the account info
                    lblAuthCompany.Text = "Company: " & objSettings.objAuthServer.strCompany
                    lblHostSite.Text = "Host: " & objSettings.objAuthServer.strDACHostFriendly
                    lblHostExpiration.Text = "Expiration: " & objSettings.objAuthServer.strExpirationDate


                    DisplayAuthStatus(True)
                End If
            End If

            ' *************************************************
            ' Display the host account info
            ' *************************************************
            ' Remote Server
            ' Auto-backup time
            nudBackup.Value = gintBackupTime

            ' create the dac object.
            If mobjDACServer Is Nothing Then
                ' Created once and reused; later calls, such as the Auth button, only refresh its
                ' fields.
                mobjDACServer = New clsSLROHostServer
            End If

            ' load connection variables
            mobjDACServer.strDACHost = objSettings.objAuthServer.strDACHost
            ' Mode, number and device come from the host server settings. Host, user and password
            ' come from the auth server.
            mobjDACServer.strMode = objSettings.objHostServer.strMode
            mobjDACServer.strNumber = objSettings.objHostServer.strNumber
            mobjDACServer.strDevice = objSettings.objHostServer.strDevice
            ' Let's determine the host folder
            If objSettings.objAuthServer.strHostType = "SL" Then
                ' Host type "SL" gets a fixed folder name, and every other type gets an empty
                ' folder.
                mobjDACServer.strDACFolder = "WelvaZo"
            Else
                mobjDACServer.strDACFolder = ""
            End If
            mobjDACServer.strDACUser = objSettings.objAuthServer.strDACUser
            mobjDACServer.strDACPass = objSettings.objAuthServer.strDACPass

            ' Check the account
            If mobjDACServer.IsAccountActive Then
                ' The host indicator reflects the live check with the fields just copied, separate
                ' from the auth indicator above.
                DisplayHostStatus(True)
            Else
                DisplayHostStatus(False)
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A failure is rethrown so the catch shows mstrError through DisplayMessage.
    ''' </summary>
    Private Sub btnAuth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAuth.Click
        Try
            If Not LoadUIAuthorization() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' The two pictures are kept opposite, so exactly one status image shows. Any error is only
    ''' stored in mstrError.
    ''' </summary>
    Private Sub DisplayAuthStatus(ByVal pbln As Boolean)
        Try
            picAuthOn.Visible = pbln
            picAuthOff.Visible = Not pbln
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Registers the licence key of the settings; False, with the reason in the log, when the
    ''' licence server refuses it.
    ''' </summary>
    Private Function RegisterLicense() As Boolean
        ' LoadLicenseInfo does the work. Only the failure path writes to the log, using its
        ' strError.
        If objSettings.LoadLicenseInfo() Then Return True
        rtbLog.Text &= "***License: " & objSettings.strError & vbNewLine
        Return False
    End Function

    ''' <summary>
    ''' The button fails with a fixed message; the actual reason is already in rtbLog from
    ''' RegisterLicense.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegister.Click
        Try
            If Not RegisterLicense() Then
                Throw New Exception("Could not register license")
            End If
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' This runs after LoadROMSection, so clearing lblHostSite here blanks the host name
    ''' LoadUIAuthorization set, unless loadUIActivation fills it again.
    ''' </summary>
    Private Function LoadRemoteServerSection() As Boolean
        Try
            lblHostAccount.Text = ""
            lblHostSite.Text = ""

            ' Load the activation information.
            If Not objSettings.objAuthServer.LoadActivationSettings() Then
                ' Activation settings are loaded before loadUIActivation, which shows them; each
                ' failure is logged, and the second step still runs.
                rtbLog.Text &= "*** Problem with activation settings." & objSettings.objAuthServer.strError & vbNewLine
            End If

            ' Load activation information
            If Not loadUIActivation() Then
                rtbLog.Text &= "*** Problem with activation display." & vbNewLine
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Errors go to a message box here rather than DisplayMessage, unlike the other buttons in this
    ''' file.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnActivate.Click
        Try
            If Not loadUIActivation() Then
                Throw New Exception(mstrError)
            End If
           

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
