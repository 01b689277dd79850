''' <summary>
''' A dialog that adds a user by building a file name from the mode letter, a number and the device
''' text, then publishes several files for that user. The publish click runs these steps in order: a
''' timestamp .DAT file, an optional .INI settings file, a price file, and an order-sheet folder
''' whose CSV exports are zipped and published. Each step returns a Boolean and shows its own
''' message box. The click handler stops at the first False and keeps the dialog open; it closes the
''' dialog only when every step succeeds. All paths and the host server object come from the shared
''' objSettings, and the distributor name in the INI files comes from gclsSLSettings.
''' </summary>
Public Class diaSLAddUserLicense

    ''' <summary>
    ''' CreateUserFile and CreateUserINIFile each declare a local of this same name, so their error
    ''' checks read the local and not this field.
    ''' </summary>
    Dim mstrError As String = ""

    Private Sub diaSLAddUserLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If loading either combo throws, only the message is shown and the form still opens,
            ' possibly with an empty combo.
            objSettings.LoadModeCBO(cboMode)
            objSettings.LoadDeviceCBO(cboDevice)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPublish.Click
        Try
            ' The trimmed number must be 1 to 6 characters long. Only the length is checked here.
            If txtNumber.Text.Trim.Length = 0 Then
                Throw New Exception("Number cannot be blank.")
            End If
            If txtNumber.Text.Trim.Length > 6 Then
                Throw New Exception("Number cannot be greater that 6 digits.")
            End If
            Dim strMode As String = ""
            ' The first character of the mode text becomes the file prefix, such as "C" or "S". An
            ' empty mode text makes Substring throw, and the Catch below reports it.
            strMode = cboMode.Text.Substring(0, 1)
            ' Only customer mode pads to six digits, and the padded value is written back to the
            ' textbox. For example, "42" becomes "000042". A salesrep number keeps its typed
            ' width.
            If strMode = "C" Then
                If txtNumber.Text.Trim.Length < 6 Then
                    txtNumber.Text = txtNumber.Text.Trim.PadLeft(6, "0"c)
                End If
            End If
            ' Worked example: mode "C", number "42" and device "A" give "C000042A.DAT". Later
            ' steps cut characters off the end of this name by fixed counts.
            strMode += txtNumber.Text.Trim
            strMode += cboDevice.Text
            strMode += ".DAT"
            Dim strINIFile As String = ""
            ' "C000042A.DAT" becomes "C000042A.INI". Its first letter still carries the mode,
            ' which CreateUserINIFile uses to pick a template.
            strINIFile = strMode.Replace(".DAT", ".INI")
            If Not CreateUserFile(strMode) Then
                Throw New Exception("Could not create user file: " & strMode)
            End If

            If chkINI.Checked Then
                If Not CreateUserINIFile(strINIFile) Then
                    Throw New Exception("Could not create user ini file: " & strINIFile)
                End If
            End If

            'create price file
            Dim strPRCFile As String = ""
            strPRCFile = strMode.Replace(".DAT", ".PRC")
            ' The .DAT name is passed here, not strPRCFile, and CreatePriceFile derives its own
            ' .PRC name from it. If this step fails, no detail reaches this message.
            If Not CreatePriceFile(strMode) Then
                Throw New Exception("Could not create Price filer: " & strMode)
            End If
            ' This runs last, after the user, INI and price files have already been published. A
            ' failure here leaves those files in place.
            If Not CreateDOFolder(strMode) Then
                Throw New Exception("Could not create DO folder: " & strMode)
            End If
            ' The dialog closes only when no step above threw.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the user file under strLocalDevicesPath, then publishes it to the host under its bare
    ''' file name. On failure, this function shows its own message and the click handler shows a
    ''' second one.
    ''' </summary>
    Private Function CreateUserFile(ByVal pstrFile) As Boolean
        Try
            Dim mstrError As String = ""
            Dim strPath As String = objSettings.strLocalDevicesPath & "\" & pstrFile
            Dim strBody As String = ""
            Dim strSubj As String = ""
            ' Any failure in the local write shows up only as this generic text, because
            ' CreateLocalUserFile swallows the exception.
            If Not CreateLocalUserFile(strPath) Then
                Throw New Exception("could not save settings.")
            End If
            ' The DAT file goes through PublishINIFile as well. The host's strMessageDetail
            ' becomes the shown error.
            If Not objSettings.objHostServer.PublishINIFile(strPath, pstrFile) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
            Else
                strSubj += "DAT"
            End If
            If mstrError.Trim.Length > 0 Then
                Throw New Exception(mstrError)
            End If
            strSubj += " published successfully. "
            MsgBox(strSubj)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the current date and time, in the current culture's format, as the whole file
    ''' content. Any I/O exception returns False with no detail.
    ''' </summary>
    Function CreateLocalUserFile(ByVal pstrPathFile As String) As Boolean
        Dim strContents As String = ""
        Try
            ' The folder ensured here is the host server's strPath, not necessarily the folder of
            ' pstrPathFile.
            If Not IO.Directory.Exists(objSettings.objHostServer.strPath) Then
                IO.Directory.CreateDirectory(objSettings.objHostServer.strPath)
            End If
            ' Any earlier file for the same user is removed before writing.
            If IO.File.Exists(pstrPathFile) Then
                IO.File.Delete(pstrPathFile)
            End If
            strContents = System.DateTime.Now.ToString
            IO.File.WriteAllText(pstrPathFile, strContents)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Chooses the template by the first letter of the file name. "S" gives the salesrep settings;
    ''' any other letter gives the customer settings. The file is then written locally and published
    ''' exactly as CreateUserFile does.
    ''' </summary>
    Private Function CreateUserINIFile(ByVal pstrFile As String) As Boolean
        Try
            Dim mstrError As String = ""
            Dim strPath As String = objSettings.strLocalDevicesPath & "\" & pstrFile
            Dim strBody As String = ""
            Dim strSubj As String = ""
            If pstrFile.StartsWith("S") Then
                If Not CreateLocalSalesrepINIFile(strPath) Then
                    Throw New Exception("could not save settings.")
                End If
            Else
                If Not CreateLocalCustomerINIFile(strPath) Then
                    Throw New Exception("could not save settings.")
                End If
            End If
            If Not objSettings.objHostServer.PublishINIFile(strPath, pstrFile) Then
                Throw New Exception(objSettings.objHostServer.strMessageDetail)
            Else
                strSubj += "INI"
            End If
            If mstrError.Trim.Length > 0 Then
                Throw New Exception(mstrError)
            End If
            strSubj += " published successfully. "
            MsgBox(strSubj)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the settings text as key^value lines under bracketed section headers, joined with
    ''' CRLF. The text matches CreateLocalCustomerINIFile except for Mode and ModeIndex, so a key
    ''' added to one template needs adding to the other.
    ''' </summary>
    Function CreateLocalSalesrepINIFile(ByVal pstrPathFile As String) As Boolean
        Dim strContents As String = ""
        Try
            If Not IO.Directory.Exists(objSettings.objHostServer.strPath) Then
                IO.Directory.CreateDirectory(objSettings.objHostServer.strPath)
            End If
            If IO.File.Exists(pstrPathFile) Then
                IO.File.Delete(pstrPathFile)
            End If
            strContents = "[Host Settings]" & vbCrLf
            strContents &= "EventLog^False" & vbCrLf
            strContents &= "AutoCnn^False" & vbCrLf
            strContents &= "Passive^False" & vbCrLf
            strContents &= "Binary^True" & vbCrLf
            strContents &= "KeepAlive^False" & vbCrLf
            strContents &= "EnableSSL^False" & vbCrLf
            strContents &= "DownloadMethod^5" & vbCrLf
            strContents &= "UploadMethod^3" & vbCrLf
            ' Only this value varies per install. It is the company name from the auth server
            ' settings.
            strContents &= "DistributorName^" & gclsSLSettings.objAuthServer.strCompany & vbCrLf
            strContents &= "ZipDACFiles^True" & vbCrLf
            strContents &= "ZipDOFiles^True" & vbCrLf

            ' A line holding one space separates the sections.
            strContents &= " " & vbCrLf
            strContents &= "[Mode Settings]" & vbCrLf
            strContents &= "Mode^Salesrep Mode" & vbCrLf
            ' ModeIndex 0 pairs with "Salesrep Mode". The customer template uses 1.
            strContents &= "ModeIndex^0" & vbCrLf
            strContents &= "Credits^False" & vbCrLf
            strContents &= "DefaultCreditsToUM1^True" & vbCrLf
            strContents &= "Labels^False" & vbCrLf
            strContents &= "AutoLabels^False" & vbCrLf
            strContents &= "Prebooks^False" & vbCrLf
            strContents &= "Price^False" & vbCrLf
            strContents &= "Routes^False" & vbCrLf
            strContents &= "POs^False" & vbCrLf
            strContents &= "RetailInv^False" & vbCrLf
            strContents &= "ClearScanner^True" & vbCrLf
            strContents &= "AutoUpdateFiles^False" & vbCrLf
            strContents &= "MultipleWarehouse^False" & vbCrLf
            strContents &= "CorpCustNos^" & vbCrLf
            strContents &= "AltSRNos^" & vbCrLf
            strContents &= "Unit1^True" & vbCrLf
            strContents &= "Unit2^True" & vbCrLf
            strContents &= "Unit3^False" & vbCrLf
            strContents &= "Unit4^False" & vbCrLf
            strContents &= "DisplayTicker^False" & vbCrLf
            strContents &= "LabelPrinting^True" & vbCrLf
            strContents &= "ScreenRotate^False" & vbCrLf
            strContents &= "CatsToExclude^" & vbCrLf
            strContents &= "DACConnect^False" & vbCrLf
            strContents &= "DCSite^" & vbCrLf
            strContents &= "DCUser^" & vbCrLf
            strContents &= "DCPass^" & vbCrLf
            strContents &= "DACOffice^True" & vbCrLf
            strContents &= "CompanyWeb^False" & vbCrLf
            strContents &= "CompanySite^" & vbCrLf
            strContents &= "CompanyEmailOn^False" & vbCrLf
            strContents &= "CompanyEmail^" & vbCrLf
            strContents &= "Infobate^False" & vbCrLf
            strContents &= "InfobateSite^" & vbCrLf
            strContents &= "Classes^True" & vbCrLf
            strContents &= "EnablePrinting^True" & vbCrLf
            strContents &= "ShowPricing^True" & vbCrLf

            strContents &= " " & vbCrLf
            strContents &= "[Reasons]" & vbCrLf
            ' The Reasons section holds a single entry in the same key^value form.
            strContents &= "0^Not Set Up" & vbCrLf

            IO.File.WriteAllText(pstrPathFile, strContents)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same content as the salesrep template, except Mode is "Customer Mode" and ModeIndex is 1.
    ''' The directory check, delete and write steps are identical.
    ''' </summary>
    Function CreateLocalCustomerINIFile(ByVal pstrPathFile As String) As Boolean
        Dim strContents As String = ""
        Try
            If Not IO.Directory.Exists(objSettings.objHostServer.strPath) Then
                IO.Directory.CreateDirectory(objSettings.objHostServer.strPath)
            End If
            If IO.File.Exists(pstrPathFile) Then
                IO.File.Delete(pstrPathFile)
            End If
            strContents = "[Host Settings]" & vbCrLf
            strContents &= "EventLog^False" & vbCrLf
            strContents &= "AutoCnn^False" & vbCrLf
            strContents &= "Passive^False" & vbCrLf
            strContents &= "Binary^True" & vbCrLf
            strContents &= "KeepAlive^False" & vbCrLf
            strContents &= "EnableSSL^False" & vbCrLf
            strContents &= "DownloadMethod^5" & vbCrLf
            strContents &= "UploadMethod^3" & vbCrLf
            strContents &= "DistributorName^" & gclsSLSettings.objAuthServer.strCompany & vbCrLf
            strContents &= "ZipDACFiles^True" & vbCrLf
            strContents &= "ZipDOFiles^True" & vbCrLf

            strContents &= " " & vbCrLf
            strContents &= "[Mode Settings]" & vbCrLf
            strContents &= "Mode^Customer Mode" & vbCrLf
            ' ModeIndex 1 pairs with "Customer Mode".
            strContents &= "ModeIndex^1" & vbCrLf
            strContents &= "Credits^False" & vbCrLf
            strContents &= "DefaultCreditsToUM1^True" & vbCrLf
            strContents &= "Labels^False" & vbCrLf
            strContents &= "AutoLabels^False" & vbCrLf
            strContents &= "Prebooks^False" & vbCrLf
            strContents &= "Price^False" & vbCrLf
            strContents &= "Routes^False" & vbCrLf
            strContents &= "POs^False" & vbCrLf
            strContents &= "RetailInv^False" & vbCrLf
            strContents &= "ClearScanner^True" & vbCrLf
            strContents &= "AutoUpdateFiles^False" & vbCrLf
            strContents &= "MultipleWarehouse^False" & vbCrLf
            strContents &= "CorpCustNos^" & vbCrLf
            strContents &= "AltSRNos^" & vbCrLf
            strContents &= "Unit1^True" & vbCrLf
            strContents &= "Unit2^True" & vbCrLf
            strContents &= "Unit3^False" & vbCrLf
            strContents &= "Unit4^False" & vbCrLf
            strContents &= "DisplayTicker^False" & vbCrLf
            strContents &= "LabelPrinting^True" & vbCrLf
            strContents &= "ScreenRotate^False" & vbCrLf
            strContents &= "CatsToExclude^" & vbCrLf
            strContents &= "DACConnect^False" & vbCrLf
            strContents &= "DCSite^" & vbCrLf
            strContents &= "DCUser^" & vbCrLf
            strContents &= "DCPass^" & vbCrLf
            strContents &= "DACOffice^True" & vbCrLf
            strContents &= "CompanyWeb^False" & vbCrLf
            strContents &= "CompanySite^" & vbCrLf
            strContents &= "CompanyEmailOn^False" & vbCrLf
            strContents &= "CompanyEmail^" & vbCrLf
            strContents &= "Infobate^False" & vbCrLf
            strContents &= "InfobateSite^" & vbCrLf
            strContents &= "Classes^True" & vbCrLf
            strContents &= "EnablePrinting^True" & vbCrLf
            strContents &= "ShowPricing^True" & vbCrLf

            strContents &= " " & vbCrLf
            strContents &= "[Reasons]" & vbCrLf
            strContents &= "0^Not Set Up" & vbCrLf

            IO.File.WriteAllText(pstrPathFile, strContents)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes without creating anything. Files published by an earlier failed attempt stay in
    ''' place.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            MsgBox("User not added.")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the .PRC name from the .DAT name, sets the price type from the mode letter, and
    ''' hands off to clsSLPrice. Any error text from that class is dropped, and the caller sees only
    ''' False.
    ''' </summary>
    Private Function CreatePriceFile(ByVal pstrFile As String) As Boolean
        Try
            ' Cuts five characters: ".DAT" plus one device character. For example, "C000042A.DAT"
            ' (12 characters) becomes "C000042", then "C000042.PRC". A device text longer than one
            ' character leaves part of it in the name.
            pstrFile = pstrFile.Substring(0, pstrFile.Trim.Length - 5)
            pstrFile += ".PRC"
            Dim objPriceFile As New clsSLPrice
            ' An "S" prefix gives price type 1; anything else gives type 2.
            If pstrFile.Substring(0, 1) = "S" Then
                objPriceFile.intPriceType = 1
            Else
                objPriceFile.intPriceType = 2
            End If
            ' From "C000042.PRC" (11 characters), Substring(1, 6) gives the number "000042".
            objPriceFile.strPriceNumber = pstrFile.Substring(1, pstrFile.Trim.Length - 5)
            objPriceFile.setFileName(pstrFile)
            If Not objPriceFile.CreateAndPublish(True, True) Then
                Throw New Exception(objPriceFile.strError)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prepares a per-user folder under strDEPublishPath, clears old C*.OSH files there, and runs
    ''' the customer or salesrep export. Its value comes from the CreateDOFolder name, which is set
    ''' False first and True only at the end.
    ''' </summary>
    Private Function CreateDOFolder(ByVal pstrFile As String) As Boolean
        CreateDOFolder = False
        Try
            Dim strErrorMsg As String = ""
            Dim strMessage As String = ""
            ' For "C000042A.DAT", the folder is strDEPublishPath\C000042, the mode is "C" and the
            ' code number is Substring(1, 6) = "000042".
            Dim strPath = objSettings.strDEPublishPath & "\" & pstrFile.Substring(0, pstrFile.Trim.Length - 5)
            Dim strFileMask = "C*.OSH"
            Dim strMode = pstrFile.Substring(0, 1)
            Dim strCodeNum = pstrFile.Substring(1, pstrFile.Trim.Length - 6)
            ' An existing folder is reused as is. Otherwise it is created and noted in strMessage.
            If IO.Directory.Exists(strPath) Then
            Else
                IO.Directory.CreateDirectory(strPath)
                strMessage &= "Created folder at: " & strPath & "." & vbCrLf
            End If
            ' A delete failure, whether a False result or an exception, is only recorded so the
            ' export still runs. The recorded error then turns the result False at the end, after
            ' export and publish have already happened.
            Try
                If Not RecursiveDelete(strPath, strFileMask) Then
                    strErrorMsg &= "*** Could not delete existing files: " & strFileMask & "." & vbCrLf
                    strMessage &= "*** Could not delete existing files: " & strFileMask & "." & vbCrLf
                End If
            Catch ex As Exception
                strErrorMsg &= "*** Could not delete existing files: " & ex.Message & "." & vbCrLf
                strMessage &= "*** Could not delete existing files: " & ex.Message & "." & vbCrLf
            End Try
            ' Only "C" and "S" are valid. Any other mode letter throws after the folder has
            ' already been created.
            Select Case strMode
                Case "C"
                    If Not CreateOSFilesForCustomer(strCodeNum, strPath) Then
                        Throw New Exception("***problem Exporting files.")
                    End If
                    strMessage &= "...Files Exported." & vbCrLf
                Case "S"
                    If Not CreateOSFilesForSR(strCodeNum, strPath) Then
                        Throw New Exception("***problem Exporting files.")
                    End If
                    strMessage &= "...Files Exported." & vbCrLf
                Case Else
                    Throw New Exception("***Invalid Mode")
            End Select
            If strErrorMsg.Trim.Length > 0 Then
                Throw New Exception(strErrorMsg)
            End If
            CreateDOFolder = True
        Catch ex As Exception
            MsgBox(ex.Message)
            CreateDOFolder = False
        End Try
    End Function

    ''' <summary>
    ''' Loads the customers for a salesrep and writes one order-sheet CSV per customer. It then
    ''' writes a text report as S&lt;number&gt;.DOR, zips the C*.OSH files and publishes them.
    ''' Per-step failures only add text to the report. Only an exception returns False.
    ''' </summary>
    Private Function CreateOSFilesForSR(ByVal pstrSRNum As String, ByVal pstrPath As String) As Boolean
        Dim strResult = ""
        Dim strError = ""
        Dim objOS As New clsDEOrderSheet
        Dim tblDO As New DataTable
        Dim tblOS As New DataTable
        Dim strCustNum = ""
        Dim strSubject As String = ""
        Dim strFileMask As String = "C*.OSH"
        Try
            ' Fills tblDO with the rows for this salesrep. Each row's CustNum drives one export.
            objOS.LoadCustNumFromDB(tblDO, pstrSRNum)
            For i = 0 To tblDO.Rows.Count - 1
                strCustNum = tblDO.Rows(i).Item("CustNum")
                ' For a CustNum of "42", the file name is "C000042.OSH".
                strSubject = "C" & strCustNum.Trim.PadLeft(6, "0") & ".OSH"
                ' A fresh object and table for each customer keep the rows from one customer out
                ' of the next.
                objOS = New clsDEOrderSheet
                tblOS = New DataTable
                strResult &= strSubject & "     "
                If Not objOS.LoadOSDataFromDB(tblOS, strCustNum) Then
                    strResult &= "*** Import Failed     "
                Else
                    ' A customer with no order-sheet rows gets no CSV, only a note in the report.
                    If tblOS.Rows.Count = 0 Then
                        strResult &= "Empty File-skipped    "
                    Else
                        strResult &= "Imported              "
                        If Not objOS.WriteToFileCSV(pstrPath, strSubject, tblOS) Then
                            strResult &= "*** Export Failed." & vbCrLf
                        Else
                            strResult &= "Exported.         " & vbCrLf
                        End If
                    End If
                End If
                tblOS = Nothing
                objOS = Nothing
            Next
            objOS = New clsDEOrderSheet
            ' The report name keeps the salesrep number unpadded. For example, "42" gives
            ' "\S42.DOR".
            Dim strFileName As String = "\S" & pstrSRNum.Trim & ".DOR"
            If Not objOS.WriteToFile(pstrPath, strFileName, strResult) Then
                strResult &= "*** Export Failed." & vbCrLf
            Else
                strResult &= "Exported.         " & vbCrLf
            End If
            objOS = Nothing
            Dim strZipFileFilter As String = "DACOFF"
            ' "\S42.DOR" becomes "S42.ZIP" with the backslash removed, so the zip lands directly
            ' in pstrPath.
            Dim strZipFileName As String = strFileName.Replace(".DOR", ".ZIP")
            strZipFileName = strZipFileName.Replace("\", "")
            Dim strZipPathFile As String = pstrPath & "\" & strZipFileName
            ' The zip collects the files matching C*.OSH in the folder. A zip failure is noted but
            ' does not stop publishing.
            If Not zipFile(strZipPathFile, pstrPath, strFileMask) Then
                strResult &= "Could zip order history files. "
            End If
            ' strSubject still holds the last customer's file name, so a publish error names that
            ' file.
            If Not objSettings.objHostServer.PublishFilesInDOSR(pstrSRNum, pstrPath, strFileMask) Then
                strError &= "could not publish files:" & strSubject & vbCrLf
                strResult &= strError
            Else
                strResult &= "Files published successfully."
            End If
            ' One message box shows the whole report, and True is returned even when imports,
            ' exports or publishing failed.
            MsgBox(strResult)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Single-customer version of CreateOSFilesForSR: one CSV, one report, one zip and one publish.
    ''' Per-step failures are reported in the message box and still return True.
    ''' </summary>
    Private Function CreateOSFilesForCustomer(ByVal pstrCustNum As String, ByVal pstrPath As String) As Boolean
        Dim strResult = ""
        Dim objOS As New clsDEOrderSheet
        Dim strCustNum = ""
        Dim tblOS As New DataTable
        Dim strSubject As String = ""
        Dim strFileMask As String = "C*.OSH"
        Try
            strCustNum = pstrCustNum
            ' pstrCustNum is already padded to six digits by the caller, so padding again leaves
            ' it unchanged.
            strSubject = "C" & strCustNum.Trim.PadLeft(6, "0") & ".OSH"
            objOS = New clsDEOrderSheet
            tblOS = New DataTable
            strResult &= strSubject & "     "
            If Not objOS.LoadOSDataFromDB(tblOS, strCustNum) Then
                strResult &= "*** Import Failed     "
            Else
                If tblOS.Rows.Count = 0 Then
                    strResult &= "Empty File            "
                    ' With no rows, everything after this is skipped: the report file, the zip and
                    ' the publish. The user still sees the message, and the function returns True.
                    GoTo ShowResult
                Else
                    strResult &= "Imported              "
                    If Not objOS.WriteToFileCSV(pstrPath, strSubject, tblOS) Then
                        strResult &= "*** Export Failed." & vbCrLf
                    Else
                        strResult &= "Exported.         " & vbCrLf
                    End If
                End If
            End If
            tblOS = Nothing
            objOS = Nothing
            objOS = New clsDEOrderSheet
            ' The report is named from the padded number, for example "\C000042.DOR". The zip name
            ' below follows from it as "C000042.ZIP".
            Dim strFileName As String = "\C" & strCustNum.Trim.PadLeft(6, "0") & ".DOR"
            If Not objOS.WriteToFile(pstrPath, strFileName, strResult) Then
                strResult &= "*** Export Failed." & vbCrLf
            Else
                strResult &= "Exported.         " & vbCrLf
            End If
            objOS = Nothing
            Dim strZipFileFilter As String = "DACOFF"
            Dim strZipFileName As String = strFileName.Replace(".DOR", ".ZIP")
            strZipFileName = strZipFileName.Replace("\", "")
            Dim strZipPathFile As String = pstrPath & "\" & strZipFileName
            If Not zipFile(strZipPathFile, pstrPath, strFileMask) Then
                strResult &= "Could zip order history files. "
            End If
            ' Publishes the C*.OSH files from this folder for the customer. A failure is only
            ' added to the report text.
            If Not objSettings.objHostServer.PublishFilesInDOCust(pstrCustNum, pstrPath, strFileMask) Then
                strResult &= "could not publish files:" & strSubject & vbCrLf
            Else
                strResult &= "Files published successfully."
            End If
' Both the normal path and the empty-data jump end here with a message box and a True result.
ShowResult:
            MsgBox(strResult)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

End Class
