' Builds and writes the text files the form publishes, and drives the grids that feed them. The
' INI functions each return one section: a bracketed header, caret-separated key^value lines or
' plain entries, and a line holding a single space. The scan and item handlers follow the same
' sequence: import from the database into a grid, check a sorted column for duplicates, write the
' file, then publish it. The dup check and export buttons are enabled only after an import that
' returns rows. Shared objects (mobjScans, mobjItems, mobjCusts, objSettings) hold loaded data and
' report errors through strError or strProblems.
#Region "Imports"

Imports System
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports Opticon.csp2.net
Imports System.Runtime.InteropServices
Imports System.Xml.XPath
Imports System.Data.OleDb

#End Region

Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

#Region "INI File Functions"

    ''' <summary>
    ''' Produces the [Mode Settings] section from the current state of the mode combo box and the
    ''' option check boxes. A caller can concatenate it with the other Create* sections.
    ''' </summary>
    Private Function CreateINIModeRecord() As String
        Dim strINI As String = "[Mode Settings]" & vbCrLf
        Try


            ' The caret separates key from value, so a mode text that itself contains a caret
            ' would add an extra separator to the line.
            strINI &= "Mode^" & cboMode.Text & vbCrLf
            ' SelectedIndex is -1 when nothing is selected, so the line then reads "ModeIndex^-1".
            strINI &= "ModeIndex^" & cboMode.SelectedIndex & vbCrLf

            ' Concatenating a Boolean writes "True" or "False", so each check box line reads like
            ' "Credits^True".
            strINI &= "Credits^" & chkCredits.Checked & vbCrLf
            strINI &= "Labels^" & chkLabels.Checked & vbCrLf
            strINI &= "AutoLabels^" & chkAutoLabels.Checked & vbCrLf
            strINI &= "Prebooks^" & chkPrebooks.Checked & vbCrLf
            strINI &= "Price^" & chkPrice.Checked & vbCrLf
            strINI &= "Routes^" & chkRoutes.Checked & vbCrLf
            strINI &= "POs^" & chkPOs.Checked & vbCrLf
            strINI &= "RetailInv^" & chkRetailInv.Checked & vbCrLf
            strINI &= "ClearScanner^" & chkClearScanner.Checked & vbCrLf
            strINI &= "AutoUpdateFiles^" & chkAutoUpdateFiles.Checked & vbCrLf
            strINI &= "MultipleWarehouse^" & chkMultipleWarehouse.Checked & vbCrLf
            strINI &= "CorpCustNos^" & txtCorpCustNos.Text & vbCrLf
            strINI &= "Unit1^" & chkUnit1.Checked & vbCrLf
            strINI &= "Unit2^" & chkUnit2.Checked & vbCrLf
            strINI &= "Unit3^" & chkUnit3.Checked & vbCrLf
            strINI &= "Unit4^" & chkUnit4.Checked & vbCrLf
            strINI &= "DisplayTicker^" & chkDisplayTicker.Checked & vbCrLf
            strINI &= "LabelPrinting^" & chkLabelPrinting.Checked & vbCrLf
            ' A line containing one space closes the section; every Create* function ends this
            ' way.
            strINI &= " " & vbCrLf
            Return strINI
        Catch excError As Exception
            ' Any failure drops the whole section rather than returning a partial one.
            Return ""
        End Try
    End Function

    '    [Sheets]
    'Sheet1
    'Sheet2
    'Sheet3
    'Sheet4

    Private Function CreateINILabelSheetRecord() As String
        ' Writes one line per checked sheet, in the list's checked order, with no key or
        ' separator. If nothing is checked, only the header and the closing space line are
        ' written.
        Dim strINI As String = "[Sheets]" & vbCrLf
        Dim x As Int16
        Try
            For x = 0 To clbSheets.CheckedItems.Count - 1
                strINI &= clbSheets.CheckedItems(x).ToString & vbCrLf
            Next
            strINI &= " " & vbCrLf
            Return strINI
        Catch excError As Exception
            Return ""
        End Try

    End Function

    Private Function CreateINILabelVersionRecord() As String
        Dim strINI As String = "[Versions]" & vbCrLf
        Dim x As Int16
        Dim strWhichVersion As String
        Try
            For x = 0 To clbVersions.CheckedItems.Count - 1
                ' The first ten characters identify the version, for example "Version 3:". An item
                ' shorter than ten characters makes Substring throw, and the Catch then returns an
                ' empty string for the whole section.
                strWhichVersion = clbVersions.CheckedItems(x).ToString.Substring(0, 10)

                ' Each recognised prefix maps to a file name, so "Version 3: ..." writes
                ' "xRSLv3.xml". A checked item whose prefix matches none of the eight cases adds
                ' no line.
                Select Case strWhichVersion
                    Case "Version 1:"
                        strINI &= "xRSLv1.xml" & vbCrLf
                    Case "Version 2:"
                        strINI &= "xRSLv2.xml" & vbCrLf
                    Case "Version 3:"
                        strINI &= "xRSLv3.xml" & vbCrLf
                    Case "Version 4:"
                        strINI &= "xRSLv4.xml" & vbCrLf
                    Case "Version 5:"
                        strINI &= "xRSLv5.xml" & vbCrLf
                    Case "Version 6:"
                        strINI &= "xRSLv6.xml" & vbCrLf
                    Case "Version 7:"
                        strINI &= "xRSLv7.xml" & vbCrLf
                    Case "Version 8:"
                        strINI &= "xRSLv8.xml" & vbCrLf
                End Select


            Next
            strINI &= " " & vbCrLf
            Return strINI
        Catch excError As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Always returns just the header and the closing space line, so the section exists but has no
    ''' entries.
    ''' </summary>
    Private Function CreateINILibraryRecord() As String
        'Deals have been fully discontinued.
        Dim strINI As String = "[Library]" & vbCrLf
        Try
            strINI &= " " & vbCrLf
            Return strINI
        Catch excError As Exception
            Return ""
        End Try
    End Function

#End Region

#Region "*.DealTCK"

    ''' <summary>
    ''' Saves a .TCK file named after the selected or typed settings file, then publishes it through
    ''' the host server. Any failure is collected into one exception and shown in a message box.
    ''' </summary>
    Private Sub btnDealSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDealSave.Click
        Try
            Dim strFileName As String
            Dim strResult As String = ""
            'At runtime, the filenames should not have a .INI extension, so rename it if it has one
            strFileName = cboINI.Text
            ' When no settings file is chosen, the manual-load text is used with ".TCK" appended.
            If strFileName.Trim.Length = 0 Then
                strFileName = txtManualLoad.Text & ".TCK"
            End If
            If strFileName.Trim.Length = 0 Then Exit Sub

            ' Replace is case-sensitive, so only an upper-case ".INI" is turned into ".TCK".
            strFileName = strFileName.Replace(".INI", ".TCK")

            Dim strFile As String = ""
            ' The local file lives directly in the host server's path; the bare file name is kept
            ' separately because publishing needs both.
            strFile = objSettings.objHostServer.strPath & "\" & strFileName

            Dim strINIPath As String = strFile
            Dim strINIFile As String = strFileName
            ' The file must be written before it is published. A write failure stops here, so
            ' publishing is never attempted on a missing file.
            If Not CreateLocalDealFile(strINIPath) Then
                Throw New Exception("could not save settings.")
                Exit Try
            End If

            'Use the path/file from createlocalsettingsfile value to ensure it was created successfully
            If Not objSettings.objHostServer.PublishFileInOUT(strINIPath, strINIFile) Then
                strResult &= "could not publish sheet:" & strINIFile & vbCrLf
            End If

            ' The publish failure is raised only after the attempt, so its message can name the
            ' file.
            If strResult.Trim.Length > 0 Then
                Throw New Exception(strResult)
            End If

        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a deal file with fixed content to the given full path. It returns False on any
    ''' failure instead of throwing, so the caller decides what to report.
    ''' </summary>
    Function CreateLocalDealFile(ByVal pstrPathFile As String) As Boolean
        Dim strINI As String = ""
        Try

            ' Creates the host folder when needed, so WriteAllText does not fail on a missing
            ' directory.
            If Not Directory.Exists(objSettings.objHostServer.strPath) Then
                Directory.CreateDirectory(objSettings.objHostServer.strPath)
            End If
            ' Removes any earlier file first; WriteAllText would also overwrite it.
            If File.Exists(pstrPathFile) Then
                File.Delete(pstrPathFile)
            End If

            ' The content is fixed and does not depend on anything selected on the form.
            strINI = "DE000069Cigarette Allowance                11201011121231"
            strINI &= "DC000069000000" & vbCrLf
            strINI &= "DI000069100001" & vbCrLf
            strINI &= "DI000069100002" & vbCrLf
            strINI &= "DI000069100003" & vbCrLf
            strINI &= "DI000069100004" & vbCrLf
            strINI &= "DI000069100005" & vbCrLf
            strINI &= "DI000069100006" & vbCrLf

            File.WriteAllText(pstrPathFile, strINI)

            Return True
        Catch excError As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Delete *.INI File"

    ''' <summary>
    ''' Deletes the selected custom settings file after confirmation, then reloads the screen. The
    ''' two default files are refused.
    ''' </summary>
    Private Sub btnINIDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnINIDelete.Click
        Try
            Dim strFileName As String = cboINI.Text
            If strFileName.Trim.Length = 0 Then
                Exit Sub
            End If

            ' ToUpper makes the comparison case-insensitive, so "salesrep.ini" is also protected.
            If strFileName.ToUpper = "SALESREP.INI" Then
                MsgBox("You can't delete the default Salesrep settings file.", , "Default Settings File")
                Exit Sub
            End If
            If strFileName.ToUpper = "CUSTOMER.INI" Then
                MsgBox("You can't delete the default Customer settings file.", , "Default Settings File")
                Exit Sub
            End If

            ' Any answer other than Yes leaves the file and the screen unchanged.
            Dim intResult As Integer = MsgBox("Are you sure you want to delete this settings file? If a custom settings file doesn't exist for a user, the default one will be used. ", MsgBoxStyle.YesNo, "Delete Settings File?")
            If intResult = MsgBoxResult.Yes Then
                If Not PerformINIDelete() Then
                    Throw New Exception("Could not delete settings file.")
                    Exit Sub
                End If
                'Reload Screen
                clearSettings()
                getSettings()
            End If
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the host server to delete the file named in cboINI. On failure it shows the server's
    ''' detail message itself and returns False.
    ''' </summary>
    Private Function PerformINIDelete() As Boolean

        Dim blnResult As Boolean = False
        Try
            'Retrieve INI file name from combobox
            Dim strFileName As String = cboINI.Text
            If strFileName.Trim.Length = 0 Then
                Throw New Exception("No INI file selected.")
            End If

            ' On failure the server's strMessageDetail becomes the text shown to the user.
            If Not objSettings.objHostServer.DeleteCustomINIFile(strFileName) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
                Exit Try
            End If
            blnResult = True
        Catch excError As Exception
            ' Because the caller also throws when this returns False, a failed delete shows this
            ' message followed by the caller's own.
            MsgBox(excError.Message)
            blnResult = False
        End Try
        Return blnResult
    End Function

#End Region


#Region "Scancodes"

#Region "Buttons"
    'Clear
    Private Sub btnClearScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearScans.Click
        ' Unbinds the grid before clearing the file, so the grid is emptied even when ClearFile
        ' fails.
        Try
            dgScans.DataSource = Nothing
            If Not mobjScans.ClearFile(txtScansFile.Text) Then
                Throw New Exception(mobjScans.strError)
                Exit Sub
            End If
            MsgBox("File cleared")
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try


    End Sub

    'import
    Private Sub btnImportScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportScans.Click
        Try
            ' Duplicate check and export depend on grid rows. They are enabled only when the
            ' import returned at least one row, and disabled again after an empty import.
            PopulateGrid()
            If dgScans.Rows.Count > 0 Then
                btnDupScans.Enabled = True
                btnExportScans.Enabled = True
            Else
                btnDupScans.Enabled = False
                btnExportScans.Enabled = False
            End If
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the scancode helper on first use, so later clear, export and problem buttons can
    ''' reuse the data it loaded. A failed load shows strError and leaves the grid's previous
    ''' binding in place.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim dtScans As New DataTable
        Try

            'Load scancodes from database
            If mobjScans Is Nothing Then
                mobjScans = New clsSLScancodes
            End If
            If mobjScans.LoadDBScans Then
                dtScans = mobjScans.dtDBScans
            Else
                Throw New Exception(mobjScans.strError)
                Exit Try
            End If

            dgScans.DataSource = dtScans

            Exit Sub
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub

    'check dups
    Private Sub btnDupScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDupScans.Click
        ' Finds equal values that sit next to each other in the column the user sorted by. Sorting
        ' is what makes all duplicates adjacent. Results, including "none found", are delivered as
        ' exception messages shown by the Catch.
        Try


            Dim strCurrent As String = ""
            Dim strPrevious = "***NONE***"
            Dim intDups As Integer = 0
            Dim intDupsOnLine As Integer = 0
            Dim stcDups As String = ""
            Dim intCurrentRow As Integer

            For intCurrentRow = 0 To dgScans.RowCount - 1
                Try
                    ' The check runs on every row. Without a sorted column, the inner Catch
                    ' replaces the message with an instruction and rethrows, which ends the scan.
                    If dgScans.SortedColumn Is Nothing Then
                        Throw New Exception("No sorted column.")
                    End If
                Catch excError As Exception
                    Throw New Exception("Click on the column heading in the grid of the column you want to check for duplicates.")
                    Exit Try
                End Try

                ' Null cells count as empty strings, so several blank cells in a row are reported
                ' as duplicates of "".
                If dgScans.Rows(intCurrentRow).Cells(dgScans.SortedColumn.Index).Value Is DBNull.Value Then
                    strCurrent = ""
                Else
                    strCurrent = dgScans.Rows(intCurrentRow).Cells(dgScans.SortedColumn.Index).Value
                End If

                ' The sentinel marks the first row, which only becomes the value the next row is
                ' compared against.
                If strPrevious = "***NONE***" Then
                    strPrevious = strCurrent
                Else
                    ' Example on sorted values A, A, A, B: row 1 gives count 1 and list "A"; row 2
                    ' gives count 2 and list "A,A"; at row 3 the previous value changes to B. The
                    ' message then reports "(2)" followed by "A,A".
                    If strPrevious = strCurrent Then 'We have a duplicate.
                        intDups += 1
                        intDupsOnLine += 1
                        If stcDups.Trim.Length = 0 Then
                            stcDups = strCurrent
                        Else
                            ' After ten entries on the current line, a line break is added and the
                            ' counter is reset. This keeps a long list readable in the message
                            ' box.
                            If intDupsOnLine = 10 Then
                                stcDups &= "," & strCurrent & vbCrLf
                                intDupsOnLine = 0
                            Else
                                stcDups &= "," & strCurrent
                            End If
                        End If
                    Else
                        strPrevious = strCurrent
                    End If
                End If

            Next
            ' Both outcomes are thrown on purpose, so the shared Catch shows them in a message
            ' box.
            If intDups > 0 Then
                Throw New Exception("Duplicates found: " & "(" & intDups.ToString & ") " & vbCrLf & stcDups)
                Exit Sub
            Else
                Throw New Exception("No duplicates found for that column (" & dgScans.SortedColumn.Index.ToString & ")")
            End If
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Writes the grid's rows to the file named in txtScansFile. On success it enables publishing
    ''' and reports "file created" through the Catch.
    ''' </summary>
    Private Sub btnExportScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportScans.Click

        Try
            ' Disabled first, so the problem button reflects only this export's results.
            btnProbUPCs.Enabled = False

            If Not mobjScans.WriteToFile(txtScansFile.Text, dgScans) Then
                Throw New Exception(mobjScans.strError)
                Exit Sub
            End If
            btnPublishScans.Enabled = True
            Throw New Exception("file created")


        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
        ' Runs after the Try whether the export succeeded or failed. Problems recorded by
        ' WriteToFile re-enable the button that displays them.
        If mobjScans.strProblems.Trim.Length > 0 Then
            btnProbUPCs.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the problem text kept from the most recent export.
    ''' </summary>
    Private Sub btnProbUPCs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbUPCs.Click
        Try
            MsgBox(mobjScans.strProblems)
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub


    'publish
    Private Sub btnPublishScans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublishScans.Click
        Try

            Dim strQuestion As String = ""
            ' The configured UPC path is expected to end in SCANS.TXT. That name is swapped for
            ' the user's file name, so the published file is the one just exported.
            Dim strFileToPublish As String = objSettings.strUPCPathFile
            Dim strShortFile As String

            ' Replace is case-sensitive. If the configured path lacks "SCANS.TXT", the path is
            ' published unchanged.
            strFileToPublish = strFileToPublish.Replace("SCANS.TXT", txtScansFile.Text)
            strShortFile = txtScansFile.Text


            If Not objSettings.objHostServer.PublishFileInOUT(strFileToPublish, strShortFile) Then
                strQuestion &= "could not publish sheet:" & strShortFile & vbCrLf
            End If

            If strQuestion.Trim.Length > 0 Then
                Throw New Exception(strQuestion)
            End If

            ' Success is also reported by throwing, so the Catch's message box shows it.
            Throw New Exception("Scans file published successfully")

        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
    End Sub


#End Region

#End Region

#Region "Items"

#Region "Buttons"
    'Clear
    Private Sub btnItemsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemsClear.Click
        ' Same order as the scancode clear: the grid is unbound first, then the items file is
        ' cleared.
        Try
            dgItems.DataSource = Nothing
            If Not mobjItems.ClearFile(txtItemsFile.Text) Then
                Throw New Exception(mobjItems.strError)
                Exit Sub
            End If
            MsgBox("File cleared")
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try


    End Sub

    'import
    Private Sub btnItemsImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemsImport.Click
        ' Imports through PopulateItemGridV2, then enables dup check and export only when rows
        ' came back.
        Try
            PopulateItemGridV2()
            If dgItems.Rows.Count > 0 Then
                btnItemDup.Enabled = True
                btnItemsExport.Enabled = True
            Else
                btnItemDup.Enabled = False
                btnItemsExport.Enabled = False
            End If
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads items with LoadDBItems into the shared helper. The handlers shown here import through
    ''' PopulateItemGridV2 instead.
    ''' </summary>
    Private Sub PopulateItemGrid()
        Dim dtItems As New DataTable
        Try

            'Load items from database
            If mobjItems Is Nothing Then
                mobjItems = New clsSLItems
            End If
            If mobjItems.LoadDBItems Then
                dtItems = mobjItems.dtDBItems
            Else
                Throw New Exception(mobjItems.strError)
                Exit Try
            End If

            dgItems.DataSource = dtItems

            Exit Sub
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as PopulateItemGrid but uses LoadDBItemsV2. Both versions leave their result in
    ''' dtDBItems, which becomes the grid's data source.
    ''' </summary>
    Private Sub PopulateItemGridV2()
        Dim dtItems As New DataTable
        Try

            'Load items from database
            If mobjItems Is Nothing Then
                mobjItems = New clsSLItems
            End If
            If mobjItems.LoadDBItemsV2 Then
                dtItems = mobjItems.dtDBItems
            Else
                Throw New Exception(mobjItems.strError)
                Exit Try
            End If

            dgItems.DataSource = dtItems

            Exit Sub
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub

    'check dups
    Private Sub btnItemDup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemDup.Click
        ' Same adjacent-row duplicate scan as the scancode grid. It needs a sorted column, treats
        ' nulls as "" and wraps the list every ten entries.
        Try


            Dim strCurrent As String = ""
            Dim strPrevious = "***NONE***"
            Dim intDups As Integer = 0
            Dim intDupsOnLine As Integer = 0
            Dim stcDups As String = ""
            Dim intCurrentRow As Integer

            For intCurrentRow = 0 To dgItems.RowCount - 1
                Try
                    If dgItems.SortedColumn Is Nothing Then
                        Throw New Exception("No sorted column.")
                    End If
                Catch excError As Exception
                    Throw New Exception("Click on the column heading in the grid of the column you want to check for duplicates.")
                    Exit Try
                End Try

                If dgItems.Rows(intCurrentRow).Cells(dgItems.SortedColumn.Index).Value Is DBNull.Value Then
                    strCurrent = ""
                Else
                    strCurrent = dgItems.Rows(intCurrentRow).Cells(dgItems.SortedColumn.Index).Value
                End If

                If strPrevious = "***NONE***" Then
                    strPrevious = strCurrent
                Else

                    If strPrevious = strCurrent Then 'We have a duplicate.
                        intDups += 1
                        intDupsOnLine += 1
                        If stcDups.Trim.Length = 0 Then
                            stcDups = strCurrent
                        Else
                            If intDupsOnLine = 10 Then
                                stcDups &= "," & strCurrent & vbCrLf
                                intDupsOnLine = 0
                            Else
                                stcDups &= "," & strCurrent
                            End If
                        End If
                    Else
                        strPrevious = strCurrent
                    End If
                End If


            Next
            If intDups > 0 Then
                Throw New Exception("Duplicates found: " & "(" & intDups.ToString & ") " & vbCrLf & stcDups)
                Exit Sub
            Else
                Throw New Exception("No duplicates found for that column (" & dgItems.SortedColumn.Index.ToString & ")")
            End If
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Writes the items grid to the file in txtItemsFile. It enables publishing on success and
    ''' reports "file created" through the Catch.
    ''' </summary>
    Private Sub btnItemsExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemsExport.Click

        Try
            btnProbItems.Enabled = False

            If Not mobjItems.WriteToFile(txtItemsFile.Text, dgItems) Then
                Throw New Exception(mobjItems.strError)
                Exit Sub
            End If
            btnPublishItems.Enabled = True
            Throw New Exception("file created")


        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
        ' Runs whether or not the export succeeded, so problems recorded by WriteToFile can always
        ' be viewed.
        If mobjItems.strProblems.Trim.Length > 0 Then
            btnProbItems.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the problem text from the last items export.
    ''' </summary>
    Private Sub btnProbItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbItems.Click
        Try
            MsgBox(mobjItems.strProblems)
        Catch excError As Exception
            MsgBox(excError.Message)

        End Try
    End Sub


    'publish
    Private Sub btnPublishItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublishItems.Click
        Try

            Dim strQuestion As String = ""
            Dim strFileToPublish As String = objSettings.strItemPathFile
            Dim strShortFile As String

            ' "ITEMS.TXT" in the configured item path is replaced by the user's file name,
            ' case-sensitively. A path without that text is published unchanged.
            strFileToPublish = strFileToPublish.Replace("ITEMS.TXT", txtItemsFile.Text)
            strShortFile = txtItemsFile.Text


            If Not objSettings.objHostServer.PublishFileInOUT(strFileToPublish, strShortFile) Then
                strQuestion &= "could not publish file:" & strShortFile & vbCrLf
            End If

            If strQuestion.Trim.Length > 0 Then
                Throw New Exception(strQuestion)
            End If

            Throw New Exception("Items file published successfully")

        Catch excError As Exception
            MsgBox(excError.Message)
        End Try
    End Sub

#End Region


#End Region

#Region "Create New Files"

    ''' <summary>
    ''' Builds one order sheet file per customer for a salesrep, starting at pintStartAtRow. It then
    ''' writes a report file (.DOR), zips the order sheets and shows the report. Folder and delete
    ''' problems are recorded but do not stop the run; only an error in the main loop, report or zip
    ''' step returns False.
    ''' </summary>
    Private Function CreateOSFilesForSR(ByVal pstrSRNum As String, ByVal pdtCusts As DataTable, ByVal pintStartAtRow As Integer) As Boolean
        Dim strOS As String = ""
        Dim ios As New clsDEOrderSheet
        Dim strCustNum As String = ""
        Dim intNextCustRow As Integer
        Dim dtOrderSheet As DataTable = New DataTable
        Dim dtOS As New DataTable
        Dim strPublishPath As String
        Dim strOSRoot As String = "C*.OSH"
        Dim strOSFile As String = "C*.OSH"
        Dim strDOR As String

        ' If the base publish folder does not exist, no salesrep subfolder is made, and the later
        ' steps keep using this base path.
        strPublishPath = objSettings.strDEPublishPath

        Try
            'Check to see of the salesrep exists. If it does, delete contents

            'Then we need to create an order sheet file for each customer that exists.
            '1. Create the folder
            If Directory.Exists(strPublishPath) Then
                ' The salesrep folder is "S" plus the trimmed number, for example "S12". An
                ' existing folder is noted at the top of the report.
                strPublishPath = objSettings.strDEPublishPath & "\" & "S" & pstrSRNum.Trim
                If Directory.Exists(strPublishPath) Then
                    strOS &= "File Path: " & strPublishPath & vbCrLf
                Else
                    Directory.CreateDirectory(strPublishPath)
                End If

            End If
        Catch excError As Exception
            strOS &= "*** File Path: " & excError.Message & vbCrLf
        End Try

        'Delete everything C*.OSH
        Try
            ' Clears earlier C*.OSH files so the zip holds only this run's sheets. A failure is
            ' added to mstrError, not to the report.
            If Not RecursiveDelete(strPublishPath, strOSRoot) Then
                mstrError = mstrError & "Could not delete existing files." & vbCrLf
            End If

        Catch excError As Exception
            strOS &= "*** Could delete existing: " & excError.Message & vbCrLf
        End Try

        Try
            ' Starting at pintStartAtRow lets a run skip leading rows. A start at or past the row
            ' count writes no customer files.
            For intNextCustRow = pintStartAtRow To pdtCusts.Rows.Count - 1
                strCustNum = pdtCusts.Rows(intNextCustRow).Item("CustNum")
                ' The customer number is left-padded to six digits, so "123" becomes
                ' "C000123.OSH".
                strOSFile = "C" & strCustNum.Trim.PadLeft(6, "0"c) & ".OSH"
                ios = New clsDEOrderSheet
                dtOS = New DataTable
                strOS &= strOSFile & "     "
                ' Each customer adds one report line: file name, import status, then export
                ' status. An export is attempted only after a successful import.
                If Not ios.LoadOSDataFromDB(dtOS, strCustNum) Then
                    strOS &= "*** Import Failed     "
                Else
                    strOS &= "Imported              "
                    If Not ios.WriteToFileCSV(strPublishPath, strOSFile, dtOS) Then
                        strOS &= "*** Export Failed." & vbCrLf
                    Else
                        strOS &= "Exported.         " & vbCrLf
                    End If
                End If
                dtOS = Nothing
                ios = Nothing
            Next

            'Write the DOR

            ios = New clsDEOrderSheet
            strDOR = "\" & "S" & pstrSRNum.Trim & ".DOR"
            ' The report is saved as it stands here, so the status lines added after this call
            ' appear only in the message box.
            If Not ios.WriteToFile(strPublishPath, strDOR, strOS) Then
                strOS &= "*** Export Failed." & vbCrLf
            Else
                strOS &= "Exported.         " & vbCrLf
            End If
            ios = Nothing

            'Now we have to zip them all up into order history

            Dim strIN1 = "PRITERIO"
            Dim strShortZipFile As String
            Dim strLongZipFile As String

            ' "\S12.DOR" becomes "\S12.ZIP" and then "S12.ZIP" once the backslash is removed,
            ' before the folder path is added.
            strShortZipFile = strDOR.Replace(".DOR", ".ZIP")
            strShortZipFile = strShortZipFile.Replace("\", "")
            strLongZipFile = strPublishPath & "\" & strShortZipFile

            ' Zips every C*.OSH file in the folder into the salesrep's zip file.
            If zipFile(strLongZipFile, strPublishPath, strOSRoot) Then
            Else
                ' A zip failure replaces the whole report text, so the message box then shows only
                ' this line.
                strOS = "Could zip order history files. "
            End If

            MsgBox(strOS)
            Return True

        Catch excError As Exception
            ' A failure in the loop, report or zip step, such as a missing CustNum column, lands
            ' here and makes the function return False.
            MsgBox(excError.Message)

            Return False

        End Try
    End Function



#End Region

#Region "Customers"

    'Clear
    Private Sub btnCustsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustsClear.Click
        ' Same order as the other clear buttons: the grid is unbound first, then the customers
        ' file is cleared.
        Try
            'Clear the grid
            'Clear the file
            dgCusts.DataSource = Nothing
            If Not mobjCusts.ClearFile(txtCustsFile.Text) Then
                Throw New Exception(mobjCusts.strError)
                Exit Sub
            End If
            MsgBox("File cleared")
        Catch excError As Exception
            MsgBox(excError.Message)
        End Try

    End Sub

#End Region


End Class
