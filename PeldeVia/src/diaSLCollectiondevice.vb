Imports System.IO

''' <summary>
''' Settings dialog for the load method, scanner port, device tests and clearing. Most errors are
''' kept in mstrError rather than shown.
''' </summary>
Public Class diaSLCollectionDevice

    '********************************************************************************
    ' Program:          diaSLCollectionDevice.vb
    ' Description:      Scanner settings for the set top supply ordering app
    '********************************************************************************
    ' Created:          02/11/07
    ' Revisions:
    ' 05/26/07 Change default load method to CSV based on user demo.
    ' 01/07/09 Updated port from text box.
    ' 06/18/09 Altered screen for Unitech
    '********************************************************************************

    Private mstrError As String = ""
    ''' <summary>
    ''' ReceiveData replaces this with whatever getBarcodes returns.
    ''' </summary>
    Private mclsBarCodes As clsSLBarCodes
    ''' <summary>
    ''' Stays -1 until a test or clear reads the text box. Val takes the leading number, so "3"
    ''' gives 3, "12ab" gives 12, and "COM3" or "" gives 0.
    ''' </summary>
    Private mlngCommPort As Long = -1
    ''' <summary>
    ''' True while the form is in edit mode; set only through SetButtons.
    ''' </summary>
    Private mblnChanged As Boolean = False

    ''' <summary>
    ''' This is the only handler that shows its error. The others only record it in mstrError.
    ''' </summary>
    Private Sub diaSLCollectionDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '********************************************************************************
        'Description:   Load the collection device settings.
        '
        'Parameters:    sender - Object that sent the event
        '               e - Arguments passed to the routine
        '
        'Returns:       N/A
        '
        ' Created:      02/11/07
        ' Revisions:
        '********************************************************************************

        Try
            'set the ui
            If mclsBarCodes Is Nothing Then
                ' Created here only if still Nothing. LoadUI and ReceiveData may replace it later.
                mclsBarCodes = New clsSLBarCodes
            End If
            ' This has to run before LoadUI, because LoadUI selects an index into the items added
            ' here.
            If Not mclsBarCodes.LoadScanTypesCBO(cboScanTypes) Then
                mstrError = "Could not load scan types."
            End If

            'Load the UI with data
            If Not LoadUI() Then Throw New Exception(mstrError)

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try

    End Sub
    ''' <summary>
    ''' Throws before touching any control if the settings cannot be loaded, so the controls keep
    ''' their designer defaults.
    ''' </summary>
    Private Function LoadUI() As Boolean
        '********************************************************************************
        'Description:       Load the UI with data.
        '
        'Parameters:        NA
        '
        'Returns:           True is passed, false if failure 
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************
        Try

            ' This clears any message set earlier, including "Could not load scan types." from the
            ' Load event.
            mstrError = ""

            'Load the collection device settings
            If Not gclsSLSettings.LoadCollectionDeviceSettings Then Throw New Exception(gclsSLSettings.strError)

            'Common properties
            txtCommPort.Text = gclsSLSettings.strColDevPort
            ' Assigning SelectedIndex raises cboScanTypes_SelectedIndexChanged, which fills
            ' txtFilename and calls SetButtons(True). The SetButtons(False) below must stay after
            ' this line, or the dialog opens in edit mode. A stored value below -1 or past the
            ' last item throws, and LoadUI then returns False with the groups left as the designer
            ' set them.
            cboScanTypes.SelectedIndex = gclsSLSettings.intScanType
            If mclsBarCodes Is Nothing Then mclsBarCodes = New clsSLBarCodes
            ' Replaces mstrError with the settings message after a successful load.
            mstrError = gclsSLSettings.strMessage

            'reset the buttons
            Call SetButtons(False)

            'success
            LoadUI = True

        Catch ex As Exception
            mstrError = ex.Message
            LoadUI = False
        End Try
    End Function
    ''' <summary>
    ''' Index 0 (port) and 3 (Unitech) enable the scanner groups; 1 and 2 (text and CSV file)
    ''' disable them. Passing False locks every group and leaves only Edit and Exit.
    ''' </summary>
    Private Sub SetButtons(ByVal pblnChange As Boolean)
        '********************************************************************************
        'Description:       Sets the button enabled properties on changes.
        '
        'Parameters:        pblnChange - data is changed or not
        '
        'Returns:           NA
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************
        Try

            'Keep track of the change status
            mblnChanged = pblnChange

            'set the buttons and textboxes
            If mblnChanged Then

                'enable on change
                grpMethod.Enabled = True

                ''enable based on comm types
                If cboScanTypes.SelectedIndex = 0 Then

                    'com port
                    grpScannerSettings.Enabled = True
                    grpScannerDAta.Enabled = True

                    'Unitech
                ElseIf cboScanTypes.SelectedIndex = 3 Then

                    'com port
                    grpScannerSettings.Enabled = True
                    grpScannerDAta.Enabled = True

                Else
                    'They must have selected keyboard or file do not enable these controls
                    grpScannerSettings.Enabled = False
                    grpScannerDAta.Enabled = False
                End If

                'screen buttons
                btnEdit.Enabled = False
                btnSave.Enabled = True
                btnCancel.Enabled = True
                ' The same button reads Cancel while editing and Exit otherwise. Either way it
                ' closes the dialog with a Cancel result.
                btnCancel.Text = "&Cancel"
            Else

                'disable the groups
                grpMethod.Enabled = False
                grpScannerSettings.Enabled = False
                grpScannerDAta.Enabled = False

                'screen buttons
                btnEdit.Enabled = True
                btnSave.Enabled = False
                btnCancel.Enabled = True
                btnCancel.Text = "E&xit"

            End If

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    Private Sub btnDeviceMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceMan.Click
        '********************************************************************************
        'Description:       Open the device manager.
        '
        'Parameters:        sender - the object that sent this event
        '                   e - arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************
        Dim strImageFile As String

        Try

            ' The path is fixed to C:\Windows. If the file is not there, the click does nothing
            ' and sets no message.
            strImageFile = "C:\Windows\System32\devmgmt.msc"
            If File.Exists(strImageFile) Then
                ' Opening an .msc file relies on the shell's file association to start the
                ' console.
                System.Diagnostics.Process.Start(strImageFile)
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' SaveUI(False) copies the port and scan type into gclsSLSettings without persisting them.
    ''' Cancel does not reload them, so the in-memory values keep the tested settings.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        '********************************************************************************
        'Description:       Test the collection device data.
        '
        'Parameters:        sender - The object that sent this event
        '                   e - Arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************
        Try

            'set wait cursor
            Me.Cursor = Cursors.WaitCursor

            'always save before anything is tested
            Call SaveUI(False)

            'test them
            If cboScanTypes.SelectedIndex = 3 Then '  cs1504

                ' Index 3 uses clsSLSymbol; every other index uses the generic scanner path. The
                ' button can only be clicked when grpScannerSettings is enabled, which happens
                ' only for index 0 or 3.
                Call ReceiveDataCS1504()

            Else
                ' Call My Generic Scanner
                Call ReceiveData()
            End If

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' The wait cursor is reset inside ClearData and ClearDataCS1504, not here.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        '********************************************************************************
        'Description:       Clear the collection device.
        '
        'Parameters:        sender - The object that sent this event
        '                   e - Arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************
        Try

            'set wait cursor
            Me.Cursor = Cursors.WaitCursor

            'clear them
            If cboScanTypes.SelectedIndex = 3 Then '  cs1504

                Call ClearDataCS1504()

            Else
                ' Call My Generic Scanner
                Call ClearData()
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try

    End Sub
    Private Sub ReceiveData()
        '********************************************************************************
        'Description:       Receives data from the comm device and tests it.
        '
        'Parameters:        NA
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:        04/26/07 Added port as local variable
        ' 01/07/09 Updated port from text box.
        '********************************************************************************
        Dim lngErrorNumber As Long = -1
        ' Starts at 1 to match the barcode indexes used in the loop below.
        Dim intCounter As Integer

        Try

            'set wait cursor
            Me.Cursor = Cursors.WaitCursor

            'clear the listbox
            Me.lbxCommMessages.Items.Clear()

            'get comm port for use in clear
            mlngCommPort = Val(txtCommPort.Text)

            'initializing is necessary before calling other data methods.  Note, that
            'initialize grabs the port, checks if the device is there, and releases the port.
            Me.lbxCommMessages.Items.Add(TestInitialize(CInt(mlngCommPort)))
            ' Stops before the other device calls when blnValidPort is False. The list then holds
            ' only the initialize line.
            If Not blnValidPort Then Exit Sub

            'debug mode
            Me.lbxCommMessages.Items.Add(TestDebugMode())

            'test dll version
            Me.lbxCommMessages.Items.Add(TestDLLVersion())

            'test get time
            Me.lbxCommMessages.Items.Add(TestGetTime())

            'test set time using the actual system time
            Me.lbxCommMessages.Items.Add(TestSetTime())

            'Get all the barcodes from the device
            mclsBarCodes = getBarcodes(CInt(mlngCommPort), lngErrorNumber)
            'test the barcodes
            Select Case lngErrorNumber
                ' Only codes 1 and 2 count as failures. Any other value, including 0 and the
                ' starting -1, falls through and lists the barcodes.
                Case 1
                    Beep()
                    mstrError = "Could not initialize the device at comm port " & mlngCommPort
                Case 2
                    Beep()
                    mstrError = "No data was found on the device at comm port " & mlngCommPort
                Case Else
                    'list the barcodes
                    For intCounter = 1 To mclsBarCodes.barCodes.Count
                        lbxCommMessages.Items.Add(mclsBarCodes.barCodes(intCounter).barcode & "  " & mclsBarCodes.barCodes(intCounter).readableSymbology)
                    Next

                    'successful test
                    mstrError = "Test successful."
            End Select

            'reset cursor
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub
    Private Sub ClearData()
        '********************************************************************************
        'Description:       Clear the data collection device.
        '
        'Parameters:        NA
        '
        'Returns:           N/A
        '
        '
        ' Created:          02/11/07
        ' Revisions:
        ' 01/07/09 Updated port from text box.
        '********************************************************************************
        Dim lngErroNumber As Long = -1

        Try

            'set wait cursor
            Me.Cursor = Cursors.WaitCursor

            'get comm port for use in clear
            mlngCommPort = Val(txtCommPort.Text)

            ' Call my generic scanner
            lngErroNumber = clearDevice(mlngCommPort)

            'test the error numbers
            Select Case lngErroNumber
                ' 0 is the only success code. 2 and any unknown code share the same message.
                Case 0
                    mstrError = "Data cleared successfully!"
                Case 1
                    mstrError = "Could not initialize the device at comm port " & mlngCommPort
                Case 2
                    mstrError = "Could not clear the data on the device at comm port " & mlngCommPort
                Case Else
                    mstrError = "Could not clear the data on the device at comm port " & mlngCommPort
            End Select

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub
    Private Sub ReceiveDataCS1504()
        '********************************************************************************
        'Description:       Receives data from the comm device and tests it.
        '
        'Parameters:        NA
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:        04/26/07 Added port as local variable
        ' 01/07/09 Updated port from text box.
        '********************************************************************************
        Dim lngErrorNumber As Long = -1

        Try
            Try

                'set wait cursor
                Me.Cursor = Cursors.WaitCursor

                'clear the listbox
                Me.lbxCommMessages.Items.Clear()

                'get comm port for use in clear
                mlngCommPort = Val(txtCommPort.Text)
                ' A new clsSLSymbol is made on each call, so no port state carries over between
                ' clicks.
                Dim gclsSymbol As New clsSLSymbol
                Dim response As String = ""

                ' Each call overwrites response, so it is added to the list after every step. That
                ' gives one line each for Load, OpenCom, ReadBarCode and CloseCom, in that order.
                gclsSymbol.Load(response)
                lbxCommMessages.Items.Add(response)
                ' CInt narrows the Long. A port typed beyond the Integer range, such as
                ' "99999999999", throws OverflowException, and that is caught below.
                gclsSymbol.OpenCom(CInt(mlngCommPort), response)

                lbxCommMessages.Items.Add(response)
                gclsSymbol.ReadBarCode(response)
                lbxCommMessages.Items.Add(response)
                gclsSymbol.CloseCom(response)

                lbxCommMessages.Items.Add(response)

                'reset cursor
                Me.Cursor = Cursors.Arrow
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                mstrError = ex.Message
            End Try
        Catch ex As Exception
            mstrError = ex.Message
            lbxCommMessages.Items.Add(mstrError)
        End Try
    End Sub
    Private Sub ClearDataCS1504()
        '********************************************************************************
        'Description:       Clear the data collection device.
        '
        'Parameters:        NA
        '
        'Returns:           N/A
        '
        'Created:          02/11/07
        'Revisions:
        ' 01/07/09 Updated port from text box.
        '********************************************************************************
        Dim lngErroNumber As Long = -1

        Try

            'set wait cursor
            Me.Cursor = Cursors.WaitCursor

            'get comm port for use in clear
            mlngCommPort = Val(txtCommPort.Text)

            Dim gclsSymbol As New clsSLSymbol
            Dim response As String = ""

            ' Same step order as the test: load, open the port, act, close, with each response
            ' logged right after its call.
            gclsSymbol.Load(response)
            lbxCommMessages.Items.Add(response)

            gclsSymbol.OpenCom(CInt(mlngCommPort), response)
            lbxCommMessages.Items.Add(response)

            gclsSymbol.ClearBarcodes(response)
            lbxCommMessages.Items.Add(response)

            gclsSymbol.CloseCom(response)
            lbxCommMessages.Items.Add(response)

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Every branch calls SetButtons(True), so editing is enabled whatever blnAdminMode holds.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        '********************************************************************************
        'Description:       Enables editing of the settings.
        '
        'Parameters:        sender - the object that sent this event
        '                   e - arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:        12/20/07 done
        ' 04/14/09 Altered to remove cs1504
        '********************************************************************************

        Try

            If gclsSLSettings.blnAdminMode Then
                Call SetButtons(True)
            Else
                If gclsSLSettings.blnAdminMode Then
                    Call SetButtons(True)
                Else
                    Call SetButtons(True)
                End If
            End If

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        '********************************************************************************
        'Description:       Save the UI
        '
        'Parameters:        sender - The object that sent this event
        '                   e - The arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************

        Try

            'do the save
            Call PerformSave()

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' On failure SetButtons is skipped, so the form stays in edit mode with the reason in
    ''' mstrError.
    ''' </summary>
    Private Sub PerformSave()
        '********************************************************************************
        'Description:       Handles the saving and disabling of the settings
        '
        'Parameters:        NA
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************

        Try

            'Validate the data
            If Not SaveUI(True) Then Throw New Exception(mstrError)

            'set buttons
            Call SetButtons(False)

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' With False, only the in-memory settings change. The port is stored exactly as typed, with no
    ''' check here.
    ''' </summary>
    Private Function SaveUI(ByVal pblnSaveToRegistry As Boolean) As Boolean
        '********************************************************************************
        'Description:       Save the UI
        '
        'Parameters:        pblnSaveToRegistry - persist the settings or not
        '
        'Returns:           True is passed, false if failure.
        '
        ' Created:          01/09/07
        ' Revisions:
        '********************************************************************************

        Try

            'equip
            gclsSLSettings.strColDevPort = txtCommPort.Text
            gclsSLSettings.intScanType = cboScanTypes.SelectedIndex

            'save the data
            If pblnSaveToRegistry Then
                ' The settings error is rethrown so the catch below stores it in mstrError and
                ' returns False.
                If Not gclsSLSettings.SaveCollectionDeviceSettings Then Throw New Exception(gclsSLSettings.strError)
            End If

            'success
            SaveUI = True

        Catch ex As Exception
            mstrError = ex.Message
            SaveUI = False
        End Try
    End Function
    ''' <summary>
    ''' Close runs with DialogResult set to Cancel even after a save, so the caller cannot tell from
    ''' the result whether settings were saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '********************************************************************************
        'Description:       Cancel the changes and close the screen.
        '
        'Parameters:        sender - the object that sent this event
        '                   e - arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/11/07
        ' Revisions:
        '********************************************************************************

        Try

            'exit
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' This also fires when LoadUI selects the stored index, so every selection change, including
    ''' that one, puts the form into edit mode.
    ''' </summary>
    Private Sub cboScanTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboScanTypes.SelectedIndexChanged
        '********************************************************************************
        'Description:       Set the filename.
        '
        'Parameters:        sender - The object that sent this event
        '                   e - The arguments passed to the routine
        '
        'Returns:           N/A
        '
        ' Created:          02/12/07
        ' Revisions:
        '********************************************************************************

        Try

            Select Case cboScanTypes.SelectedIndex
                Case 1
                    ' Only the text (1) and CSV (2) methods show a file path; every other method
                    ' blanks it.
                    txtFilename.Text = gclsSLSettings.strPathFileLoadText
                Case 2
                    txtFilename.Text = gclsSLSettings.strPathFileLoadCSV
                Case Else
                    txtFilename.Text = ""
            End Select

            'set save buttons
            Call SetButtons(True)

        Catch ex As Exception
            mstrError = ex.Message
        End Try
    End Sub
End Class
