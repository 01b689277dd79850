' Runs the customer, price and classes tabs of the maintenance form, plus a per-device order view.
' Each tab follows the same button order: load data into a grid, optionally check the sorted
' column for duplicates, write a file, then publish it through objHostServer.PublishFileInOUT. The
' populate routines create the shared objects (mobjCusts, mobjPrice, mobjCategories, mobjClasses,
' mobjMnfrs, mobjBrands) on first use, and the export, clear and publish handlers reuse them, so
' import has to run first. Many handlers report success by throwing an exception that their own
' Catch shows in a MsgBox. Option Strict Off allows the implicit Object-to-Date and Date-to-String
' conversions in PerformOrderRefresh.
Option Strict Off
Option Explicit On

Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Duplicate check and export are enabled only when the import leaves rows in the grid; export
    ''' depends on the mobjCusts object that the import creates.
    ''' </summary>
    Private Sub btnCustsImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustsImport.Click
        Try
            PopulateCustomerGrid()
            If (dgCusts.Rows.Count > 0) Then
                btnDupCusts.Enabled = True
                btnCustsExport.Enabled = True
            Else
                btnDupCusts.Enabled = False
                btnCustsExport.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Errors are shown here rather than passed up, so on a failed load the grid keeps its previous
    ''' DataSource and the caller enables buttons based on those old rows.
    ''' </summary>
    Private Sub PopulateCustomerGrid()
        Dim dt As New DataTable
        Try
            If mobjCusts Is Nothing Then
                mobjCusts = New clsSLCustomers
            End If
            If (mobjCusts.LoadDBCusts() = True) Then
                dt = mobjCusts.dtDBCusts
            Else
                Throw New Exception(mobjCusts.strError)
            End If

            dgCusts.DataSource = dt
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Compares each row only with the row just before it in display order, so duplicates are found
    ''' only when the grid is sorted by the column being checked.
    ''' </summary>
    Private Sub btnDupCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDupCusts.Click
        Try
            Dim strCurrentValue As String = ""
            ' The sentinel marks "no row read yet", which is needed because DBNull cells become an
            ' empty string and must still be compared.
            Dim strPreviousValue As String = "***NONE***"
            Dim intDupCount As Integer = 0
            Dim intWrapCount As Integer = 0
            Dim strDupList As String = ""
            Dim i As Integer
            ' Example: sorted values A, A, A, B. Row 0 sets previous to A. Rows 1 and 2 each add a
            ' duplicate, giving the list "A" and then "A,A". Row 3 moves previous to B. The
            ' message is "Duplicates found: (2)" followed by "A,A".
            For i = 0 To dgCusts.RowCount - 1
                Try
                    If dgCusts.Rows(i).Cells(dgCusts.SortedColumn.Index).Value Is DBNull.Value Then
                        strCurrentValue = ""
                    Else
                        strCurrentValue = CStr(dgCusts.Rows(i).Cells(dgCusts.SortedColumn.Index).Value)
                    End If
                Catch exNoColumn As Exception
                    Throw New Exception("Click on the column heading in the grid of the column you want to check for duplicates.")
                End Try
                If strPreviousValue = "***NONE***" Then
                    strPreviousValue = strCurrentValue
                ElseIf strPreviousValue = strCurrentValue Then
                    intDupCount = intDupCount + 1
                    intWrapCount = intWrapCount + 1
                    If strDupList.Trim.Length = 0 Then
                        strDupList = strCurrentValue
                    Else
                        ' The wrap counter also counts the first duplicate, so a line break
                        ' follows the 10th listed value and then every further 10th, which keeps
                        ' the message box narrow.
                        If (intWrapCount = 10) Then
                            strDupList = strDupList & "," & strCurrentValue & vbCrLf
                            intWrapCount = 0
                        Else
                            strDupList = strDupList & "," & strCurrentValue
                        End If
                    End If
                Else
                    strPreviousValue = strCurrentValue
                End If
            Next i
            ' Both outcomes are raised as exceptions so that the shared Catch shows them in one
            ' message box; the checked column is reported by its index.
            If intDupCount > 0 Then
                Throw New Exception("Duplicates found: (" & intDupCount.ToString & ") " & vbCrLf & strDupList)
            End If
            Throw New Exception("No duplicates found for that column (" & dgCusts.SortedColumn.Index.ToString & ")")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The problems button is disabled before writing so that a previous run's problems cannot be
    ''' viewed. It is re-enabled after the Try only when strProblems has text, and that check runs
    ''' even if the write failed.
    ''' </summary>
    Private Sub btnCustsExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustsExport.Click
        Try
            btnProbCusts.Enabled = False
            If mobjCusts.WriteToFile(txtCustsFile.Text, dgCusts) = False Then
                Throw New Exception(mobjCusts.strError)
            End If
            ' Publishing is enabled only after a successful write; the "file created" exception is
            ' the success message.
            btnPublishCusts.Enabled = True
            Throw New Exception("file created")
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
        If (mobjCusts.strProblems.Trim.Length > 0) Then
            btnProbCusts.Enabled = True
        End If
    End Sub

    Private Sub btnProbCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProbCusts.Click
        Try
            MsgBox(mobjCusts.strProblems)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPublishCusts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublishCusts.Click
        Try
            Dim strError As String = ""

            Dim strLocalPathFile As String
            Dim strRemoteFileName As String
            ' The configured customer path is reused with "CUSTS.TXT" swapped for the name in the
            ' text box. String.Replace is case-sensitive, so a configured path without that exact
            ' text is published unchanged under the text-box name.
            strLocalPathFile = modSLGlobal.objSettings.strCustomerPathFile
            strLocalPathFile = strLocalPathFile.Replace("CUSTS.TXT", txtCustsFile.Text)
            strRemoteFileName = txtCustsFile.Text
            If modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strLocalPathFile, strRemoteFileName) = False Then
                strError = strError & "could not publish file:" & strRemoteFileName & vbCrLf
            End If
            If strError.Trim.Length > 0 Then
                Throw New Exception(strError)
            End If
            Throw New Exception("Custs file published successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPriceClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPriceClear.Click
        Try
            ' The zip name is the price file name with ".PRC" replaced by ".ZIP"; the replace is
            ' case-sensitive, so a name without ".PRC" gives the same name as the price file.
            Dim strZipFile As String = txtPriceFile.Text.Replace(".PRC", ".ZIP")
            ' The grid is detached before the file is cleared so that it no longer shows the data
            ' being removed.
            dgPrice.DataSource = Nothing
            If (mobjPrice.ClearFile(txtPriceFile.Text) = False) Then
                Throw New Exception(mobjPrice.strError)
            End If
            ' A False result from ClearFileNoCreate is not treated as an error; it only selects
            ' which message is shown.
            If (mobjPrice.ClearFileNoCreate(strZipFile) = False) Then
                Me.lblMessage.Text = "File Cleared. Click 'Import to Grid' button to get price data into grid."
            Else
                Me.lblMessage.Text = "File and Zip Cleared. Click 'Import to Grid' button to get price data into grid."
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPriceImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPriceImport.Click
        Try
            ' The flag picks the pipeline. In V2 the populate step also runs the per-customer
            ' updates, so Update only reports counts and Export writes nothing.
            If (gblnUsePriceMethodV2) Then
                PopulatePriceGridV2()
            Else
                PopulatePriceGrid()
            End If
            ' PopulatePriceGrid rethrows on failure, so this message is skipped.
            ' PopulatePriceGridV2 shows its own errors and returns normally, so the message still
            ' appears after a V2 failure.
            Me.lblMessage.Text = "Data Imported into Grid. Click 'Update Prices' button to get custom pricing."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnUpdatePrices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdatePrices.Click
        Try
            If (gblnUsePriceMethodV2) Then
                UpdatePriceGridV2()
            Else
                UpdatePriceGrid()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPriceExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPriceExport.Click
        Try
            If (gblnUsePriceMethodV2) Then
                ' In V2 the file is written during the update, so only the message changes here.
                Me.lblMessage.Text = "File created during update. Click 'Publish' button to zip and distribute the price file."
            Else
                If mobjPrice.WriteToFileCSV(txtPriceFile.Text, dgPrice) = False Then
                    Throw New Exception(mobjPrice.strError)
                End If
                Me.lblMessage.Text = "File created. Click 'Publish' button to zip and distribute the price file."
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPricePublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPricePublish.Click
        Try
            Dim strError As String = ""
            Dim strLocalPathFile As String
            Dim strRemoteFileName As String
            strLocalPathFile = modSLGlobal.objSettings.strPricePathFile
            strRemoteFileName = modSLGlobal.objSettings.strPriceFilename
            ' The plain price file and the zip are published independently; a failure here is
            ' recorded but the zip step still runs.
            If modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strLocalPathFile, strRemoteFileName) = False Then
                strError = strError & "could not price file:" & strRemoteFileName & vbCrLf
            Else
                Me.lblMessage.Text = "File published. Devices will now be able to download the current data."
            End If

            ' The remote zip name is taken from the remote .PRC name, so both published files
            ' share a base name.
            Dim strZipRemoteFileName As String = strRemoteFileName.Replace(".PRC", ".ZIP")
            Dim strZipLocalPathFile As String = modSLGlobal.objSettings.strZippedPricePathFile
            ' Zip and zip-publish failures, and exceptions from zipping, are added to strError
            ' so they reach the message box below.
            Try
                If zipFile(strZipLocalPathFile, modSLGlobal.objSettings.strLocalImportPath, strRemoteFileName) = True Then
                    If (modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strZipLocalPathFile, strZipRemoteFileName) = False) Then
                        strError &= "Could not publish file. " & vbCrLf
                    Else
                        Me.lblMessage.Text = "File Zipped and published. Devices will now be able to download the current data."
                    End If
                Else
                    strError &= "Could NOT zip price file. "
                End If
            Catch exZipP As Exception
                strError &= "Could NOT zip price file: " & exZipP.Message & vbCrLf
            End Try

            ' Failures from both steps are shown together. When everything succeeds no box appears
            ' and the result is left in lblMessage, where the zip message replaces the plain
            ' publish message.
            If strError.Trim.Length > 0 Then
                Throw New Exception(strError)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError at all stops DataGridView from showing its default error dialog for each
    ''' bad cell value.
    ''' </summary>
    Private Sub dgPrice_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgPrice.DataError
        'It's preventing UI lockup and allowing program to run.
    End Sub

    ''' <summary>
    ''' Raised by mobjPrice during an update. Rebinding the grid and calling DoEvents repaints the
    ''' form and lets clicks, including btnCancelUpdate, be processed while the update loop is still
    ''' running.
    ''' </summary>
    Private Sub mobjPrice_UpdateCustomer(ByVal pstrCustomer As String) Handles mobjPrice.UpdateCustomer
        Me.lblMessage.Text = "Updating customer: " & pstrCustomer
        Me.lblPriceChanges.Text = "#: " & Str(mobjPrice.intPriceChanges)
        Me.dgPrice.DataSource = mobjPrice.dtDBPrice
        Application.DoEvents()
    End Sub

    Private Sub mobjPrice_UpdateCustomerItem(ByVal pstrCustomer As String, ByVal pstrItem As String) Handles mobjPrice.UpdateCustomerItem
        Me.lblMessage.Text = "Updating customer: " & pstrCustomer & "- item: " & pstrItem
        Me.dgPrice.DataSource = mobjPrice.dtDBPrice
        Application.DoEvents()
    End Sub

    Private Sub btnCancelUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelUpdate.Click
        Try
            ' Sets the flag that clsSLPrice reads during the update. If no price object exists
            ' yet, the resulting exception text goes to the label instead of a box.
            mobjPrice.blnCancelUpdate = True
        Catch ex As Exception
            Me.lblMessage.Text = ex.Message
        End Try
    End Sub

    Private Sub PopulatePriceGrid()
        Dim dt As New DataTable
        Try
            If mobjPrice Is Nothing Then
                mobjPrice = New clsSLPrice
            End If
            ' The settings are copied from the controls on every load. SelectedIndex is -1 when no
            ' price type is chosen.
            mobjPrice.intPriceType = Me.cboPriceType.SelectedIndex
            mobjPrice.strPriceNumber = Me.txtPriceSRNum.Text.Trim
            mobjPrice.setFileName(Me.txtPriceFile.Text.Trim)
            ' On a False load the error is passed to the caller, which shows it.
            If (mobjPrice.LoadDBPriceLPC = True) Then
                dt = mobjPrice.dtDBPrice
            Else
                Throw New Exception(mobjPrice.strError)
            End If

            dgPrice.DataSource = dt
            Me.lblPriceChanges.Text = "#: "
        Catch exError As Exception
            ' Rethrows so that btnPriceImport_Click shows the error and skips its success message.
            Throw
        End Try
    End Sub

    Private Sub UpdatePriceGrid()
        Try
            If mobjPrice Is Nothing Then
                Throw New Exception("populate grid first")
            End If
            ' Resets the cancel flag so that a cancel from an earlier run does not stop this one
            ' at once.
            mobjPrice.blnCancelUpdate = False
            If (mobjPrice.UpdatePrices(False) = True) Then
                ' The grid is rebound only when UpdatePrices succeeds; the change count below is
                ' shown either way.
                Me.dgPrice.DataSource = mobjPrice.dtDBPrice
            End If
            If mobjPrice.intPriceChanges > 0 Then
                Me.lblPriceChanges.Text = "#: " & Str(mobjPrice.intPriceChanges)
                Me.lblMessage.Text = "Prices updated in grid. Click 'Export to File' button to create the price file."
            Else
                ' "LPC" is shown in place of a count when the update made no price changes.
                Me.lblPriceChanges.Text = "#: LPC"
                Me.lblMessage.Text = "There were no custom prices. Click 'Export to File' button to create the price file."
            End If
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads and updates prices one customer at a time. A failure for one customer is added to
    ''' mstrError and the loop goes on, and all failures are shown together at the end.
    ''' </summary>
    Private Sub PopulatePriceGridV2()
        Dim mstrError As String = ""
        Dim firstFlag As Boolean = True
        Dim objCustomers As New VELVEVO.clsSELTAVOCustomers
        Dim dt As New DataTable
        Try
            If mobjPrice Is Nothing Then
                mobjPrice = New clsSLPrice
            End If

            mobjPrice.intPriceType = Me.cboPriceType.SelectedIndex
            mobjPrice.strPriceNumber = Me.txtPriceSRNum.Text.Trim
            mobjPrice.setFileName(Me.txtPriceFile.Text.Trim)

            If (objCustomers.GetObjects(Nothing, Nothing, False) = False) Then
                Throw New Exception("couldn't get customers")
            End If
            mobjPrice.blnCancelUpdate = False

            ' firstFlag stays True until a call to UpdatePricesV2 succeeds, so that call is the
            ' only one made with True; customers that fail before it are also passed True.
            firstFlag = True

            For Each objCustomer As VELVEVO.clsSELTAVOCustomer In objCustomers
                ' The empty branches skip deleted customers and customers whose status is False.
                If objCustomer.isDeleted = True Then
                ElseIf objCustomer.blnCustomerStatus = False Then
                Else
                    ' The log is cleared for each processed customer, so it only ever holds the
                    ' current customer's line.
                    Me.lbxLog.Items.Clear()


                    If (mobjPrice.LoadDBPriceLPCV2(objCustomer.lngNum) = False) Then
                        mstrError = mstrError & "Customer: " & objCustomer.lngNum & " ***Failed" & vbCrLf
                        Me.lbxLog.Items.Add("Customer: " & objCustomer.lngNum & " ***Failed")
                    Else
                        Me.lbxLog.Items.Add("Customer: " & objCustomer.lngNum & ".")
                        dt = mobjPrice.dtDBPriceV2

                    End If

                    ' When the load fails, dt still holds the previous customer's table, or the
                    ' initial empty one, and that is what gets bound and updated next.
                    Me.dgPrice.DataSource = dt

                    If (mobjPrice.UpdatePricesV2(objCustomer, firstFlag) = False) Then
                        mstrError = mstrError & "...Update Failed: " & mobjPrice.strError & vbCrLf
                    Else
                        firstFlag = False
                    End If


                    Me.lblPriceChanges.Text = "#: " & mobjPrice.intPriceChangesV2
                End If
            Next
            If (mstrError.Trim.Length > 0) Then
                MsgBox(mstrError)
            End If
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub
    ''' <summary>
    ''' In V2 the update already ran inside PopulatePriceGridV2, so this only reports
    ''' intPriceChangesV2.
    ''' </summary>
    Private Sub UpdatePriceGridV2()
        Try
            If mobjPrice Is Nothing Then
                Throw New Exception("populate grid first")
            End If
            If mobjPrice.intPriceChangesV2 > 0 Then
                Me.lblPriceChanges.Text = "#: " & Str(mobjPrice.intPriceChangesV2)
                Me.lblMessage.Text = "Prices updated in grid. Click 'Export to File' button to create the price file."
            Else
                Me.lblPriceChanges.Text = "#: LPC"
                Me.lblMessage.Text = "There were no custom prices. Click 'Export to File' button to create the price file."
            End If
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub

    Private Sub btnClassesClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClassesClear.Click
        Try
            Me.dgClassesCat.DataSource = Nothing
            ' Only the category file is cleared, through mobjCategories, which must already exist
            ' from an import.
            If (mobjCategories.ClearFile(txtClassesFile.Text) = False) Then
                Throw New Exception(mobjCategories.strError)
            End If
            MsgBox("File cleared")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClassesImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClassesImport.Click
        Try
            ' Each populate routine shows its own errors, so one failed load does not stop the
            ' other three. The buttons depend only on the category grid.
            PopulateCategoryGrid()
            PopulateClassesGrid()
            PopulateMnfrsGrid()
            PopulateBrandsGrid()
            If (dgClassesCat.Rows.Count > 0) Then
                btnClassesDup.Enabled = True
                btnClassesExport.Enabled = True
            Else
                btnClassesDup.Enabled = False
                btnClassesExport.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PopulateCategoryGrid()
        Dim dt As New DataTable
        Try
            If mobjCategories Is Nothing Then
                mobjCategories = New clsSLCategories
            End If
            If (mobjCategories.LoadDBCategories() = True) Then
                dt = mobjCategories.dtDBCategories
            Else
                Throw New Exception(mobjCategories.strError)
            End If

            dgClassesCat.DataSource = dt
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub
    Private Sub PopulateClassesGrid()
        Dim dt As New DataTable
        Try
            If mobjClasses Is Nothing Then
                mobjClasses = New clsSLClasses
            End If
            If (mobjClasses.LoadDBClasses() = True) Then
                dt = mobjClasses.dtDBClasses
            Else
                Throw New Exception(mobjClasses.strError)
            End If

            dgClassesSC.DataSource = dt
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub
    Private Sub PopulateMnfrsGrid()
        Dim dt As New DataTable
        Try
            If mobjMnfrs Is Nothing Then
                mobjMnfrs = New clsSLMnfrs
            End If
            If (mobjMnfrs.LoadDBMnfrs() = True) Then
                dt = mobjMnfrs.dtDBMnfrs
            Else
                Throw New Exception(mobjMnfrs.strError)
            End If

            dgClassesPC.DataSource = dt
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub
    Private Sub PopulateBrandsGrid()
        Dim dt As New DataTable
        Try
            If mobjBrands Is Nothing Then
                mobjBrands = New clsSLBrands
            End If
            If (mobjBrands.LoadDBBrands() = True) Then
                dt = mobjBrands.dtDBBrands
            Else
                Throw New Exception(mobjBrands.strError)
            End If

            dgClassesBrands.DataSource = dt
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same adjacent-row algorithm as the customer duplicate check, applied to the
    ''' category grid's sorted column.
    ''' </summary>
    Private Sub btnClassesDup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClassesDup.Click
        Try
            Dim strCurrentValue As String = ""
            Dim strPreviousValue As String = "***NONE***"
            Dim intDupCount As Integer = 0
            Dim intWrapCount As Integer = 0
            Dim strDupList As String = ""
            Dim i As Integer
            For i = 0 To dgClassesCat.RowCount - 1
                Try
                    If dgClassesCat.Rows(i).Cells(dgClassesCat.SortedColumn.Index).Value Is DBNull.Value Then
                        strCurrentValue = ""
                    Else
                        strCurrentValue = CStr(dgClassesCat.Rows(i).Cells(dgClassesCat.SortedColumn.Index).Value)
                    End If
                Catch exNoColumn As Exception
                    Throw New Exception("Click on the column heading in the grid of the column you want to check for duplicates.")
                End Try
                If strPreviousValue = "***NONE***" Then
                    strPreviousValue = strCurrentValue
                ElseIf strPreviousValue = strCurrentValue Then
                    intDupCount = intDupCount + 1
                    intWrapCount = intWrapCount + 1
                    If strDupList.Trim.Length = 0 Then
                        strDupList = strCurrentValue
                    Else
                        If (intWrapCount = 10) Then
                            strDupList = strDupList & "," & strCurrentValue & vbCrLf
                            intWrapCount = 0
                        Else
                            strDupList = strDupList & "," & strCurrentValue
                        End If
                    End If
                Else
                    strPreviousValue = strCurrentValue
                End If
            Next i
            If intDupCount > 0 Then
                Throw New Exception("Duplicates found: (" & intDupCount.ToString & ") " & vbCrLf & strDupList)
            End If
            Throw New Exception("No duplicates found for that column (" & dgClassesCat.SortedColumn.Index.ToString & ")")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the four files in a fixed order, and the first failure stops the rest. All four
    ''' objects must exist, which only btnClassesImport_Click guarantees.
    ''' </summary>
    Private Sub btnClassesExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClassesExport.Click
        Try
            btnClassesProblems.Enabled = False
            If (mobjCategories.CreateCategoryFile() = False) Then
                Throw New Exception(mobjCategories.strError)
            End If

            If (mobjClasses.CreateClassesFile() = False) Then
                Throw New Exception(mobjClasses.strError)
            End If

            If (mobjMnfrs.CreateClassesFile() = False) Then
                Throw New Exception(mobjMnfrs.strError)
            End If

            If (mobjBrands.CreateClassesFile() = False) Then
                Throw New Exception(mobjBrands.strError)
            End If

            btnClassesPublish.Enabled = True
            Throw New Exception("file created")
        Catch exError As Exception
            MsgBox(exError.Message)
        End Try
        ' Only the categories' strProblems decides whether the problems button is enabled.
        If (mobjCategories.strProblems.Trim.Length > 0) Then
            btnClassesProblems.Enabled = True
        End If
    End Sub

    Private Sub btnClassesProblems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClassesProblems.Click
    End Sub

    Private Sub btnClassesPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClassesPublish.Click
        Try
            Dim strError As String = ""

            Dim strLocalPathFile As String
            Dim strRemoteFileName As String
            ' Only the file named in the text box is published, with the path built the same way
            ' as for customers by replacing "CLASSES.TXT".
            strLocalPathFile = modSLGlobal.objSettings.strClassesPathFile
            strLocalPathFile = strLocalPathFile.Replace("CLASSES.TXT", txtClassesFile.Text)
            strRemoteFileName = txtClassesFile.Text
            If modSLGlobal.objSettings.objHostServer.PublishFileInOUT(strLocalPathFile, strRemoteFileName) = False Then
                strError = strError & "could not publish file:" & strRemoteFileName & vbCrLf
            End If

            If strError.Trim.Length > 0 Then
                Throw New Exception(strError)
            End If
            Throw New Exception("Classes file published successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cboDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDevice.SelectedIndexChanged
        Dim strDevice As String = Me.cboDevice.Text
        If strDevice.Trim.Length = 0 Then
            Exit Sub
        End If
        ' The refresh is skipped while mblnLoading is set, which avoids running it for selection
        ' changes made while the form is loading.
        If Me.mblnLoading = True Then
            Exit Sub
        End If
        PerformOrderRefresh()
    End Sub

    Private Function PerformOrderRefresh() As Boolean
        Dim strError As String = ""
        Dim dtLastOrderDate As Date = modSLGlobal.gdateNull
        Dim intOrdersPerDevice As Integer = 0

        PerformOrderRefresh = False

        Try
            Dim strDevice As String = Me.cboDevice.Text
            ' The device entry is the order-number prefix once ".DAT" is removed.
            strDevice = strDevice.Replace(".DAT", "")
            If strDevice.Trim.Length = 0 Then
                Throw New Exception("Select a user.")
            End If

            Dim dvOrders As DataView = New System.Data.DataView(tdtOrders)
            ' Single quotes are doubled so the name fits inside the quoted RowFilter literal. The
            ' trailing % matches every Order value that starts with the device name.
            dvOrders.RowFilter = "Order Like '" & strDevice.Replace("'", "''") & "%'"
            dvOrders.Sort = "Order DESC"
            dgOrders.DataSource = dvOrders
            ' The count is read from the grid after binding, so it reflects the filtered view.
            intOrdersPerDevice = dgOrders.RowCount

            Dim intCount As Integer
            Dim dt As Date
            ' Keeps the latest Created value, starting from gdateNull. strError is reused to hold
            ' that date as text for the label.
            For intCount = 0 To intOrdersPerDevice - 1
                dt = dgOrders.Item("Created", intCount).Value
                If dtLastOrderDate < dt Then
                    dtLastOrderDate = dt
                    strError = dt
                End If
            Next intCount
            PerformOrderRefresh = True
        Catch ex As Exception
            MsgBox(ex.Message)
            PerformOrderRefresh = False
        Finally
            ' The Finally block updates both labels on success and on failure, so a failed refresh
            ' shows whatever was found before the error.
            lblLastOrdered.Text = "Last Ordered: " & strError
            lblTotalOrders.Text = "Total Orders: " & intOrdersPerDevice.ToString
        End Try

    End Function
End Class
