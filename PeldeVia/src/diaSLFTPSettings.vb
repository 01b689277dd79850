''' <summary>
''' Edits a shared settings object, objSettings, through a Windows Forms dialog: FTP host
''' connection, local import and export paths, import file names and extensions, and the download
''' and upload methods. Load fills the method combo boxes, copies the settings into the controls,
''' and leaves the dialog read-only. Edit unlocks it, after a diaLogin check unless admin mode is
''' already set. Save copies the controls back and persists them through SaveHostConnectSettings,
''' while Test copies them without persisting and then runs a connection test. Each handler catches
''' its own errors, keeps the text in mstrError and reports it through strMessageBox; further
''' buttons build item, customer and scan files from the database and send them to the host.
''' </summary>
Public Class diaSLFTPSettings

#Region "Member Variables"
    ''' <summary>
    ''' Holds the message of the most recently caught exception; btnTest and btnTestDL rethrow it
    ''' when SaveUI reports failure.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' True while the dialog is in edit mode; only SetButtons assigns it.
    ''' </summary>
    Private mblnChanged As Boolean = False

#End Region

#Region "Form Methods"
    Private Sub diaSLFTPSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            strMessage("")

            ' The combo boxes are filled before any SelectedIndex is set, because assigning an
            ' index outside the item range throws.
            objSettings.LoadDownloadMethodCBO(cboDownloadMethod)
            objSettings.LoadUploadMethodCBO(cboUploadMethod)

            ' The inner Try makes a stored index that no longer fits the list fall back to the
            ' first entry instead of aborting the load.
            Try
                cboDownloadMethod.SelectedIndex = objSettings.intDownloadMethodIndex
                cboUploadMethod.SelectedIndex = objSettings.intUploadMethodIndex
            Catch ex As Exception
                'Cannot set index.
                mstrError = ex.Message
                If cboDownloadMethod.SelectedIndex <> objSettings.intDownloadMethodIndex Then cboDownloadMethod.SelectedIndex = 0
                cboUploadMethod.SelectedIndex = 0
            End Try

            ' LoadUI reassigns both indices; after a fallback, objSettings already holds 0, so
            ' that second assignment succeeds.
            LoadUI()

        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Copies objSettings into the controls, then locks the dialog. It returns False after showing
    ''' the error, and controls filled before the failure keep their new values.
    ''' </summary>
    Private Function LoadUI() As Boolean
        Try
            strMessage("")

            chkWriteToLog.Checked = objSettings.blnWriteToLog
            chkTestCnnOnStart.Checked = objSettings.blnTestCnnOnStart

            txtFTPSite.Text = objSettings.strHostFTPSite
            txtFTPPort.Text = objSettings.strHostFTPPort
            txtCnnTimeout.Text = objSettings.strHostCnnTimeout
            txtDACFolder.Text = objSettings.strHostDACFolder
            txtUsername.Text = objSettings.strHostUsername
            txtPassword.Text = objSettings.strHostPassword

            chkUsePassive.Checked = objSettings.blnHostUsePassive
            chkUseBinary.Checked = objSettings.blnHostUseBinary
            chkKeepAlive.Checked = objSettings.blnHostKeepAlive
            chkEnableSSL.Checked = objSettings.blnHostEnableSSL

            txtAppName.Text = objSettings.strAppName
            txtLocalImportPath.Text = objSettings.strLocalImportPath
            txtItemFile.Text = objSettings.strImportItemFile
            txtItemFileExt.Text = objSettings.strImportItemFileExt
            txtCustFile.Text = objSettings.strImportCustFile
            txtCustFileExt.Text = objSettings.strImportCustFileExt
            txtUPCFile.Text = objSettings.strImportUPCFile
            txtUPCFileExt.Text = objSettings.strImportUPCFileExt
            txtLocalExportPath.Text = objSettings.strLocalExportPath
            txtLocalSavePath.Text = objSettings.strLocalSavePath

            ' These assignments also fire the SelectedIndexChanged handlers, which store the same
            ' index back into objSettings.
            cboDownloadMethod.SelectedIndex = objSettings.intDownloadMethodIndex
            cboUploadMethod.SelectedIndex = objSettings.intUploadMethodIndex

            ' The dialog always opens in view mode; editing requires the Edit button.
            SetButtons(False)

            strMessage(objSettings.strMessage)



            Return True
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies every control back into objSettings as raw text and check states, with no validation
    ''' of port or timeout here. Only when pblnSaveToRegistry is True does it call
    ''' SaveHostConnectSettings to persist. Otherwise the values live only in the in-memory settings
    ''' object, which lets the test buttons use unsaved edits.
    ''' </summary>
    Private Function SaveUI(ByVal pblnSaveToRegistry As Boolean) As Boolean
        Try
            strMessage("")

            objSettings.blnWriteToLog = chkWriteToLog.Checked
            objSettings.blnTestCnnOnStart = chkTestCnnOnStart.Checked

            objSettings.strHostFTPSite = txtFTPSite.Text
            objSettings.strHostFTPPort = txtFTPPort.Text
            objSettings.strHostCnnTimeout = txtCnnTimeout.Text
            objSettings.strHostUsername = txtUsername.Text
            objSettings.strHostPassword = txtPassword.Text
            objSettings.strHostDACFolder = txtDACFolder.Text

            objSettings.blnHostUsePassive = chkUsePassive.Checked
            objSettings.blnHostUseBinary = chkUseBinary.Checked
            objSettings.blnHostKeepAlive = chkKeepAlive.Checked
            objSettings.blnHostEnableSSL = chkEnableSSL.Checked

            objSettings.strLocalExportPath = txtLocalExportPath.Text
            objSettings.strAppName = txtAppName.Text
            objSettings.strLocalImportPath = txtLocalImportPath.Text
            objSettings.strLocalSavePath = txtLocalSavePath.Text

            objSettings.strImportItemFile = txtItemFile.Text
            objSettings.strImportItemFileExt = txtItemFileExt.Text
            objSettings.strImportCustFile = txtCustFile.Text
            objSettings.strImportCustFileExt = txtCustFileExt.Text
            objSettings.strImportUPCFile = txtUPCFile.Text
            objSettings.strImportUPCFileExt = txtUPCFileExt.Text

            ' SelectedIndex is -1 when nothing is selected, and that value is stored as is.
            objSettings.intDownloadMethodIndex = cboDownloadMethod.SelectedIndex
            objSettings.intUploadMethodIndex = cboUploadMethod.SelectedIndex

            If pblnSaveToRegistry = True Then
                ' A False from the save is turned into an exception so the Catch reports
                ' objSettings.strError and the function returns False.
                If objSettings.SaveHostConnectSettings() = False Then Throw New Exception(objSettings.strError)
                strMessage(objSettings.strMessage)
            Else
                strMessage("Click the Save button to save your changes.")
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True enables both group boxes, Test All and Save, disables Edit and labels Cancel
    ''' "&amp;Cancel". False reverses this, hides btnIniAdd and relabels Cancel "E&amp;xit". Cancel
    ''' stays enabled in both states, and the True branch leaves btnIniAdd's visibility as it was.
    ''' </summary>
    Private Sub SetButtons(ByVal pblnChange As Boolean)
        Try
            mblnChanged = pblnChange

            If mblnChanged = True Then
                grpDACServer.Enabled = True
                grpImport.Enabled = True

                chkTestAll.Enabled = True
                btnEdit.Enabled = False
                btnSave.Enabled = True
                btnCancel.Enabled = True
                btnCancel.Text = "&Cancel"

            Else
                grpDACServer.Enabled = False
                grpImport.Enabled = False
                btnIniAdd.Visible = False

                chkTestAll.Enabled = False
                btnEdit.Enabled = True
                btnSave.Enabled = False
                btnCancel.Enabled = True
                btnCancel.Text = "E&xit"
            End If
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes the current control values into objSettings without persisting, so the test runs
    ''' against what is typed, even before Save.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            strMessage("")
            Me.Cursor = Cursors.WaitCursor

            'Save the current UI settings.
            If SaveUI(False) = False Then Throw New Exception(mstrError)
            'Test connection only.
            If chkTestAll.Checked = True Then
                ' Test All chooses TestFTPConnectionAll; otherwise TestFTPConnection(False) runs.
                ' Either failure surfaces objSettings.strError through the Catch.
                If (objSettings.TestFTPConnectionAll() = False) Then Throw New Exception(objSettings.strError)
            Else
                If (objSettings.TestFTPConnection(False) = False) Then Throw New Exception(objSettings.strError)
            End If

            strMessage(objSettings.strMessage)

        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        Finally
            ' The Finally restores the cursor whether the test succeeds or throws.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Only copies the controls into objSettings in memory and shows the resulting settings
    ''' message; nothing is persisted.
    ''' </summary>
    Private Sub btnTestDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestDL.Click
        Try
            strMessage("")
            Me.Cursor = Cursors.WaitCursor

            'Save the current UI settings.
            If SaveUI(False) = False Then Throw New Exception(mstrError)

            strMessage(objSettings.strMessage)

        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' In admin mode the dialog unlocks at once and returns before the focus step. Otherwise
    ''' diaLogin is shown modally; an OK result unlocks and sets blnAdminMode, so later Edit clicks
    ''' skip the login while objSettings keeps that flag. Any other result keeps the dialog locked.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            strMessage("")

            If objSettings.blnAdminMode = True Then
                strMessage("Currently in Administrative mode.")
                SetButtons(True)
                Exit Sub
            End If
            If objSettings.blnAdminMode = True Then
                SetButtons(True)
            Else
                Dim objFrm As New diaLogin
                Dim dlgResult As DialogResult
                dlgResult = objFrm.ShowDialog()

                If dlgResult = Windows.Forms.DialogResult.OK Then
                    'Setting values true.
                    SetButtons(True)
                    objSettings.blnAdminMode = True
                Else
                    SetButtons(False)
                End If
            End If

            ' Selects the whole host text so the user can overwrite it straight away.
            txtFTPSite.Focus()
            txtFTPSite.Select(0, txtFTPSite.Text.Length)

        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            PerformSave()
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Persists through SaveUI(True) and, on success, returns the dialog to view mode.
    ''' </summary>
    Private Sub PerformSave()
        Try
            strMessage("")
            Me.Cursor = Cursors.WaitCursor

            ' If saving fails, the early exit skips SetButtons(False), so the dialog stays editable
            ' and the typed values are not lost.
            If SaveUI(True) = False Then  'True will save to registry.
                Exit Sub
            End If

            strMessage(objSettings.strMessage)
            ' Runs only after a successful save, so the locked state always reflects stored
            ' values.
            SetButtons(False)

        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            PerformCancel()
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    Private Sub PerformCancel()

    End Sub

    Private Sub strMessage(ByVal pstrMessage As String, Optional ByVal pintColor As Integer = 0)

    End Sub

    ''' <summary>
    ''' A blank or whitespace-only message shows nothing. A pintColor above 0 uses the "sl - Error"
    ''' title, and anything else uses "sl - Message"; both use the Information icon with an OK
    ''' button.
    ''' </summary>
    Private Sub strMessageBox(ByVal pstrMessage As String, Optional ByVal pintColor As Integer = 0)
        Dim foreColor As Drawing.Color = Drawing.Color.Black
        If pstrMessage.Trim.Length = 0 Then Exit Sub
        If pintColor > 0 Then
            MsgBox(pstrMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "sl - Error")
        Else
            MsgBox(pstrMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "sl - Message")
        End If
    End Sub

    Private Sub btnIniAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIniAdd.Click

    End Sub

    ''' <summary>
    ''' Keeps objSettings in step with every selection change, including programmatic ones during
    ''' Load, so the in-memory value changes before Save is pressed.
    ''' </summary>
    Private Sub cboDownloadMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDownloadMethod.SelectedIndexChanged
        Try
            objSettings.intDownloadMethodIndex = cboDownloadMethod.SelectedIndex
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    Private Sub lblUpdates_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub cboUploadMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUploadMethod.SelectedIndexChanged
        Try
            objSettings.intUploadMethodIndex = cboUploadMethod.SelectedIndex
        Catch ex As Exception
            mstrError = ex.Message
            strMessageBox(mstrError, 1)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub

    ''' <summary>
    ''' Hovering shows a hint about the PDF help; leaving the button clears the message area.
    ''' </summary>
    Private Sub btnHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.MouseHover
        Try
            strMessage("Click to display help in PDF format.  Adobe reader will be needed to view the help file.")

        Catch ex As Exception
            strMessage("")
        End Try
    End Sub

    Private Sub btnHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.MouseLeave
        Try
            strMessage("")

        Catch ex As Exception
            strMessage("")
        End Try
    End Sub

    Private Sub btnUsage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUsage.Click

    End Sub

    Private Sub btnDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevice.Click

    End Sub

    ''' <summary>
    ''' Loads items from the database, then writes the items file. The count message appears only
    ''' when both steps return True and reports intDBCount.
    ''' </summary>
    Private Sub btnCreateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateItem.Click
        Dim objItems As clsSLItems

        Try
            objItems = New clsSLItems()
            If objItems.LoadDBItems = True Then
                If objItems.CreateItemsFile = True Then
                    MsgBox("Items file created with " & objItems.intDBCount.ToString & " items.")
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same two-step flow as the items button, using the customer loader and file writer.
    ''' </summary>
    Private Sub btnCreateCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateCust.Click
        Dim objCusts As clsSLCustomers

        Try
            objCusts = New clsSLCustomers()
            If objCusts.LoadDBCusts = True Then
                If objCusts.CreateCustsFile = True Then
                    MsgBox("Custs file created with " & objCusts.intDBCount.ToString & " items.")
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow for scan codes; here an exception's message is shown in a plain message box.
    ''' </summary>
    Private Sub btnCreateScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateScan.Click
        Dim objScans As clsSLScancodes

        Try
            objScans = New clsSLScancodes()
            If objScans.LoadDBScans() = True Then
                If objScans.CreateScansFile = True Then
                    MsgBox("Scans file created with " & objScans.intDBCount.ToString & " scans.")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The upload itself is done by objSettings.SendItemsFile, using the current in-memory
    ''' settings. Success is confirmed only when it returns True.
    ''' </summary>
    Private Sub btnItemUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemUpload.Click
        Try
            If objSettings.SendItemsFile = True Then
                MsgBox("Item file sent to host.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the customer file through objSettings and confirms only on a True result.
    ''' </summary>
    Private Sub btnCustUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustUpload.Click
        Try
            If objSettings.SendCustsFile = True Then
                MsgBox("Customer file sent to host.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the scans file the same way; errors appear in a plain message box, not strMessageBox.
    ''' </summary>
    Private Sub btnScanUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanUpload.Click
        Try
            If objSettings.SendScansFile = True Then
                MsgBox("Scans file sent to host.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region
End Class
