' Manages user accounts and order-sheet files for the host server from a maintenance form. A user
' delete or add is followed by reloading the user, order and settings lists and refreshing the
' summary. On the order-sheet tab, InitOSTab must run first: it creates mobjOrderSheet, which the
' other methods use without checking, and fills the SR list. Choosing an SR sets mstrSR, which
' filters the customer list, and each change regenerates the file name in txtOSFile. Import,
' export, clear and publish all read that name. Selection handlers do nothing while mblnLoading is
' set, and many failures are only stored in mstrError.
Imports System.IO

Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then deletes through PerformUserDelete and reloads the lists. A
    ''' failed delete shows two messages: the detailed one from PerformUserDelete, then the generic
    ''' one thrown here.
    ''' </summary>
    Private Sub btnUserDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDelete.Click
        Try
            If MsgBox("Are you sure you want to delete this user account? They will no longer be able to send in orders via DAC Express. ", MsgBoxStyle.YesNo, "Delete User Account?") = MsgBoxResult.Yes Then
                If Not PerformUserDelete() Then
                    Throw New Exception("Could not delete user account.")
                Else
                    clearUsers()
                    clearOrders()
                    clearSettings()
                    ' getOrders runs only if getUsers returns True, and getSettings only if both
                    ' do. PerformSummaryRefresh runs either way.
                    If getUsers() Then
                        If getOrders() Then
                            getSettings()
                        End If
                    End If
                    PerformSummaryRefresh()
                    Me.cboDevice.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the account, then the price file, then the history files on the host server, in that
    ''' order. The first failure throws the server's strMessageDetail, so earlier deletions stay
    ''' done, e.g. the account is gone even if the price file delete fails. Errors are shown here
    ''' and turned into False rather than rethrown.
    ''' </summary>
    Private Function PerformUserDelete() As Boolean
        Try
            Dim strDevice As String
            Dim strError As String

            strDevice = Me.cboDevice.Text
            strError = ""

            ' A blank or all-space device name is rejected before any server call.
            If strDevice.Trim.Length = 0 Then
                Throw New Exception("Select a user to delete.")
            End If

            If Not objSettings.objHostServer.DeleteUser(strDevice) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
            Else
                MsgBox("Deleted user account: " & strDevice)
            End If

            If Not objSettings.objHostServer.DeleteUserPrice(strDevice) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
            Else
                MsgBox("Deleted user price file...")
            End If

            If Not objSettings.objHostServer.DeleteUserDO(strDevice) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
            Else
                MsgBox("Deleted user history files.")
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    Private Sub btnManualLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualLoad.Click

        Dim dtbRestrict As New DataTable
        Dim dtbRestrictDetail As New DataTable
        Try


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs whether or not an exception was caught, passing LoadRestrictionDetail the table
            ' exactly as created above, with no columns or rows.
            LoadRestrictionDetail(dtbRestrictDetail)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the add-user dialog modally and ignores its result, so the lists are cleared and
    ''' reloaded even if the dialog was cancelled. The reload follows the same chained order as
    ''' after a delete.
    ''' </summary>
    Private Sub btnUserAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserAdd.Click
        Dim fmAddUser As diaSLAddUserLicense
        Try
            fmAddUser = New diaSLAddUserLicense
            fmAddUser.ShowDialog()

            fmAddUser.Dispose()
            fmAddUser = Nothing

            clearUsers()

            clearOrders()

            clearSettings()

            If getUsers() Then

                If getOrders() Then

                    getSettings()

                End If

            End If

            PerformSummaryRefresh()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each price type sets a placeholder number and a matching file name. Index 0 uses the fixed
    ''' PRICE.PRC and hides the number box, index 1 gives 999 and S999.PRC, and index 2 gives 999999
    ''' and C999999.PRC. No selection (index -1) reaches Case Else and shows the error.
    ''' </summary>
    Private Sub cboPriceType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cboPriceType.SelectedIndexChanged
        Try
            Select Case cboPriceType.SelectedIndex
                Case 0 'All price
                    lblPriceSRNum.Visible = False
                    lblPriceSRNum.Text = "All Customers"
                    txtPriceSRNum.Visible = False
                    txtPriceSRNum.Text = ""
                    txtPriceFile.Text = "PRICE.PRC"
                Case 1 'SR Price
                    lblPriceSRNum.Visible = True
                    lblPriceSRNum.Text = "Salesrep#"
                    txtPriceSRNum.Visible = True
                    txtPriceSRNum.Text = "999"
                    txtPriceFile.Text = "S999.PRC"
                Case 2 'Customer Price
                    lblPriceSRNum.Visible = True
                    lblPriceSRNum.Text = "Customer#"
                    txtPriceSRNum.Visible = True
                    txtPriceSRNum.Text = "999999"
                    txtPriceFile.Text = "C999999.PRC"
                Case Else
                    Throw New Exception("Not a valid price type")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' After the number box is validated, the file name is rebuilt from the trimmed entry without
    ''' padding, e.g. salesrep " 42 " gives S42.PRC. Type 0 leaves PRICE.PRC untouched.
    ''' </summary>
    Private Sub txtPriceSRNum_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtPriceSRNum.Validated
        Try
            Select Case cboPriceType.SelectedIndex
                Case 0 'All price
                    Exit Sub
                Case 1 'SR Price
                    txtPriceFile.Text = "S" & txtPriceSRNum.Text.Trim & ".PRC"
                Case 2 'Customer Price
                    txtPriceFile.Text = "C" & txtPriceSRNum.Text.Trim & ".PRC"
                Case Else
                    Throw New Exception("Not a valid price type")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Items are added, not replaced, so a second call would duplicate the mode and device entries.
    ''' Setting SelectedIndex raises the change handlers, which return early while mblnLoading is
    ''' set. Failures go to mstrError and return False.
    ''' </summary>
    Private Function InitOSTab() As Boolean
        Try
            If mobjOrderSheet Is Nothing Then
                mobjOrderSheet = New clsDEOrderSheet
            End If

            dgOS.DataSource = Nothing

            Me.cboOSMode.Items.Add("Customer Mode")
            Me.cboOSMode.SelectedIndex = 0

            Me.cboOSDevice.Items.Add("A")
            Me.cboOSDevice.Items.Add("B")
            Me.cboOSDevice.Items.Add("C")
            Me.cboOSDevice.SelectedIndex = 0

            LoadSRNumber()

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Needs mobjOrderSheet to exist already. Binding the table and selecting row 0 raise
    ''' cboSR_SelectedIndexChanged, which loads that SR's customers. An empty result makes
    ''' SelectedIndex = 0 throw, and the message ends up only in mstrError.
    ''' </summary>
    Private Sub LoadSRNumber()
        Try
            Dim dtbResult As DataTable

            dtbResult = New DataTable

            mobjOrderSheet.LoadSRFromDB(dtbResult)

            Me.cboSR.DataSource = dtbResult
            Me.cboSR.DisplayMember = "SR"

            Me.cboSR.SelectedIndex = 0

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' mstrSR must be set before LoadOSNumber, which filters customers by it. Setting the extension
    ''' to .OSH can itself regenerate the name through txtOSExt_TextChanged, and it is regenerated
    ''' again here. Exceptions are swallowed silently.
    ''' </summary>
    Private Sub cboSR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSR.SelectedIndexChanged
        Try
            'Load Customers on SR change
            If mblnLoading Then
                Exit Sub
            End If

            mstrSR = Me.cboSR.Text
            LoadOSNumber()

            txtOSExt.Text = ".OSH"
            txtOSFile.Text = GenerateOSFileName()
            Me.lblOSPath.Text = "Path: " & mobjOrderSheet.strPath

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds the customer numbers for mstrSR and selects the first one, which raises
    ''' cboOSNum_SelectedIndexChanged and regenerates the file name. An empty list fails at
    ''' SelectedIndex = 0 and only sets mstrError.
    ''' </summary>
    Private Sub LoadOSNumber()
        Try
            Dim dtbResult As DataTable

            dtbResult = New DataTable

            mobjOrderSheet.LoadCustNumFromDB(dtbResult, mstrSR)

            Me.cboOSNum.DataSource = dtbResult
            Me.cboOSNum.DisplayMember = "CustNum"

            Me.cboOSNum.SelectedIndex = 0

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' The mode is not passed to LoadOSNumber, so the customer list is reloaded for the same SR.
    ''' </summary>
    Private Sub cboOSMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOSMode.SelectedIndexChanged
        If mblnLoading Then Exit Sub
        LoadOSNumber()
        Me.txtOSFile.Text = GenerateOSFileName()
    End Sub

    Private Sub cboOSNum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOSNum.SelectedIndexChanged
        If mblnLoading Then Exit Sub

        txtOSFile.Text = GenerateOSFileName()
    End Sub

    Private Sub cboOSDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOSDevice.SelectedIndexChanged
        If mblnLoading Then
            Exit Sub
        End If

        txtOSFile.Text = GenerateOSFileName()
    End Sub

    Private Sub txtOSExt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSExt.TextChanged
        If mblnLoading Then
            Exit Sub
        End If

        Me.txtOSFile.Text = GenerateOSFileName()
    End Sub

    ''' <summary>
    ''' Builds "C", then the customer number zero-padded to six characters, then the extension. For
    ''' example, 1234 with .OSH gives C001234.OSH. Longer numbers are not cut. It also refreshes the
    ''' status labels on every call, and on error returns C000000.OSH.
    ''' </summary>
    Private Function GenerateOSFileName() As String
        Dim strFileName As String
        strFileName = ""

        Try
            strFileName = "C" & Me.cboOSNum.Text.Trim.PadLeft(6, "0"c)

            'Second part is the extension specified
            strFileName &= Me.txtOSExt.Text.Trim

            RefreshOSUI()

            Return strFileName

        Catch ex As Exception
            mstrError = ex.Message
            Return "C000000.OSH"
        End Try
    End Function

    ''' <summary>
    ''' Date and size come from whatever mobjOrderSheet last recorded, and the row count comes from
    ''' the grid. If mobjOrderSheet is Nothing, the error goes to mstrError and the method returns
    ''' False.
    ''' </summary>
    Private Function RefreshOSUI() As Boolean
        Try
            Me.lblOSDate.Text = "Date: " & mobjOrderSheet.strFileDate
            Me.lblOSRows.Text = "Rows: " & dgOS.Rows.Count
            Me.lblOSFileSize.Text = "Size: " & mobjOrderSheet.lngFileSize
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False

        End Try
    End Function

    Private Sub EnableosTab()
        Me.grpOHclear.Enabled = True
        Me.grpOHCreate.Enabled = True
        Me.grpOHPublish.Enabled = True
    End Sub

    ''' <summary>
    ''' Unbinds the grid before clearing the file named in txtOSFile. The outcome is reported in
    ''' lblMessage, using the order sheet's strError on failure.
    ''' </summary>
    Private Sub btnClearos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearOS.Click
        Try
            dgOS.DataSource = Nothing

            If Not mobjOrderSheet.ClearFile(txtOSFile.Text, False) Then
                Me.lblMessage.Text = mobjOrderSheet.strError
            Else
                Me.lblMessage.Text = "File cleared."
            End If

            RefreshOSUI()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnImportos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportOS.Click
        Try
            PopulateosGrid()
            RefreshOSUI()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' bln13Weeks must be copied before LoadOSDataFromDB so this load uses the current checkbox.
    ''' The customer number is passed trimmed but unpadded. Errors are shown here, so the caller's
    ''' Catch seldom sees them.
    ''' </summary>
    Private Sub PopulateosGrid()
        Dim dtbResults As New DataTable

        Try
            If mobjOrderSheet Is Nothing Then
                mobjOrderSheet = New clsDEOrderSheet
            End If

            mobjOrderSheet.bln13Weeks = Me.chk13Wks.Checked

            mobjOrderSheet.LoadOSDataFromDB(dtbResults, cboOSNum.Text.Trim)

            Me.dgOS.DataSource = dtbResults

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "Misc" maps to SR 999 and folder S999, and any other SR maps to S plus its number, under the
    ''' publish path. That folder is created even when a single file is exported, which goes to
    ''' strDECreatePath. If the grid was cleared, its DataSource is Nothing and Nothing is passed as
    ''' the table. Create-all mode passes the whole customer table and the current index instead.
    ''' </summary>
    Private Sub btnExportos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportOS.Click
        Try
            Dim strSRPubDir As String
            Dim strSRNum As String

            strSRNum = ""
            strSRPubDir = ""

            If Me.cboSR.Text.Trim = "Misc" Then
                strSRNum = "999"
                strSRPubDir = objSettings.strDEPublishPath & "\S999"
            Else
                strSRNum = Me.cboSR.Text.Trim
                strSRPubDir = objSettings.strDEPublishPath & "\S" & cboSR.Text.Trim
            End If


            If Not Directory.Exists(strSRPubDir) Then
                Directory.CreateDirectory(strSRPubDir)

            End If

            If Not Me.chkCreateAll.Checked Then
                Me.lblActiveMessage.Text = "Exporting Data..."
                If Not mobjOrderSheet.WriteToFileCSV(objSettings.strDECreatePath, txtOSFile.Text, CType(dgOS.DataSource, DataTable)) Then
                    Me.lblActiveMessage.Text = "Could not export:  " & mobjOrderSheet.strPath & "\" & txtOSFile.Text
                Else
                    Me.lblActiveMessage.Text = "File exported:  " & mobjOrderSheet.strPath & "\" & txtOSFile.Text
                End If
                RefreshOSFileUI()
            Else
                Me.lblActiveMessage.Text = "Exporting All SR Data..."
                If Not CreateOSFilesForSR(strSRNum, CType(cboOSNum.DataSource, DataTable), cboOSNum.SelectedIndex) Then
                    Me.lblActiveMessage.Text = "***problem Exporting files."
                Else
                    Me.lblActiveMessage.Text = "...Files Exported."
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Date and size labels are updated after CheckFile whatever it returns. On failure, its
    ''' strError is shown in lblActiveMessage.
    ''' </summary>
    Private Function RefreshOSFileUI() As Boolean
        Try
            If Not mobjOrderSheet.CheckFile(txtOSFile.Text) Then
                Me.lblActiveMessage.Text = mobjOrderSheet.strError
            End If
            Me.lblOSDate.Text = "Date: " & mobjOrderSheet.strFileDate
            Me.lblOSFileSize.Text = "Size: " & mobjOrderSheet.lngFileSize
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' In single mode, PadLeft(6) does not change a generated name such as C001234.OSH, which is
    ''' already 11 characters. The source path is the create folder plus that name. Publish-all
    ''' instead sends every C*.OSH file from the SR's publish folder, with "Misc" mapped to 999 as
    ''' in export.
    ''' </summary>
    Private Sub btnPublishOS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPublishOS.Click
        Try
            Dim strError As String
            Dim strFileName As String
            Dim strPubDir As String
            Dim strSRNum As String

            strError = ""
            strFileName = txtOSFile.Text.Trim.PadLeft(6, "0"c)
            strPubDir = objSettings.strDECreatePath & "\" & strFileName

            strSRNum = ""

            If Not Me.chkPublishAll.Checked Then
                Me.lblActiveMessage.Text = "Publishing Data..."
                If Not objSettings.objHostServer.PublishFileInDOSR(If(cboSR.Text.Trim = "Misc", "999", cboSR.Text.Trim), strPubDir, strFileName) Then
                    strError &= "could not publish file:" & strFileName & Chr(13) & Chr(10)
                    Me.lblActiveMessage.Text = strError
                    Exit Sub
                Else
                    Me.lblActiveMessage.Text = "File published successfully."
                End If
            Else
                'All SR Files in SR folder
                Me.lblActiveMessage.Text = "Publishing All SR Data..."

                If Me.cboSR.Text.Trim = "Misc" Then
                    strSRNum = "999"
                    strPubDir = objSettings.strDEPublishPath & "\S999"
                Else
                    strSRNum = Me.cboSR.Text.Trim
                    strPubDir = objSettings.strDEPublishPath & "\S" & cboSR.Text.Trim
                End If

                strFileName = "C*.OSH"

                If Not objSettings.objHostServer.PublishFilesInDOSR(strSRNum, strPubDir, strFileName) Then
                    strError &= "could not publish files:" & strFileName & Chr(13) & Chr(10)
                    Me.lblActiveMessage.Text = strError
                Else
                    Me.lblActiveMessage.Text = "Files published successfully."
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the license form modally, then closes it. Any error is swallowed without a message.
    ''' </summary>
    Private Sub btnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        Try
            Dim fmSELTAVO As New frmSELTAVOLicense

            fmSELTAVO.ShowDialog()

            fmSELTAVO.Close()

            fmSELTAVO = Nothing

        Catch ex As Exception
        End Try
    End Sub
End Class
