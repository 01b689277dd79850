''' <summary>
''' Builds a remote order from a customer and a list of item lines, entered by typing or read as
''' barcodes from a scanner device, a text file or a CSV file. DialogLoad creates the order object,
''' loads the item catalogue only when it is empty, and shows the form modally. Typing a customer
''' number fills the address fields. Scanned codes are walked in order: an item code may be followed
''' by one U code for the unit and then any number of Q codes, whose values are summed into the
''' quantity. Typed lines go from the item box to the quantity box and then to AddItemLine, and both
''' paths feed mobjSelItems, whose table the grid shows. Most failures are caught and left in
''' strError instead of being raised.
''' </summary>
Public Class diaSLRemoteOrder

#Region "Declarations"
    'These variables are private to this form
    Private mobjRO As clsSLRemoteOrder
    ''' <summary>
    ''' Item catalogue used to look up typed item numbers. LoadUI fills it once, and it is kept
    ''' across later loads of the form.
    ''' </summary>
    Private mobjItems As clsSLItems
    Private mstrError As String = ""
    ''' <summary>
    ''' Codes from the most recent scanner or file read. They are indexed from 1 to barCodes.Count,
    ''' and ProcessScanCodes reads them in that order.
    ''' </summary>
    Private mclsBarCodes As clsSLBarCodes
    ''' <summary>
    ''' Lines selected for the order. The field is created on first use by a scan or a typed line,
    ''' and its dtItems table is bound to the grid.
    ''' </summary>
    Private mobjSelItems As clsSLSelItems
    Private mblnLoading As Boolean = True
    Private mblnChanged As Boolean = False
    ''' <summary>
    ''' Set after a successful direct-device read and reset by a successful device clear, so a
    ''' second read without clearing prompts the user first.
    ''' </summary>
    Private mblnAlreadyLoaded As Boolean = False
    ''' <summary>
    ''' Item found for the text in txtItemNo. GetItemDetails replaces it on each lookup, and
    ''' AddItemLine reads it. When it is Nothing, AddItemLine asks the user to select an item first.
    ''' </summary>
    Private mobjItem As clsSLItem
    Private mstrSelItemNo As String
#End Region

#Region "Variables/Properties"

    ''' <summary>
    ''' Last message left by a handler. It is usually an error, but Clear also stores its success
    ''' text here, so it is not only set on failure.
    ''' </summary>
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property


#End Region


#Region "Screen"
    ''' <summary>
    ''' Returns True once the modal dialog has closed, whatever DialogResult it closed with. It
    ''' returns False only if setup or showing the form throws. The order object is reused if it
    ''' already exists.
    ''' </summary>
    Public Function DialogLoad() As Boolean
        Try

            If mobjRO Is Nothing Then mobjRO = New clsSLRemoteOrder

            LoadUI()

            Me.ShowDialog()
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' The catalogue is loaded only when it holds no items, so showing the form again does not
    ''' reload it. A load failure shows a message, but the method still returns True.
    ''' </summary>
    Private Function LoadUI() As Boolean
        Try
            If mobjItems Is Nothing Then
                mobjItems = New clsSLItems
            End If

            If mobjItems.intCount = 0 Then
                If Not mobjItems.LoadItems Then
                    MsgBox("Problem loading Items: " & mobjItems.strError)
                End If
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the customer's fields into the form. The state combos hold entries of the form
    ''' "name-OID", and each state is matched by the text after the first hyphen.
    ''' </summary>
    Private Function RefreshUI() As Boolean

        Try

            'customer info
            txtCustNum.Text = mobjRO.objCustomer.strNum
            txtCustName.Text = mobjRO.objCustomer.strName
            txtCustPhone.Text = mobjRO.objCustomer.strPhoneNum

            txtShipToAddr1.Text = mobjRO.objCustomer.strShipToAddressLine1
            txtShipToAddr2.Text = mobjRO.objCustomer.strShipToAddressLine2
            txtShipToCity.Text = mobjRO.objCustomer.strShipToCity
            Dim intCtr As Integer
            Dim intRows As Integer
            Dim strTemp As String
            Try
                strTemp = ""
                For intRows = 0 To cboShipToState.Items.Count - 1
                    strTemp = cboShipToState.Items(intRows)
                    ' For an entry "XX-12", Split gives "12", and the entry is selected when the
                    ' customer's ship-to state OID is 12. An entry without a hyphen makes index 1
                    ' throw, which lands in the catch below and clears the selection.
                    If mobjRO.objCustomer.intShipToStateOID = strTemp.Split("-")(1) Then
                        cboShipToState.SelectedIndex = intRows
                        Exit For
                    End If
                Next
            Catch ex As Exception
                cboShipToState.SelectedIndex = -1
            End Try

            txtShipToZip.Text = mobjRO.objCustomer.strShipToZipCode

            txtBillToAddr1.Text = mobjRO.objCustomer.strBillToAddressLine1
            txtBillToAddr2.Text = mobjRO.objCustomer.strBillToAddressLine2
            txtBillToCity.Text = mobjRO.objCustomer.strBillToCity
            Try
                strTemp = ""
                For intCtr = 0 To cboBillToState.Items.Count - 1
                    strTemp = cboBillToState.Items(intCtr)
                    ' The bill-to state is matched the same way as the ship-to state, but the loop
                    ' uses its own counter.
                    If mobjRO.objCustomer.intBillToStateOID = strTemp.Split("-")(1) Then
                        cboBillToState.SelectedIndex = intCtr
                        Exit For
                    End If
                Next
            Catch ex As Exception
                cboBillToState.SelectedIndex = -1
            End Try

            txtBillToZip.Text = mobjRO.objCustomer.strBillToZipCode

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function
#Region "Customer"

    ''' <summary>
    ''' Reloads the customer from the trimmed number when the box loses focus. The form is refreshed
    ''' only when the load succeeds. Otherwise the fields keep their previous values and any
    ''' exception text goes to mstrError.
    ''' </summary>
    Private Sub txtCustNum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNum.LostFocus

        Try
            If mobjRO.objCustomer.LoadCustomerByNumber(txtCustNum.Text.Trim) Then
                RefreshUI()
            End If
        Catch ex As Exception
            mstrError = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Copies the ship-to address into the bill-to fields. The state is copied by selecting the
    ''' same combo item, so it relies on both state lists holding equal entries.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try

            txtBillToAddr1.Text = txtShipToAddr1.Text
            txtBillToAddr2.Text = txtShipToAddr2.Text
            txtBillToCity.Text = txtShipToCity.Text
            cboBillToState.SelectedItem = cboShipToState.SelectedItem
            txtBillToZip.Text = txtShipToZip.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Closes with OK only when CreateNewRemoteOrder reports success. A failure is thrown into this
    ''' method's own catch so the user sees the message and the form stays open.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Try

            If CreateNewRemoteOrder() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Throw New Exception("Could not create remote order.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function CreateNewRemoteOrder() As Boolean
        Try

            Dim strKey As String = ""

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes the form and returns Cancel to the caller of ShowDialog.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

#Region "Scanner"

    ''' <summary>
    ''' Dispatches on the configured scan type: 0 is the device on a serial port, 1 is a text file
    ''' and 2 is a CSV file. Failures are only stored in mstrError, and the cursor is restored on
    ''' both paths.
    ''' </summary>
    Private Sub btnScannerClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScannerClear.Click
        Try
            Cursor = Cursors.WaitCursor
            Select Case gclsSLSettings.intScanType
                Case 0
                    If Not Clear() Then
                        Throw New Exception(mstrError)
                    Else
                        'the scanner has been cleared so it must be relaoded
                        mblnAlreadyLoaded = False
                    End If
                Case 1
                    If Not ClearDataViaText() Then
                        Throw New Exception(mstrError)
                    End If

                Case 2
                    If Not ClearDataViaCSV() Then
                        Throw New Exception(mstrError)
                    End If
                Case Else
                    Throw New Exception("Scanner type not available.")
            End Select

            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Clears the device on the configured port. Val reads the leading digits of the port setting,
    ''' so "3" gives 3, and text that does not start with a digit gives 0.
    ''' </summary>
    Private Function Clear() As Boolean

        Try

            Dim lngPort As Long = Val(gclsSLSettings.strColDevPort)
            Dim lngRet As Long = -1


            lngRet = modSLOpticon.clearDevice(lngPort)


            Select Case lngRet
                Case 0
                    mstrError = "Data clear successfully!"
                Case 1
                    mstrError = "Could not initialize the device at comm port " & lngPort
                Case 2
                    mstrError = "Could not clear the data on the device at comm port " & lngPort

                Case Else
                    mstrError = "Could not clear the data on the device at comm port " & lngPort
            End Select

            ' Returns True only when the device reports a successful clear. The mstrError text
            ' describes the outcome.
            Return lngRet = 0
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Clearing a text source means deleting the load file. File.Delete does not throw when the
    ''' file is absent, so a missing file counts as success. Any other delete error is replaced by a
    ''' message that names the path.
    ''' </summary>
    Private Function ClearDataViaText() As Boolean

        Try

            Dim lngRet As Long = -1
            Dim strPath As String
            Dim intAns As Integer
            Dim strLines() As String

            strPath = gclsSLSettings.strPathFileLoadText

            Try
                System.IO.File.Delete(strPath)
            Catch FNFEx As Exception
                Throw New Exception("Could not delete file " & strPath)
            End Try

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same as ClearDataViaText, but for the CSV load file path.
    ''' </summary>
    Private Function ClearDataViaCSV() As Boolean

        Try

            Dim lngRet As Long = -1
            Dim strPath As String
            Dim intAns As Integer
            Dim strLines() As String

            strPath = gclsSLSettings.strPathFileLoadCSV

            Try
                System.IO.File.Delete(strPath)
            Catch FNFEx As Exception
                Throw New Exception("Could not delete file " & strPath)
            End Try

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads codes from the configured source and turns them into order lines. Only device mode,
    ''' type 0, tracks earlier reads: after a successful read it asks before reading again, and only
    ''' a Yes answer reads. No and Cancel leave the lines as they are.
    ''' </summary>
    Private Sub btnScannerDump_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScannerDump.Click
        Try
            Cursor = Cursors.WaitCursor
            If Not mblnLoading Then mblnChanged = True

            Select Case gclsSLSettings.intScanType
                Case 0
                    If mblnAlreadyLoaded Then
                        If MsgBox("Items have already been loaded, would you like to load these items again?", MsgBoxStyle.YesNoCancel, "CALRODOR Express - Load Items Again?") = MsgBoxResult.Yes Then
                            If Not ReceiveData() Then
                                Throw New Exception(mstrError)
                            End If
                            mblnAlreadyLoaded = True
                        End If
                    Else
                        If Not ReceiveData() Then
                            Throw New Exception(mstrError)
                        End If
                        mblnAlreadyLoaded = True
                    End If
                Case 1
                    If Not ReceiveDataViaText() Then
                        Throw New Exception(mstrError)
                    End If

                Case 2
                    If Not ReceiveDataViaCSV() Then
                        Throw New Exception(mstrError)
                    End If
                Case Else
                    Throw New Exception("Scanner type not available.")
            End Select

            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Reads barcodes from the device. Return code 0 means data arrived, 1 means the device was not
    ''' found, 2 means it holds no data, and any other value is a lost connection. Each failure
    ''' shows a message box and throws, so the method returns False with the reason in mstrError,
    ''' and the grid is refreshed only on success.
    ''' </summary>
    Private Function ReceiveData() As Boolean

        Try

            Dim lngRet As Long = -1
            Dim lngPort As Long

            lngPort = Val(gclsSLSettings.strColDevPort)

            mclsBarCodes = modSLOpticon.getBarcodes(lngPort, lngRet)


            Select Case lngRet
                Case 0
                    'Process the barcodes
                    If Not ProcessScanCodes() Then
                        MsgBox("Could not process all scancodes. Item lines were not created. ", MsgBoxStyle.Exclamation, "Scancodes Invalid")
                        Throw New Exception("Could not process scancode, no item lines were created. " & mstrError)
                    Else
                        mstrError = "Receive complete."
                    End If
                Case 1
                    MsgBox("The scanner could not be found at port " & lngPort & ".  Please verify that the scanner is connected correctly. ", MsgBoxStyle.Exclamation, "Scanner NOT Connected")
                    Throw New Exception("The scanner cannot be found at port " & lngPort & ".")

                Case 2
                    MsgBox("There is no data on the scanner. ", MsgBoxStyle.Exclamation, "No Data on Scanner")
                    Throw New Exception("There is no data on the scanner. ")
                Case Else
                    MsgBox("Problem with scanner, restart and try again. ", MsgBoxStyle.Exclamation, "Lost Connection")
                    Throw New Exception("Problem with scanner, restart and try again. (" & lngPort & ")")
            End Select
            RefreshGrid()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same flow as ReceiveData, but the codes come from the configured text file. The full path is
    ''' split into directory and file name for the reader. Code 1 means the file was not found and
    ''' code 2 means it was empty.
    ''' </summary>
    Private Function ReceiveDataViaText() As Boolean

        Try

            Dim lngRet As Long = -1
            Dim strPath As String
            Dim strFile As String
            Dim intAns As Integer
            Dim strLines() As String

            strPath = System.IO.Path.GetDirectoryName(gclsSLSettings.strPathFileLoadText)
            strFile = System.IO.Path.GetFileName(gclsSLSettings.strPathFileLoadText)

            mclsBarCodes = modSLTextfile.getBarcodesViaText(strPath, strFile, lngRet)

            Select Case lngRet
                Case 0
                    'Process the barcodes
                    If Not ProcessScanCodes() Then
                        MsgBox("Could not process all scancodes. Item lines were not created. ", MsgBoxStyle.Exclamation, "Scancodes Invalid")
                        Throw New Exception("Could not process scancode, no item lines were created. " & mstrError)
                    End If
                Case 1
                    MsgBox("The text file could not be found at " & strPath & "\" & strFile & ".  Please verify that the file exists. ", MsgBoxStyle.Exclamation, "File NOT Found")
                    Throw New Exception("The text file could not be found at " & strPath & "\" & strFile & ".")

                Case 2
                    MsgBox("There is no data in the file. ", MsgBoxStyle.Exclamation, "No Data in file")
                    Throw New Exception("There is no data in the file. ")
                Case Else
                    MsgBox("Problem with file, restart and try again. ", MsgBoxStyle.Exclamation, "Lost Connection")
                    Throw New Exception("Problem with file, restart and try again. (" & strPath & "\" & strFile & ")")
            End Select
            RefreshGrid()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same flow as ReceiveDataViaText, but for the configured CSV file.
    ''' </summary>
    Private Function ReceiveDataViaCSV() As Boolean

        Try

            Dim lngRet As Long = -1
            Dim strPath As String
            Dim strFile As String
            Dim intAns As Integer
            Dim strLines() As String

            strPath = System.IO.Path.GetDirectoryName(gclsSLSettings.strPathFileLoadCSV)
            strFile = System.IO.Path.GetFileName(gclsSLSettings.strPathFileLoadCSV)

            mclsBarCodes = modSLTextfile.getBarcodesViaCSV(strPath, strFile, lngRet)

            Select Case lngRet
                Case 0
                    'Process the barcodes
                    If Not ProcessScanCodes() Then
                        MsgBox("Could not process all scancodes. Item lines were not created. ", MsgBoxStyle.Exclamation, "Scancodes Invalid")
                        Throw New Exception("Could not process scancode, no item lines were created. " & mstrError)
                    End If
                Case 1
                    MsgBox("The CSV file could not be found at " & strPath & "\" & strFile & ".  Please verify that the file exists. ", MsgBoxStyle.Exclamation, "File NOT Found")
                    Throw New Exception("The CSV file could not be found at " & strPath & "\" & strFile & ".")

                Case 2
                    MsgBox("There is no data in the CSV file. ", MsgBoxStyle.Exclamation, "No Data in file")
                    Throw New Exception("There is no data in the file. ")
                Case Else
                    MsgBox("Problem with CSV file, restart and try again. ", MsgBoxStyle.Exclamation, "Lost Connection")
                    Throw New Exception("Problem with file, restart and try again. (" & strPath & "\" & strFile & ")")
            End Select
            RefreshGrid()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Turns the read codes into lines. The loop counter i is passed ByRef to the Determine
    ''' functions, which move it past the U and Q codes they use, so those codes are not treated as
    ''' items on the next pass. Example with codes A, U2, Q3, Q4, B, Q1: A gets unit 2 and quantity
    ''' 7, and i ends at 4. B then gets unit 0 and quantity 1, and i ends at 6.
    ''' </summary>
    Private Function ProcessScanCodes() As Boolean
        Try
            Dim strHolder As String = ""
            Dim strBarCode As String = ""
            Dim strSymbology As String = ""
            Dim strItemNo As String = ""
            Dim blnFoundItem As Boolean = False
            Dim clsItem As New clsSLItem
            Dim clsSelItem As New clsSLSelItem
            Dim clsLine As New clsSLRemoteOrderLine
            Dim intItemUnit As Integer = 0
            Dim intItemQty As Integer = 0
            Dim i As Integer

            strHolder &= "Barcodes to Process: " & mclsBarCodes.barCodes.Count & vbNewLine
            If mobjSelItems Is Nothing Then mobjSelItems = New clsSLSelItems

            For i = 1 To mclsBarCodes.barCodes.Count
                strBarCode = mclsBarCodes.barCodes(i).barcode
                strSymbology = mclsBarCodes.barCodes(i).readableSymbology
                strHolder &= "***Barcode: " & strBarCode & "::" & strSymbology & vbNewLine

                ' For an item, the unit must be read before the quantity, because the U code must
                ' sit right after the item and the Q codes are searched after any U code. With A,
                ' Q3, U2, A gets unit 0 and quantity 3, and U2 is then skipped as a non-item.
                blnFoundItem = DetermineScannedItem(i)
                If blnFoundItem Then
                    ' The barcode text itself is used as the item number for the lookup.
                    strItemNo = strBarCode
                    intItemUnit = DetermineScannedUnit(i)
                    intItemQty = DetermineScannedQty(i)
                    clsLine = New clsSLRemoteOrderLine
                    ' The line goes to the selected lines that the grid shows. A code that does not
                    ' load as an item is dropped silently. The loop still returns True.
                    If clsLine.LoadItemByNumber(strItemNo) Then
                        mobjSelItems.Add(clsLine.objItem, intItemUnit, intItemQty)
                    End If
                End If
            Next


            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decides whether a code is an item. A Code 39 code whose first character is Q or U is a
    ''' modifier, and every other code is an item, including a Q or U code in another symbology. An
    ''' exception returns False, so that code is skipped.
    ''' </summary>
    Private Function DetermineScannedItem(ByRef pintIndex As Integer) As Boolean
        Try
            Dim strBarCode As String = ""
            Dim strSymbology As String = ""
            Dim strSymbolCode As String = ""

            Dim blnFoundItem As Boolean = False

            strBarCode = mclsBarCodes.barCodes(pintIndex).barcode
            strSymbology = mclsBarCodes.barCodes(pintIndex).readableSymbology

            Select Case strSymbology.ToUpper
                Case "CODE 39"
                    strSymbolCode = strBarCode.Substring(0, 1)
                    Select Case strSymbolCode
                        Case "Q"    'qty
                            Return False
                        Case "U"    'unit
                            Return False
                        Case Else
                            Return True
                    End Select
                Case Else
                    Return True
            End Select
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks only at the code right after the item. If it is a Code 39 code starting with U, the
    ''' rest is read with Val as the unit, so "U2" gives 2, and the index moves onto it. Otherwise
    ''' the result is 0 and the index is unchanged.
    ''' </summary>
    Private Function DetermineScannedUnit(ByRef pintIndex As Integer) As Integer
        Try
            Dim strBarCode As String = ""
            Dim strSymbology As String = ""

            Dim intUnitQty As Integer = 0
            Dim intNewIndex As Integer

            intNewIndex = pintIndex + 1

            strBarCode = mclsBarCodes.barCodes(intNewIndex).barcode
            strSymbology = mclsBarCodes.barCodes(intNewIndex).readableSymbology

            Select Case strSymbology.ToUpper
                Case "CODE 39"

                    If strBarCode.Substring(0, 1) = "U" Then
                        intUnitQty = Val(strBarCode.Substring(1, strBarCode.Length - 1))
                        pintIndex = intNewIndex
                    End If

            End Select
            Return intUnitQty
        Catch ex As Exception
            mstrError = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums every Code 39 Q code that follows, until a code of another kind or the end of the list
    ''' is reached. "Q2" then "Q10" gives 12, and the index moves to the last Q code read.
    ''' </summary>
    Private Function DetermineScannedQty(ByRef pintIndex As Integer) As Integer
        Try
            Dim strBarCode As String = ""
            Dim strSymbology As String = ""

            Dim intUnitQty As Integer = 0
            Dim intNewIndex As Integer

            intNewIndex = pintIndex

            Do
                intNewIndex += 1

                If intNewIndex <= mclsBarCodes.barCodes.Count Then
                    strBarCode = mclsBarCodes.barCodes(intNewIndex).barcode
                    strSymbology = mclsBarCodes.barCodes(intNewIndex).readableSymbology

                    Select Case strSymbology.ToUpper
                        Case "CODE 39"

                            If strBarCode.Substring(0, 1) = "Q" Then
                                intUnitQty += Val(strBarCode.Substring(1, strBarCode.Length - 1))
                                pintIndex = intNewIndex
                            Else
                                ' When no Q code follows the item, the quantity defaults to 1.
                                If intUnitQty = 0 Then
                                    intUnitQty = 1
                                End If
                                Exit Do
                            End If
                        Case Else
                            If intUnitQty = 0 Then
                                intUnitQty = 1
                            End If
                            Exit Do
                    End Select

                Else
                    ' The end of the list also stops the scan, with the same default of 1.
                    If intUnitQty = 0 Then
                        intUnitQty = 1
                    End If
                    Exit Do
                End If

            Loop

            Return intUnitQty
        Catch ex As Exception
            mstrError = ex.Message
            ' An exception also gives a quantity of 1, so the line is still added.
            Return 1
        End Try
    End Function
#End Region

#Region "Fire Line Entry"
#Region "Fire Line Entry-Item"
    ''' <summary>
    ''' Enter in the item box moves to the quantity and selects its text, so the digits typed next
    ''' replace the old quantity.
    ''' </summary>
    Private Sub txtItemNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemNo.KeyDown
        Try
            Dim strItemNum As String = txtItemNo.Text.Trim
            Dim strQty As String = txtQty.Text

            Select Case e.KeyCode
                Case Keys.Enter
                    txtQty.Focus()
                    txtQty.Select(0, strQty.Length)

            End Select
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the item box. A non-empty item number is looked up, which fills the
    ''' description and the unit list. The label is set again only when the item was found as an
    ''' existing item.
    ''' </summary>
    Private Sub txtItemNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemNo.Validated
        Try
            Dim strItemNum As String = txtItemNo.Text.Trim

            txtQty.Focus()
            txtQty.Select(0, strItemNum.Length)

            If strItemNum.Length > 0 Then
                GetItemDetails()
                If mobjItem IsNot Nothing AndAlso Not mobjItem.blnNewItem Then lblItemDescription.Text = mobjItem.strName
            End If

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Only digits and Backspace are accepted, up to 15 characters. The length checked is the text
    ''' before the key, so at 15 characters another digit is refused. Enter is swallowed here
    ''' because KeyDown has already moved focus.
    ''' </summary>
    Private Sub txtItemNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemNo.KeyPress
        Try
            Dim strItemNum As String = txtItemNo.Text.Trim
            Dim strName As String = "Item/UPC Number"
            Dim intMax As Integer = 15
            Select Case e.KeyChar
                Case Microsoft.VisualBasic.ChrW(Keys.Enter)
                    e.Handled = True
                    Exit Sub
                Case Microsoft.VisualBasic.ChrW(Keys.Back)
                    Exit Sub
                Case "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c

                    If strItemNum.Length >= intMax Then
                        Beep()
                        e.Handled = True
                        mstrError = strName & " cannot be greater than " & intMax.ToString & " numbers."
                        Exit Sub
                    End If
                Case Else
                    Beep()
                    e.Handled = True
                    mstrError = "Not a valid number (" & e.KeyChar & ")"
            End Select
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the typed number as an item in warehouse "1" first. If it is not found there, it
    ''' tries the barcode lookup. In all three outcomes the unit list is rebuilt from the resulting
    ''' item object, even when that object is marked as new.
    ''' </summary>
    Private Sub GetItemDetails()
        Try
            If mobjItem Is Nothing Then mobjItem = New clsSLItem

            mobjItem = mobjItems.FindWhseItem("1", txtItemNo.Text.Trim)
            If mobjItem.blnNewItem Then
                'Check to see if the barcode is in the barcode table.
                mobjItem = mobjItems.FindViaDACLogic(txtItemNo.Text.Trim, "None")
                If mobjItem.blnNewItem Then
                    'This is a new item not yet in the item table
                    lblItemDescription.Text = "New Item Not in Item File"
                    LoadUnitCBO(mobjItem)
                Else
                    'Barcode was found
                    lblItemDescription.Text = mobjItem.strName
                    LoadUnitCBO(mobjItem)
                End If
            Else
                'Item was found
                lblItemDescription.Text = mobjItem.strName.Trim
                LoadUnitCBO(mobjItem)
            End If

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the unit choices. Entry 0 is always present and selected, and it stands for the
    ''' standard sell unit. Units 1 to 4 are added as "n-" plus their measure name when they are
    ''' sellable ("Y") and are not the standard sell unit. For example, with standard unit 2 and
    ''' units 1 and 2 sellable, the list is "0-Standard Sell" and "1-" plus unit 1's measure.
    ''' </summary>
    Private Function LoadUnitCBO(ByVal pobjItem As clsSLItem) As Boolean
        Try
            cboItemUnit.Items.Clear()

            cboItemUnit.Items.Add("0-Standard Sell")
            If pobjItem.intUnit1Sellable = "Y" Then
                If pobjItem.intStdSellUnit <> 1 Then
                    cboItemUnit.Items.Add("1-" & pobjItem.strUnit1UM)
                End If
            End If

            If pobjItem.intUnit2Sellable = "Y" Then
                If pobjItem.intStdSellUnit <> 2 Then
                    cboItemUnit.Items.Add("2-" & pobjItem.strUnit2UM)
                End If
            End If

            If pobjItem.intUnit3Sellable = "Y" Then
                If pobjItem.intStdSellUnit <> 3 Then
                    cboItemUnit.Items.Add("3-" & pobjItem.strUnit3UM)
                End If
            End If

            If pobjItem.intUnit4Sellable = "Y" Then
                If pobjItem.intStdSellUnit <> 4 Then
                    cboItemUnit.Items.Add("4-" & pobjItem.strUnit4UM)
                End If
            End If

            cboItemUnit.SelectedIndex = 0
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function LoadUnitCBO() As Boolean
        Try


            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "Fire Line Entry-Qty"

    ''' <summary>
    ''' Enter with a quantity adds the line and returns to the item box for the next entry. A zero
    ''' quantity beeps and reselects the text instead. An empty box does nothing.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        Try
            Dim strItemNum As String = txtItemNo.Text
            Dim strQty As String = txtQty.Text.Trim

            If Not mblnLoading Then mblnChanged = True

            Select Case e.KeyCode
                Case Keys.Enter
                    If strQty.Length > 0 Then
                        If Val(strQty) = 0 Then
                            Beep()
                            txtQty.Focus()
                            txtQty.Select(0, strQty.Length)
                        Else
                            ' AddItemLine empties txtQty before focus leaves it on its normal
                            ' paths, so the Validated handler that follows finds no quantity and
                            ' does not add the line a second time.
                            AddItemLine()
                            txtItemNo.Focus()
                            txtItemNo.Select(0, strItemNum.Length)
                        End If
                        Exit Sub
                    End If
                Case Else
                    mstrError = CType(e.KeyCode, String)
            End Select


        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Only digits and Backspace are accepted, up to 3 characters, so a typed quantity is at most
    ''' 999. A longer entry beeps and is refused.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        Try
            Dim strQty As String = txtQty.Text.Trim
            Dim strName As String = "Quantity"
            Dim intMax As Integer = 3
            Select Case e.KeyChar
                Case Microsoft.VisualBasic.ChrW(Keys.Enter)
                    e.Handled = True
                    Exit Sub
                Case Microsoft.VisualBasic.ChrW(Keys.Back)
                    Exit Sub
                Case "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c

                    If strQty.Length >= intMax Then
                        Beep()
                        e.Handled = True
                        Exit Sub
                    End If

                Case Else
                    Beep()
                    e.Handled = True
            End Select
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as Enter in the quantity box, for when focus leaves by Tab or a click. A
    ''' zero quantity pulls focus back to the box. Exceptions are ignored.
    ''' </summary>
    Private Sub txtQty_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.Validated
        Dim strItemNum As String = txtItemNo.Text
        Dim strQty As String = txtQty.Text.Trim

        If Not mblnLoading Then mblnChanged = True

        Try
            If strQty.Length > 0 Then
                If Val(strQty) = 0 Then
                    Beep()
                    txtQty.Focus()
                    txtQty.Select(0, strQty.Length)
                Else
                    AddItemLine()
                    txtItemNo.Focus()
                    txtItemNo.Select(0, strItemNum.Length)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "Fire Line Entry-Unit"

    Private Sub cboItemUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboItemUnit.KeyDown
        Try

            Dim strItemNum As String = txtItemNo.Text

            Select Case e.KeyCode
                Case Keys.Enter
                    ' Enter on the unit list adds the line with the typed quantity. An empty or
                    ' zero quantity beeps instead.
                    If Val(txtQty.Text.Trim) = 0 Then
                        Beep()
                        Exit Sub
                    End If
                    AddItemLine()
                    txtItemNo.Focus()
                    txtItemNo.Select(0, strItemNum.Length)
                    Exit Sub
                Case Else
                    mstrError = CType(e.KeyCode, String)
            End Select


        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Swallows Enter in the unit list, because KeyDown has already added the line.
    ''' </summary>
    Private Sub cboItemUnit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboItemUnit.KeyPress
        Try
            Select Case e.KeyChar
                Case Microsoft.VisualBasic.ChrW(Keys.Enter)
                    e.Handled = True
                    Exit Sub

            End Select
        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
#End Region

#Region "Fire Line Entry-Add Line to Grid"
    ''' <summary>
    ''' Adds the typed item to the selected lines, keyed by item number and unit. The unit is the
    ''' leading number of the combo text read by Val, so "2-" plus a measure name gives "2" and
    ''' "0-Standard Sell" gives "0". When the item has no number equal to gstrNull, the
    ''' mstrSelItemNo value is used instead.
    ''' </summary>
    Private Sub AddItemLine()
        Try
            Dim intX As Integer = 0
            Dim intQty As Integer = 0
            Dim intTotalQty As Integer = 0
            Dim strUnit As String = Val(cboItemUnit.Text)
            Dim clsSelItem As New clsSLSelItem

            If mobjSelItems Is Nothing Then mobjSelItems = New clsSLSelItems

            If mobjItem Is Nothing Then
                MsgBox("Select item first")
                Exit Sub
            End If

            If Not mobjItem.intNum.ToString = gstrNull Then
                clsSelItem = mobjSelItems.FindItemUnit(mobjItem.intNum.ToString, strUnit)
            Else
                clsSelItem = mobjSelItems.FindItemUnit(mstrSelItemNo, strUnit)
            End If

            ' A new item and unit pair is added with the typed quantity. The same item with a
            ' different unit becomes its own line.
            If clsSelItem.blnNewItem Then
                'Item does not exist, add the new record.
                intQty = Val(txtQty.Text)
                If Not mobjItem.intNum.ToString = gstrNull Then
                    mobjSelItems.Add(mobjItem, strUnit, intQty)
                Else
                    mobjSelItems.AddNew(mstrSelItemNo, strUnit, intQty)
                End If
            Else
                'Item already exists, ask if the quantity should be added to the existing quantity.

                intX = Val(clsSelItem.strQty)
                intQty = Val(txtQty.Text)
                intTotalQty = intX + intQty
                ' The prompt shows the existing quantity and the new one. Only Yes passes the
                ' typed quantity to UpdateQty.
                If MsgBox("Would you like to add " & intQty.ToString & " to the existing quantity of " & intX.ToString & "?", MsgBoxStyle.YesNo, "Item Already on the Order") = MsgBoxResult.Yes Then
                    'Update by adding the qty entered just entered to the existing qty
                    If Not mobjItem.intNum.ToString = gstrNull Then
                        mobjSelItems.UpdateQty(mobjItem.intNum.ToString, strUnit, intQty)
                    Else
                        mobjSelItems.UpdateQty(mstrSelItemNo, strUnit, intQty)
                    End If
                Else
                    ' Declining the merge empties the quantity and throws before the other fields
                    ' are cleared. The message box then shows this text and the item is left for editing.
                    txtQty.Text = ""
                    Throw New Exception("Quantity was not added to existing line.")
                End If

            End If
            ' The grid is refreshed only after the line was added or updated. RefreshGrid also
            ' clears the entry fields.
            RefreshGrid()


            txtItemNo.Text = ""
            txtQty.Text = ""
            lblItemDescription.Text = ""


        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the selected lines and sorts it by its first column in descending order.
    ''' The fixed widths are set after the auto-resize, so they override it for those columns.
    ''' </summary>
    Private Sub RefreshGrid()
        Try

            dgLines.DataSource = mobjSelItems.dtItems
            dgLines.Sort(dgLines.Columns(0), System.ComponentModel.ListSortDirection.Descending)
            dgLines.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)


            ' The column settings sit in their own Try, so a missing column name does not stop the
            ' entry fields below from being cleared.
            Try
                dgLines.Columns("Line").Width = 40
                dgLines.Columns("WhseCd").Visible = False
                dgLines.Columns("ItemNum").Width = 60
                dgLines.Columns("ItemDesc").Width = 250
                dgLines.Columns("Unit").Width = 40
                dgLines.Columns("Qty").Width = 40
                dgLines.Columns("Price").Visible = False
                dgLines.Columns("CR").Visible = False

            Catch

            End Try

            ' Clearing the entry fields and focusing the item box readies the form for the next
            ' line after a scan or a typed entry.
            txtItemNo.Text = ""
            txtQty.Text = ""
            lblItemDescription.Text = ""

            txtItemNo.Focus()

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub

#End Region
#End Region

End Class
