' Drives the host, database, file and order panels of frmSLROMmain. It also moves order files
' through to the records that CreateSalesOrder and CreateInvAuditBatch build. Loader functions
' call shared objects held in form fields (mobjDACServer, mobjDatabase, mobjRemoteOrders,
' mobjPrice) and bind the DataTables they expose to grids. Clear functions bind a fresh empty
' DataTable instead. Most functions return a Boolean and leave the failure text in mstrError, so
' callers chain them by rethrowing mstrError. Local order files become ROs in ProcessLocalOrders,
' and the ROs listed in dgRO are then dispatched row by row in CreateSOfromROGrid.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports EnterpriseDT.Net.Ftp


Partial Public Class frmSLROMmain
    Inherits System.Windows.Forms.Form


    'Helper functions, dealing with the UI interface
    Private Function loadUIActivation() As Boolean
        Try
            ' Fills the account labels first, so they show even if the host object below fails to
            ' load.
            Me.lblHostAccount.Text = objSettings.objAuthServer.strHostAccount.Trim
            Me.lblHostSite.Text = "Host: " & objSettings.objAuthServer.strDACHostFriendly
            ' mobjDACServer is created lazily and kept for the form's lifetime; LoadRemoteFiles
            ' and LoadRemoteOrders depend on it already existing.
            If mobjDACServer Is Nothing Then
                mobjDACServer = New clsSLROHostServer
            End If
            mobjDACServer.LoadHostSettings()
            ' The host is assigned after LoadHostSettings, so it is in place before
            ' IsAccountActive is asked.
            mobjDACServer.strDACHost = objSettings.objAuthServer.strDACHost

            If mobjDACServer.IsAccountActive() Then
                ' The two host pictures are toggled so that exactly one of them shows the result
                ' of IsAccountActive.
                DisplayHostStatus(True)
            Else
                DisplayHostStatus(False)
            End If

            Return True
        Catch ex As Exception
            ' On failure the message is kept in mstrError and also shown, then False tells the
            ' caller the activation panel is incomplete.
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function
    Private Sub DisplayHostStatus(ByVal pbln As Boolean)

        ' Any failure here is recorded in mstrError only, with no display, so a missing picture
        ' control never interrupts the caller.
        Try
            Me.picHostOn.Visible = pbln
            Me.picHostOff.Visible = Not pbln
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    'Helper functions, dealing with the UI interface
    Private Function LoadSLServerSection() As Boolean
        Try
            ' Labels are reset to bare prefixes first, so a failure partway through never leaves
            ' stale values from an earlier load.
            Me.LblLM.Text = "LM: "
            Me.lblDB.Text = "DB: "
            Me.lblTimer.Text = "Timer Interval: "

            'First, let's set the Database section
            If Not LoadUIDatabase() Then
                ' A database display problem is only logged to rtbLog; the server labels below are
                ' still filled and the function still returns True.
                Me.rtbLog.Text &= "*** Problem with database display." & vbCrLf
            End If

            Me.LblLM.Text = "LM: " & objSettings.strLockManagerName

            Me.lblDB.Text = "DB: " & objSettings.strDBServerName & "." & objSettings.strDatabaseName

            ' Shows the timer setting in seconds, e.g. 30 renders as "Timer Interval: 30 seconds."
            Me.lblTimer.Text = "Timer Interval: " & CStr(objSettings.intTMInventoryPostSeconds) & " seconds."

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function
    'Load the UI for the database aspects
    Private Function LoadUIDatabase() As Boolean
        Try
            ' Like mobjDACServer, the database object is created once and reused on later
            ' refreshes.
            If mobjDatabase Is Nothing Then
                mobjDatabase = New clsSLRODatabase
            End If
            Me.lblDBname.Text = "Name: "

            Me.chkDBTablesExist.Checked = False
            ' These ListBoxes are throwaway containers handed to the loaders; their contents are
            ' never read here.
            Dim lstrTables As New ListBox
            Dim lstrSPs As New ListBox

            Me.chkDBProcExists.Checked = False
            ' The status starts at off and the checkboxes start unchecked, so the panel shows off
            ' unless a load below succeeds.
            DisplayDatabaseStatus(False)

            Me.lblDBname.Text = "Name: " & objSettings.strDatabaseName

            ' The status goes on if either the tables or the stored procedures load; it goes off
            ' only when both loads fail.
            If mobjDatabase.LoadRemoteOrderTables(lstrTables) Then
                Me.chkDBTablesExist.Checked = True
                DisplayDatabaseStatus(True)
            End If

            If mobjDatabase.LoadRemoteOrderSPs(lstrSPs) Then
                Me.chkDBProcExists.Checked = True
                DisplayDatabaseStatus(True)
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function
    Private Sub DisplayDatabaseStatus(ByVal pbln As Boolean)

        Try
            Me.picDBon.Visible = pbln
            Me.picDBoff.Visible = Not pbln
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub


    Private Sub btnOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnLogClear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogClear.Click
        Me.rtbLog.Text = ""
    End Sub


    Private Function LoadRemoteInfo() As Boolean
        Try
            'Basic message
            Me.lblLastUpload.Text = "Last Upload: Never"
            ' Clearing the grid sets mdteLastUpload and mdteFirstUpload to a week ago.
            ' LoadRemoteFiles then replaces them with values from the host.
            Me.rtbRemoteFiles.Text = "The DAT files on the remote server need to be uploaded daily. This is an automatic process that happens once per day. You can verify the DAT files are being updated by review the grid below and verifying they have the current date."

            'Clear files grid
            If Not ClearRemoteFileGrid() Then
                Me.rtbLog.Text &= "***Could not clear grid. " & vbCrLf
            End If

            'Load remote info
            If Not LoadRemoteFiles() Then
                Throw New Exception(mstrError)
            End If

            'Basic message
            Me.rtbRemoteOrders.Text = "The order files on the remote server are processed every few seconds. This is an automatic process that happens every few seconds. You can verify the order files are being processed by reviewing the log file and verifying that orders aren't remaining in the grid."

            'Orders
            If Not ClearRemoteOrderGrid() Then
                Me.rtbLog.Text &= "***Could not clear grid. " & vbCrLf
            End If
            If Not LoadRemoteOrders() Then
                Throw New Exception(mstrError)
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Private Sub btnRefreshFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFiles.Click
        Try
            ' Button handlers turn the Boolean/mstrError convention into a message box for the
            ' user.
            If Not LoadRemoteFiles() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClearFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFiles.Click
        Try
            If Not ClearRemoteFileGrid() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click
        Me.rtbRemoteLog.Text = ""
    End Sub
    Private Function ClearRemoteFileGrid() As Boolean

        Try
            'Safe load file name to clear the grid
            Dim dtb As DataTable = New DataTable
            Me.dgRemoteFiles.DataSource = dtb
            Me.lblDACFiles.Text = "Remote Files: "
            ' Example: if today is the 10th, both upload dates become the 3rd of the same month,
            ' seven days back.
            mdteLastUpload = DateAdd(DateInterval.Day, -7, Today)
            mdteFirstUpload = mdteLastUpload

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Private Function LoadRemoteFiles() As Boolean

        Try
            ' Needs mobjDACServer to exist. If it is Nothing the call throws, and the catch
            ' returns False with the message shown.
            Dim blnReturn As Boolean = False

            'Setup globals
            Me.lblDACFiles.Text = "Remote Files: "

            If mobjDACServer.LoadFiles() Then

                ' The label shows intFiles as reported by the host object, e.g. "Remote Files: 5".
                Me.lblDACFiles.Text = "Remote Files: " & mobjDACServer.intFiles

                dgRemoteFiles.DataSource = mobjDACServer.dtFiles

                ' The upload dates are copied only on success. After a failed load they keep
                ' whatever ClearRemoteFileGrid or an earlier load set.
                mdteLastUpload = mobjDACServer.dteLastUpload
                mdteFirstUpload = mobjDACServer.dteFirstUpload

                blnReturn = True
            Else
                ' When LoadFiles reports failure, the grid and dates are left as they were and
                ' mstrError is not updated here.
                blnReturn = False
            End If
            Return blnReturn
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try

    End Function


    Private Sub btnClearOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearOrders.Click
        Try
            If Not ClearRemoteOrderGrid() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRefreshOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshOrders.Click
        Try
            If Not LoadRemoteOrders() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function ClearRemoteOrderGrid() As Boolean

        Try
            'Safe load file name to clear the grid
            Dim dtb As DataTable = New DataTable
            Me.dgRemoteOrders.DataSource = dtb
            Me.lblDACOrders.Text = "Remote Orders: "

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    Private Function LoadRemoteOrders() As Boolean

        Try
            Dim blnReturn As Boolean = False

            'Setup globals
            Me.lblDACOrders.Text = "Remote Orders: "

            If mobjDACServer.LoadOrders() Then

                ' Shows intUnprocessedOrders, which need not equal the row count of dtOrders.
                Me.lblDACOrders.Text = "Remote Orders: " & mobjDACServer.intUnprocessedOrders

                ' The grid is bound directly to the host object's dtOrders, so a later LoadOrders
                ' that changes that table shows up here.
                dgRemoteOrders.DataSource = mobjDACServer.dtOrders


                blnReturn = True
            Else
                blnReturn = False
            End If
            Return blnReturn
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try

    End Function

    Private Function CreateLocalCustFile() As Boolean
        ' Builds a fresh customer object on each call, so no state carries over between publishes;
        ' failure text comes from its strError.
        Dim lclsCust As clsSLCustomers
        Try
            lclsCust = New clsSLCustomers
            ' The item, scancode and category builders below follow this same construct,
            ' CreateAndPublish(True), copy-strError pattern.
            If Not lclsCust.CreateAndPublish(True) Then
                Throw New Exception(lclsCust.strError)
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function CreateLocalItemFile() As Boolean
        Dim lclsItem As clsSLItems
        Try
            lclsItem = New clsSLItems
            If Not lclsItem.CreateAndPublish(True) Then
                Throw New Exception(lclsItem.strError)
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function CreateLocalScanFile() As Boolean
        Dim lclsScancodes As clsSLScancodes
        Try
            lclsScancodes = New clsSLScancodes
            If Not lclsScancodes.CreateAndPublish(True) Then
                Throw New Exception(lclsScancodes.strError)
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function CreateLocalClassesFile() As Boolean
        Dim lclsCategories As clsSLCategories
        Try
            lclsCategories = New clsSLCategories
            If Not lclsCategories.CreateAndPublish(True) Then
                Throw New Exception(lclsCategories.strError)
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function CreateLocalPriceFile(ByVal pstr As String, ByVal pblnUseV2 As Boolean) As Boolean
        Try
            ' mobjPrice is reused across calls because the form handles its UpdateCustomer and
            ' UpdateCustomerItem events.
            If mobjPrice Is Nothing Then
                mobjPrice = New clsSLPrice
            End If

            'Prep for the creation

            'Identify the type
            If pstr.Substring(0, 1) = "S" Then
                mobjPrice.intPriceType = 1
            Else
                mobjPrice.intPriceType = 2
            End If

            'Strip off the L or S
            mobjPrice.strPriceNumber = pstr.Substring(1, pstr.Trim.Length - 5)

            'Set the file name
            mobjPrice.setFileName(pstr)
            ' The chosen method is stored in the global gblnUsePriceMethodV2, so the last call
            ' decides the value other code sees.
            gblnUsePriceMethodV2 = pblnUseV2
            gclsSLSettings.WriteToLogFile("Creating price file " & pstr & " at " & Now.Date)


            ' Both variants get the same (True, False) arguments; only the Create method differs.
            If gblnUsePriceMethodV2 Then
                'V2
                If Not mobjPrice.CreateAndPublishV2(True, False) Then
                    Throw New Exception(mobjPrice.strError)
                End If
            Else
                'V1
                If Not mobjPrice.CreateAndPublish(True, False) Then
                    Throw New Exception(mobjPrice.strError)
                End If
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            ' Errors are logged with prefix "***" and today's date, besides being kept in
            ' mstrError for the caller.
            gclsSLSettings.WriteToLogFile(3, "***" & Now.Date & ": " & mstrError)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Raised by mobjPrice while it works through customers. The label shows the current customer,
    ''' and any failure updating it is swallowed so the price build continues.
    ''' </summary>
    Private Sub mobjPrice_UpdateCustomer(ByVal pstrCustomer As String) Handles mobjPrice.UpdateCustomer

        Try
            Me.lblProgress.Text = pstrCustomer
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mobjPrice_UpdateCustomerItem(ByVal pstrCustomer As String, ByVal pstrItem As String) Handles mobjPrice.UpdateCustomerItem

        ' Shows progress as "customer-item", e.g. "C100-ITEM7".
        Me.lblProgress.Text = pstrCustomer & "-" & pstrItem

    End Sub

    Private Function downloadAllRemoteOrders() As Boolean
        Try
            'Download orders from remote host
            If Not mobjDACServer.DownloadAllOrders() Then
                Throw New Exception("problem downloading orders from remote host.")
            End If
            ' deleteAllRemoteOrders returns True even when DeleteAllOrders fails, so this
            ' exception fires only if it threw internally.
            If Not deleteAllRemoteOrders() Then
                Throw New Exception("downloaded but couldn't delete orders")
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    Private Function deleteAllRemoteOrders() As Boolean
        Try
            'Delete orders from remote host
            If Not mobjDACServer.DeleteAllOrders() Then
                DisplayMessage(2, "problem deleting orders from remote host.")
            Else
                DisplayMessage(0, "deleted orders from remote host")
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    Private Function deleteRemoteOrder(ByVal pstrFile As String) As Boolean
        Try
            'Delete orders from remote host
            If Not mobjDACServer.DeleteOrder(pstrFile) Then
                Throw New Exception("problem deleting orders from remote host.")
            Else
                DisplayMessage(0, "deleted orders from remote host")
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    Private Function LoadSLServerInfo() As Boolean
        Try

            'Basic message
            Me.rtbLocalOrders.Text = "The order files are downloaded to the WelvaZo server and processed. This is an automatic process that happens every few seconds. You can verify the order files are being processed by reviewing the log file and verifying that orders aren't remaining in the grid."

            'Orders
            If Not ClearLocalOrderGrid() Then
                Me.rtbLocalOrders.Text &= "***Could not clear grid. " & vbCrLf
            End If
            If Not LoadLocalOrders() Then
                Throw New Exception(mstrError)
            End If
            If Not LoadCurrentROs() Then
                Throw New Exception(mstrError)
            End If
            If Not LoadHistoryROs() Then
                Throw New Exception(mstrError)
            End If


            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    Private Sub btnLocalOrderClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalOrderClear.Click
        Try
            If Not ClearLocalOrderGrid() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnLocalOrderLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalOrderLoad.Click
        Try
            If Not LoadLocalOrders() Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClearLocalLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLocalLog.Click
        Me.rtbLocalLog.Text = ""
    End Sub

    Private Function ClearLocalOrderGrid() As Boolean

        Try
            'Safe load file name to clear the grid
            Dim dtbLocalOrders As DataTable = New DataTable
            Me.dgLocalOrders.DataSource = dtbLocalOrders
            Me.lblLocalOrders.Text = "Local Orders: "

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    Private Function LoadLocalOrders() As Boolean

        Try
            Dim blnReturn As Boolean = False

            'Setup globals
            If mobjDACServer Is Nothing Then
                mobjDACServer = New clsSLROHostServer
            End If

            ' Returns True even when LoadLocalOrders reports failure; the grid then just shows an
            ' empty table.
            If mobjDACServer.LoadLocalOrders() Then
                dgLocalOrders.DataSource = mobjDACServer.dtLocalOrders
            Else
                Dim dtbLocalOrders As DataTable = New DataTable
                dgLocalOrders.DataSource = dtbLocalOrders
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function
    Private Function ProcessLocalOrders() As Boolean
        Try
            ' File names in the grid are joined to this path with "\" to find each order file.
            Dim strPath As String = objSettings.strLocalInPath
            Dim strLocOrder As String = ""
            Dim strFile As String = "" 'cannot assign repeatedly in loops
            Dim intCnt As Integer
            Dim strCopy As String

            If mobjRemoteOrders Is Nothing Then
                mobjRemoteOrders = New clsSLRemoteOrders
            End If

            objSettings.WriteToLogFile(1, "Processing local orders")
            ' An empty grid is only noted; the loop below then runs zero times and the function
            ' returns True.
            If Me.dgLocalOrders.Rows.Count = 0 Then
                Me.rtbLocalLog.Text &= "***No orders to process." & vbCrLf
            End If

            For intCnt = 0 To Me.dgLocalOrders.Rows.Count - 1

                'Get the orderfile name
                strLocOrder = CStr(Me.dgLocalOrders.Rows(intCnt).Cells(0).Value)
                strFile = strPath & "\" & strLocOrder

                'Update the log
                Me.rtbLocalLog.Text &= "...File: " & strFile & vbCrLf
                objSettings.WriteToLogFile(1, "...File: " & strFile)
                ' A file that has vanished since the grid was loaded is logged and skipped without
                ' failing the run.
                If IO.File.Exists(strFile) Then
                    ' If creating the RO fails, the file is left in the IN folder and the loop
                    ' moves on to the next row.
                    If mobjRemoteOrders.createROfromFile(strFile) Then
                        objSettings.WriteToLogFile(1, "...created RO. ")
                        'Copy the file to the COPY directory for records purposes.
                        Try
                            ' The archive path swaps the "\IN\" folder for "\COPY\". Example:
                            ' "D:\x\IN\a.txt" becomes "D:\x\COPY\a.txt".
                            strCopy = strFile.Replace("\IN\", "\COPY\")
                            Try
                                ' An earlier copy is removed first because File.Copy without
                                ' overwrite throws if the target exists. A failed delete is only
                                ' logged, so the copy then fails and stops the run.
                                IO.File.Delete(strCopy)
                                objSettings.WriteToLogFile(1, "...deleted file ")
                            Catch ex As Exception
                                Me.rtbLocalLog.Text &= "***Could not delete file " & vbCrLf
                            End Try
                            IO.File.Copy(strFile, strCopy)
                        Catch ex As Exception
                            Me.rtbLocalLog.Text &= "***Could not copy file " & vbCrLf
                            ' A copy failure aborts the whole loop. The RO exists, but later rows
                            ' stay unprocessed until the next run.
                            Throw New Exception("File processed but could not be copied (" & strFile & ")")
                        End Try
                        'Delete the order file from the local importfile.
                        Try
                            ' The source is removed only after a successful copy, so a processed
                            ' file is never lost without an archive.
                            IO.File.Delete(strFile)
                            objSettings.WriteToLogFile(1, "...deleted file ")
                        Catch ex As Exception
                            Me.rtbLocalLog.Text &= "***Could not delete file " & vbCrLf
                            Throw New Exception("File processed but could not be deleted (" & strFile & ")")
                        End Try
                    Else
                        Me.rtbLocalLog.Text &= "...could NOT create RO. " & vbCrLf
                        objSettings.WriteToLogFile(1, "...could NOT create RO. ")
                    End If
                Else
                    Me.rtbLocalLog.Text &= "...file no longer exists." & vbCrLf
                    objSettings.WriteToLogFile(1, "...file no longer exists: " & strFile)
                End If
            Next

            Return True
        Catch ex As Exception
            ' Any abort lands here and is written both to the on-screen log and the log file
            ' before returning False.
            mstrError = ex.Message
            Me.rtbLocalLog.Text &= "*** Error: " & mstrError & vbCrLf
            objSettings.WriteToLogFile(2, mstrError)
            Return False
        End Try

    End Function

    Private Function LoadCurrentROs() As Boolean

        Try
            If mobjRemoteOrders Is Nothing Then
                mobjRemoteOrders = New clsSLRemoteOrders
            End If
            ' The grid is bound directly to dtRemoteOrders, so changes the object makes to that
            ' table later show in dgRO.
            If mobjRemoteOrders.GetRemoteOrders() Then
                Me.dgRO.DataSource = mobjRemoteOrders.dtRemoteOrders
            Else
                ' A failed load resets the selection to -1, and with no rows it stays -1.
                mintROSelectedRow = -1
                Dim dtbEmpty As DataTable = New DataTable
                Me.dgRO.DataSource = dtbEmpty
            End If

            ' With no previous selection and at least one row, the first row becomes selected.
            If Val(mintROSelectedRow) = -1 Then
                If Me.dgRO.Rows.Count > 0 Then
                    mintROSelectedRow = 0
                End If
            End If

            If Val(mintROSelectedRow) >= 0 Then
                ' A remembered index beyond the current rows throws. Example: index 5 with 3 rows
                ' leaves mstrSelectedROoid as "0".
                Try
                    mstrSelectedROoid = CStr(Me.dgRO.Rows(mintROSelectedRow).Cells(0).Value)
                Catch ex As Exception
                    mstrSelectedROoid = CStr(0)
                End Try
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    Private Function LoadHistoryROs() As Boolean

        Try
            If mobjRemoteOrders Is Nothing Then
                mobjRemoteOrders = New clsSLRemoteOrders
            End If
            ' History has its own selection index, which is reset on failure but otherwise left as
            ' is.
            If mobjRemoteOrders.GetHistoryRemoteOrders() Then
                Me.dgROHist.DataSource = mobjRemoteOrders.dtRemoteOrdersH
            Else
                mintROHSelectedRow = -1
                Dim dtbEmpty As DataTable = New DataTable
                Me.dgROHist.DataSource = dtbEmpty
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function

    Private Function CreateSOfromROGrid() As Boolean
        Dim strROoid As String = "" 'cannot assign repeatedly in loops
        Dim strRoute As String = ""
        Dim intCnt As Integer

        Try
            ' Column 0 holds the RO id and the column named "Route" picks the action; if that
            ' column is absent the first row throws and the grids are not cleared.
            For intCnt = 0 To Me.dgRO.RowCount - 1
                strROoid = CStr(Me.dgRO.Rows(intCnt).Cells(0).Value)
                strRoute = CStr(Me.dgRO.Rows(intCnt).Cells("Route").Value)

                'If statement on invoice or not
                If strRoute = "RTLINV" Then
                    ' Both create subs catch their own errors, so one failing RO does not stop the
                    ' rest of the grid.
                    createInvfromRO(strROoid)
                Else
                    createSOfromRO(strROoid)
                End If
            Next

            ' Both grids are emptied afterwards, so LoadCurrentROs and LoadHistoryROs must run
            ' again to show the new state.
            Me.dgRO.DataSource = New DataTable
            Me.dgROHist.DataSource = New DataTable
            Return True
        Catch ex As Exception
            DisplayMessage(2, ex.Message)
            Return False
        End Try

    End Function

    Private Sub createSOfromRO(ByVal pstrROoid As String)
        Try
            ' Uses mobjRemoteOrders as left by the last load; if it was never created, the call
            ' throws and the catch shows the message.
            If mobjRemoteOrders.CreateSalesOrder(pstrROoid) Then
                Me.rtbSLLog.Text &= "SO created from RO" & pstrROoid & "." & vbCrLf
            Else
                Me.rtbSLLog.Text &= "*** Problem creating SO from RO" & pstrROoid & "." & vbCrLf
            End If
        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try
    End Sub

    Private Sub btnClearSLLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSLLog.Click
        Me.rtbSLLog.Text = ""
    End Sub

    Private Sub createInvfromRO(ByVal pstrROoid As String)

        Try
            ' Same reporting pattern as createSOfromRO, but it calls CreateInvAuditBatch and
            ' writes to the same rtbSLLog.
            If mobjRemoteOrders.CreateInvAuditBatch(pstrROoid) Then
                Me.rtbSLLog.Text &= "Audit batch created from RO" & pstrROoid & "." & vbCrLf
            Else
                Me.rtbSLLog.Text &= "*** Problem creating audit batch from RO" & pstrROoid & "." & vbCrLf
            End If
        Catch ex As Exception
            DisplayMessage(2, ex.Message)
        End Try


    End Sub

End Class
