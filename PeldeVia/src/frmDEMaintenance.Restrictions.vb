' Builds and edits the per-user settings views of this maintenance form. The summary routine walks
' the user-file table and, for each user, counts their orders, picks the settings file that
' applies and buckets order dates by quarter of the current year into a grid. Choosing an INI in
' the combo clears the settings controls and refills them from rows fetched through the host
' server object, keyed by group number and setting name. Saving goes the other way: the controls
' become a caret-delimited local INI file that is published to the host, then each checked label
' sheet and version file is published, with the outcome shown in one message box.
Imports System.Xml
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Opticon.Devices
Imports Opticon
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.HttpUtility
Imports Chilkat
Imports System.IO

Partial Public Class frmDEMaintenance
  Inherits System.Windows.Forms.Form


#Region " Summary Functions "
  ''' <summary>
  ''' Rebuilds mdtSummary from tdtUsers, tdtOrders and tdtSettings and shows it in dgSummary.
  ''' Returns False if any row throws; rows already added stay in the table, and the install labels
  ''' and grid binding are still updated in Finally.
  ''' </summary>
  Private Function PerformSummaryRefresh() As Boolean
    Dim blnReturn As Boolean = True 'assume success
    Dim drNew As DataRow
    Dim strUser As String = ""
    Dim shtCustomerInstalls As Integer = 0
    Dim shtSalesrepInstalls As Integer = 0
    Dim strSaleOrderNumber As String = ""
    Dim strSalesrep As String = ""
    Dim dateModified As DateTime = gdateNull
    Dim strLastModified As String = ""
    Dim dateLastOrder As DateTime = gdateNull
    Dim shtQ1 As Integer = 0
    Dim shtQ2 As Integer = 0
    Dim shtQ3 As Integer = 0
    Dim shtQ4 As Integer = 0
    Dim shtPrevious As Integer = 0
    Dim shtUsersFound As Short = 0
    Try
      clearSummary()

      ' Each row is a user data file, for example "C1234567.DAT", which becomes the user
      ' "C1234567" once the extension is removed.
      For Each pdr As DataRow In tdtUsers.Rows
        shtUsersFound += 1
        strUser = pdr.Item("Name")
        strUser = strUser.Replace(".DAT", "")
        dateModified = pdr.Item("Date")
        'get salesrep
        If strUser.Substring(0, 1) = "S" Then
          ' Names starting with "S" are counted as salesrep installs. An empty name makes
          ' Substring throw and ends the whole refresh through the Catch.
          shtSalesrepInstalls += 1
        Else
          ' Other names must be exactly 8 characters long; any other length is skipped entirely
          ' and gets no summary row.
          If strUser.Length <> 8 Then Continue For
          ' The six characters after the first are the key that groups installs, for example
          ' "C1234567" gives "123456".
          strSalesrep = strUser.Substring(1, 6)
          ' The key is only compared with the previous row's key, so customer installs are counted
          ' once per run of adjacent rows sharing a key. The count therefore depends on tdtUsers
          ' being ordered by name.
          If strSalesrep = strSaleOrderNumber Then
            'nothing
          Else
            shtCustomerInstalls += 1
          End If
          strSaleOrderNumber = strSalesrep
        End If
        drNew = mdtSummary.NewRow
        drNew.Item("User") = strUser
        drNew.Item("Modified") = dateModified.ToShortDateString
        ' Orders belong to a user when the order number starts with the user name, matched with a
        ' Like prefix filter.
        drNew.Item("Orders") = tdtOrders.Select("Order Like '" & strUser & "%'").Count
        ' A user-specific INI listed in tdtSettings takes precedence. Otherwise the default file
        ' is chosen from the name's first letter, so "S..." users get SALESREP.INI and all others
        ' CUSTOMER.INI.
        If tdtSettings.Select("Name = '" & strUser & ".INI'").Count > 0 Then 'Individual settings
          drNew.Item("Settings") = strUser & ".INI"
        Else
          If strUser.Substring(0, 1) = "S" Then
            drNew.Item("Settings") = "SALESREP.INI"
          Else
            drNew.Item("Settings") = "CUSTOMER.INI"
          End If
        End If
        ' The per-user accumulators are reset here because they are declared once outside the
        ' loop.
        dateLastOrder = gdateNull
        strLastModified = ""
        shtQ1 = 0
        shtQ2 = 0
        shtQ3 = 0
        shtQ4 = 0
        shtPrevious = 0
        ' Uses the same prefix filter as the order count above, so the quarter totals plus
        ' Previous add up to the Orders column.
        For Each pdrO As DataRow In tdtOrders.Select("Order Like '" & strUser & "%'")
          ' Tracks the newest Created date. The Last column holds that date converted to a string,
          ' or stays empty when the user has no orders.
          If dateLastOrder < pdrO.Item("Created") Then
            dateLastOrder = pdrO.Item("Created")
            strLastModified = pdrO.Item("Created")
          End If
          ' Orders from the current year go into a calendar quarter, for example a May order
          ' becomes 2Q. Orders from any other year are counted under Previous.
          If Year(pdrO.Item("Created")) = Year(Today) Then
            Select Case Month(pdrO.Item("Created"))
              Case 1, 2, 3
                shtQ1 += 1 'Quarter 1
              Case 4, 5, 6
                shtQ2 += 1 'Quarter 2
              Case 7, 8, 9
                shtQ3 += 1 'Quarter 3
              Case 10, 11, 12
                shtQ4 += 1 'Quarter 4
              Case Else
                shtPrevious += 1 'Previous years
            End Select
          Else
            shtPrevious += 1 'Previous years
          End If
        Next
        drNew.Item("Last") = strLastModified
        drNew.Item("1Q") = shtQ1.ToString
        drNew.Item("2Q") = shtQ2.ToString
        drNew.Item("3Q") = shtQ3.ToString
        drNew.Item("4Q") = shtQ4.ToString
        drNew.Item("Previous") = shtPrevious.ToString
        mdtSummary.Rows.Add(drNew)
      Next pdr
      blnReturn = True
    Catch ex As Exception
      MsgBox(ex.Message)
      blnReturn = False 'set to failure
    Finally
      ' Runs on success and on failure, so the install totals reflect only the rows processed
      ' before any error.
      lblDECustomerInstalls.Text = "Customer Installs: " & shtCustomerInstalls.ToString
      lblDESalesrepInstalls.Text = "Salesrep Installs: " & shtSalesrepInstalls.ToString
      dgSummary.DataSource = mdtSummary
    End Try

    ' Runs after the Try block and expects the grid to have these columns from the binding to
    ' mdtSummary; a missing column throws here, outside the handler.
    dgSummary.Columns("Orders").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgSummary.Columns("1Q").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgSummary.Columns("2Q").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgSummary.Columns("3Q").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgSummary.Columns("4Q").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    dgSummary.Columns("Previous").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Return blnReturn
  End Function

#End Region

#Region "Restrictions Functions"

  ''' <summary>
  ''' Reloads the restriction controls whenever another INI is picked. Blank selections and changes
  ''' made while mblnLoading is set are ignored, so filling the combo does not trigger a server
  ''' fetch.
  ''' </summary>
  Private Sub cboINI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboINI.SelectedIndexChanged

    Dim strINI As String = cboINI.Text
    If strINI.Trim.Length = 0 Then
      Exit Sub
    End If
    If mblnLoading Then Exit Sub

    PerformRestrictionRefresh()

  End Sub

  ''' <summary>
  ''' Clears the controls first, then asks the host server to fill two tables for the selected INI.
  ''' Only the second table is passed on to set the controls.
  ''' </summary>
  Private Function PerformRestrictionRefresh() As Boolean
    Dim blnReturn As Boolean = False
    Dim dtINISettings As DataTable = New DataTable
    Dim dtINISheets As DataTable = New DataTable
    Try
      clearSettingsDetail()

      Dim strINIToLoad As String = cboINI.Text
      If strINIToLoad.Trim.Length = 0 Then
        Throw New Exception("No INI file selected.")
      End If
      objSettings.objHostServer.GetCustomINIFile(strINIToLoad, dtINISettings, dtINISheets)
      blnReturn = True

    Catch ex As Exception
      MsgBox(ex.Message)
      blnReturn = False
    Finally
      ' Done in Finally so the controls are refreshed even on failure; after an error the table is
      ' usually empty and the controls simply keep the defaults set by clearSettingsDetail.
      LoadRestrictionDetail(dtINISheets)
    End Try
    Return blnReturn
  End Function

  ''' <summary>
  ''' Resets every restriction control to its default so that settings from a previously loaded INI
  ''' cannot carry over. Download method 5, upload method 3 and no mode are the defaults used when
  ''' an INI omits those keys.
  ''' </summary>
  Private Function clearSettingsDetail() As Boolean
    Dim blnReturn As Boolean
    Try
      'INI Tab Sheets
      chkEventLog.Checked = False
      chkAutoCnn.Checked = False
      chkPassive.Checked = False
      chkBinary.Checked = False
      chkKeepAlive.Checked = False
      chkEnableSSL.Checked = False
      nudDownloadMethod.Value = 5
      nudUploadMethod.Value = 3
      cboMode.SelectedIndex = -1
      chkCredits.Checked = False
      chkRoutes.Checked = False
      chkPOs.Checked = False
      chkLabels.Checked = False
      chkAutoLabels.Checked = False
      chkPrebooks.Checked = False
      chkPrice.Checked = False
      chkRetailInv.Checked = False
      chkClearScanner.Checked = False
      chkMultipleWarehouse.Checked = False

      txtCorpCustNos.Text = ""
      chkUnit1.Checked = False
      chkUnit2.Checked = False
      chkUnit3.Checked = False
      chkUnit4.Checked = False
      chkDisplayTicker.Checked = False
      chkLabelPrinting.Checked = False
      txtLabelExpires.Text = ""
      chkAutoUpdateFiles.Checked = False
      ' Only the check state is cleared; the list items themselves stay in place, because
      ' LoadRestrictionDetail matches against them.
      For intItem As Integer = 0 To clbSheets.Items.Count - 1
        clbSheets.SetItemChecked(intItem, False)
      Next
      For intItem As Integer = 0 To clbVersions.Items.Count - 1
        clbVersions.SetItemChecked(intItem, False)
      Next
      blnReturn = True

    Catch ex As Exception
      blnReturn = False
    End Try
    Return blnReturn

  End Function
  ''' <summary>
  ''' Maps rows with Group, Setting and Value columns onto the controls. Group 1 holds host keys, 2
  ''' device keys, 3 mode keys, 4 expiration keys, 5 label sheet names and 6 label version files.
  ''' Any exception, such as a value that cannot be converted or a numeric value outside a control's
  ''' range, stops processing of the remaining rows and returns False.
  ''' </summary>
  Private Function LoadRestrictionDetail(ByVal pdtdetail As DataTable) As Boolean
    Dim blnReturn As Boolean
    Dim shtIndex As Short
    Try
      'a.Setting, a.Value, a.Group, a.Ind
      Dim intModeSetting As String = ""
      Dim intIndex As Integer = 0
      For Each pdr As DataRow In pdtdetail.Rows

        ' Group numbers and values are compared and assigned through implicit conversion, so a
        ' Value of "True" or "5" is applied directly to a Checked or Value property.
        Select Case pdr.Item("Group")

          Case 1 'INI Tab Sheets
            Select Case pdr.Item("Setting")
              Case "AppName"
              Case "EventLog"
                ' Keys that are listed with an empty branch, such as AppName or FTPPort, are
                ' accepted silently. Any key that is not listed raises one message box per row.
                chkEventLog.Checked = pdr.Item("Value")
              Case "AutoCnn"
                chkAutoCnn.Checked = pdr.Item("Value")
              Case "Passive"
                chkPassive.Checked = pdr.Item("Value")
              Case "Binary"
                chkBinary.Checked = pdr.Item("Value")
              Case "KeepAlive"
                chkKeepAlive.Checked = pdr.Item("Value")
              Case "EnableSSL"
                chkEnableSSL.Checked = pdr.Item("Value")
              Case "DownloadMethod"
                ' The numeric up-down controls throw when the value is outside their Minimum and
                ' Maximum, which aborts the rest of the load.
                nudDownloadMethod.Value = pdr.Item("Value")
              Case "UploadMethod"
                nudUploadMethod.Value = pdr.Item("Value")
              Case "FTPPort"
              Case "DACFolder"
              Case "Username"
              Case "Password"
              Case Else
                MsgBox("Setting not defined: " & pdr.Item("Setting"))
            End Select

          Case 2 'Device Tab Sheets
            Select Case pdr.Item("Setting")
              Case Else
                MsgBox("Setting not defined: " & pdr.Item("Setting"))
            End Select

          Case 3 'Mode Tab Sheets
            Select Case pdr.Item("Setting")
              Case "Mode"
                intModeSetting = pdr.Item("Value")
                ' The Mode value holds text that is mapped to a combo index: Salesman is 0,
                ' Customer 1 and Corporate 2, and unrecognised text clears the selection.
                Select Case intModeSetting  'old way
                  Case "Salesman Mode"
                    cboMode.SelectedIndex = 0
                  Case "Customer Mode"
                    cboMode.SelectedIndex = 1
                  Case "Corporate Mode"
                    cboMode.SelectedIndex = 2
                  Case Else
                    cboMode.SelectedIndex = -1
                End Select
              ' ModeIndex sets the index directly. If an INI contains both Mode and ModeIndex,
              ' whichever row comes later wins.
              Case "ModeIndex"
                cboMode.SelectedIndex = pdr.Item("Value")
              Case "Credits"
                chkCredits.Checked = pdr.Item("Value")
              Case "Routes"
                chkRoutes.Checked = pdr.Item("Value")
              Case "POs"
                chkPOs.Checked = pdr.Item("Value")
              Case "Labels"
                chkLabels.Checked = pdr.Item("Value")
              Case "AutoLabels"
                chkAutoLabels.Checked = pdr.Item("Value")
              Case "Prebooks"
                chkPrebooks.Checked = pdr.Item("Value")
              Case "Price"
                chkPrice.Checked = pdr.Item("Value")
              ' Both the RetailInv and Retail key names drive the same checkbox.
              Case "RetailInv", "Retail"
                chkRetailInv.Checked = pdr.Item("Value")
              Case "ClearScanner"
                chkClearScanner.Checked = pdr.Item("Value")
              Case "AutoUpdateFiles"
                chkAutoUpdateFiles.Checked = pdr.Item("Value")
              Case "MultipleWarehouse"
                chkMultipleWarehouse.Checked = pdr.Item("Value")
              Case "CorpCustNos"
                txtCorpCustNos.Text = pdr.Item("Value")
              Case "CustNo"
              Case "Unit1"
                chkUnit1.Checked = pdr.Item("Value")
              Case "Unit2"
                chkUnit2.Checked = pdr.Item("Value")
              Case "Unit3"
                chkUnit3.Checked = pdr.Item("Value")
              Case "Unit4"
                chkUnit4.Checked = pdr.Item("Value")
              Case "DisplayTicker"
                chkDisplayTicker.Checked = pdr.Item("Value")
              Case "LabelPrinting"
                chkLabelPrinting.Checked = pdr.Item("Value")
              Case Else
                MsgBox("Setting not defined: " & pdr.Item("Setting"))
            End Select
          Case 4 'Expiration Tab Sheets
            Select Case pdr.Item("Setting")
              Case "Doc1"
              Case "Doc2"
              Case "Doc3"
              Case Else
                MsgBox("Setting not defined: " & pdr.Item("Setting"))
            End Select


          Case 5 'LabelSheets Tab Sheets
            ' A sheet row checks every list item whose text equals the setting name; a name with
            ' no matching item is ignored without any message.
            For shtIndex = 0 To clbSheets.Items.Count - 1
              If clbSheets.Items.Item(shtIndex).ToString = pdr.Item("Setting") Then
                clbSheets.SetItemChecked(shtIndex, True)
              End If
            Next


          Case 6 'LabelVersions Tab Sheets
            Select Case pdr.Item("Setting")
              ' Version files are checked by list position n for xRSLvn.xml, while saving picks
              ' the file from the item text prefix "Version n:". Round trips only stay consistent
              ' when the item at position n carries that prefix. Position 0 is never checked here,
              ' and unknown names are ignored.
              Case "xRSLv1.xml"
                clbVersions.SetItemChecked(1, True)
              Case "xRSLv2.xml"
                clbVersions.SetItemChecked(2, True)
              Case "xRSLv3.xml"
                clbVersions.SetItemChecked(3, True)
              Case "xRSLv4.xml"
                clbVersions.SetItemChecked(4, True)
              Case "xRSLv5.xml"
                clbVersions.SetItemChecked(5, True)
              Case "xRSLv6.xml"
                clbVersions.SetItemChecked(6, True)
              Case "xRSLv7.xml"
                clbVersions.SetItemChecked(7, True)
              Case "xRSLv8.xml"
                clbVersions.SetItemChecked(8, True)
            End Select
        End Select

      Next
      blnReturn = True

    Catch ex As Exception
      blnReturn = False
    End Try

    Return blnReturn
  End Function

#End Region

#Region " Save Restrictions "

  ''' <summary>
  ''' Writes the controls to a local INI file, publishes it, then publishes each checked label sheet
  ''' and version file. Every outcome, including success, ends in the Catch so that one message box
  ''' reports it.
  ''' </summary>
  Private Sub btnINISave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnINISave.Click
    Try
      Dim strMessage As String = ""
      Dim strINI As String = cboINI.Text
      ' With no combo selection the typed name is used, for example "ABC" becomes "ABC.INI". If
      ' both are blank, nothing is saved.
      If strINI.Trim.Length = 0 Then
        If txtManualLoad.Text.Trim.Length = 0 Then Exit Sub
        strINI = txtManualLoad.Text & ".INI"
      End If
      ' The check is case-sensitive, so a name ending in ".ini" still gets ".INI" appended.
      If strINI.IndexOf(".INI") < 0 Then strINI &= ".INI"
      If strINI.Trim.Length = 0 Then Exit Sub

      Dim strFilePathINI As String = objSettings.objHostServer.strPath & "\" & strINI
      Dim strFilePathINIToSave As String = ""
      Dim strMessageUp As String = ""
      ' The INI must be written locally and published before any sheets are attempted; a failure
      ' at either step aborts the save with a single message.
      If Not CreateLocalINIFile(strFilePathINI) Then Throw New Exception("could not save settings.")

      If Not objSettings.objHostServer.PublishINIFile(strFilePathINI, strINI) Then Throw New Exception(objSettings.objHostServer.strMessageDetail)
      strMessageUp += "INI"
      'Sheets
      Dim shtIndex As Short
      ' Sheets and versions are published whenever they are checked, even though the local INI
      ' lists them only when label printing is checked.
      For shtIndex = 0 To clbSheets.CheckedItems.Count - 1
        strFilePathINIToSave = clbSheets.CheckedItems.Item(shtIndex).ToString
        strFilePathINI = objSettings.objHostServer.strPath & "\Settings\LabelSheets\" & strFilePathINIToSave
        If Not objSettings.objHostServer.PublishFileInOUT(strFilePathINI, strFilePathINIToSave) Then
          strMessage &= "could not publish sheet:" & strFilePathINIToSave & vbCrLf
        Else
          If strMessageUp.Trim.Length > 0 Then
            strMessageUp &= ", " & strFilePathINIToSave
          Else
            strMessageUp = strFilePathINIToSave
          End If
        End If
      Next

      'Versions
      Dim shtIndex1 As Short
      For shtIndex1 = 0 To clbVersions.CheckedItems.Count - 1
        ' The first ten characters of the item text select the file, for example "Version 2: ..."
        ' maps to xRSLv2.xml. Text shorter than ten characters makes Substring throw, which ends
        ' the save.
        Select Case clbVersions.CheckedItems.Item(shtIndex1).ToString.Substring(0, 10)
          Case "Version 1:"
            strFilePathINIToSave = "xRSLv1.xml"
          Case "Version 2:"
            strFilePathINIToSave = "xRSLv2.xml"
          Case "Version 3:"
            strFilePathINIToSave = "xRSLv3.xml"
          Case "Version 4:"
            strFilePathINIToSave = "xRSLv4.xml"
          Case "Version 5:"
            strFilePathINIToSave = "xRSLv5.xml"
          Case "Version 6:"
            strFilePathINIToSave = "xRSLv6.xml"
          Case "Version 7:"
            strFilePathINIToSave = "xRSLv7.xml"
          Case "Version 8:"
            strFilePathINIToSave = "xRSLv8.xml"
        End Select
        ' Version files are published from the Settings folder itself, not from the LabelSheets
        ' subfolder.
        strFilePathINI = objSettings.objHostServer.strPath & "\Settings\" & strFilePathINIToSave
        If Not objSettings.objHostServer.PublishFileInOUT(strFilePathINI, strFilePathINIToSave) Then
          strMessage &= "could not publish sheet:" & strFilePathINIToSave & vbCrLf
        Else
          If strMessageUp.Trim.Length > 0 Then
            strMessageUp &= ", " & strFilePathINIToSave
          Else
            strMessageUp = strFilePathINIToSave
          End If
        End If
      Next

      ' Individual publish failures are collected so that every checked file is attempted before
      ' they are reported together.
      If strMessage.Trim.Length > 0 Then
        Throw New Exception(strMessage)
      End If

      ' The success text is raised as an exception only so that it reaches the shared MsgBox, for
      ' example "INI, xRSLv2.xml published successfully. ".
      strMessageUp &= " published successfully. "
      Throw New Exception(strMessageUp)

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' Writes a fresh INI at the given path and returns False on any I/O error rather than throwing.
  ''' </summary>
  Public Function CreateLocalINIFile(ByVal pstrPathFile As String) As Boolean
    Dim blnReturn As Boolean
    Dim strINIFileData As String = ""
    Try
      ' Ensures the host path folder exists, then deletes any old file so the write starts clean.
      If Not Directory.Exists(objSettings.objHostServer.strPath) Then
        Directory.CreateDirectory(objSettings.objHostServer.strPath)
      End If
      If File.Exists(pstrPathFile) Then
        File.Delete(pstrPathFile)
      End If

      ' Sections are written in the order host, device, mode, then label sheets and versions. The
      ' label sections are included only when label printing is checked.
      strINIFileData = CreateINIHostRecord()
      strINIFileData &= CreateINIDeviceRecord() 'not used
      strINIFileData &= CreateINIModeRecord()
      If chkLabelPrinting.Checked Then
        strINIFileData &= CreateINILabelSheetRecord()
        strINIFileData &= CreateINILabelVersionRecord()
      End If

      File.WriteAllText(pstrPathFile, strINIFileData)

      blnReturn = True
    Catch ex As Exception
      blnReturn = False
    End Try
    Return blnReturn
  End Function

  ''' <summary>
  ''' Emits the [Host Settings] section as Key^Value lines whose keys match the group 1 names read
  ''' by LoadRestrictionDetail. Booleans are written as True or False and the numbers as plain
  ''' digits, for example "DownloadMethod^5".
  ''' </summary>
  Private Function CreateINIHostRecord() As String
    Dim strHostRecord As String = "[Host Settings]" & vbCrLf
    Try
      strHostRecord &= "EventLog^" & chkEventLog.Checked & vbCrLf
      strHostRecord &= "AutoCnn^" & chkAutoCnn.Checked & vbCrLf
      strHostRecord &= "Passive^" & chkPassive.Checked & vbCrLf
      strHostRecord &= "Binary^" & chkBinary.Checked & vbCrLf
      strHostRecord &= "KeepAlive^" & chkKeepAlive.Checked & vbCrLf
      strHostRecord &= "EnableSSL^" & chkEnableSSL.Checked & vbCrLf
      strHostRecord &= "DownloadMethod^" & nudDownloadMethod.Value & vbCrLf
      strHostRecord &= "UploadMethod^" & nudUploadMethod.Value & vbCrLf
      ' A line containing a single space closes the section.
      strHostRecord &= " " & vbCrLf
      Return strHostRecord
    Catch ex As Exception
      ' On error the whole section is dropped rather than written partially, and the file is still
      ' saved without it.
      Return ""
    End Try
  End Function

  ''' <summary>
  ''' Always emits only the section header and the closing line, so group 2 never carries keys that
  ''' LoadRestrictionDetail has to map.
  ''' </summary>
  Private Function CreateINIDeviceRecord() As String
    Dim strDeviceRecord As String = "[Collection Device Settings]" & vbCrLf
    Try
      'Not used in DE
      strDeviceRecord &= " " & vbCrLf
      Return strDeviceRecord
    Catch ex As Exception
      Return ""
    End Try
  End Function



#End Region

End Class
