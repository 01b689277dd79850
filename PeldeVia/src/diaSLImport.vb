' Takes CSV files of sales, returns and inventory counts, imports them through helper objects, and
' then runs draft orders through reprice, place, pick, invoice and post. Each tab has a Load
' routine that writes instruction text and binds checked list boxes or grids to DataTables exposed
' by the helper objects. Most button handlers loop over the checked entries or grid rows, call one
' helper method per entry, write the outcome to rtbLog, and then reload the affected list or tab.
' The sales, returns and order-processing tabs share the single mobjSalesOrders field, and each of
' them replaces it with a new instance, so whichever ran last owns it. Caught exceptions are
' copied into mstrError and appended to rtbLog, and many handlers also show them in a message box.
Imports VELVEVO
Public Class diaSLImport
    'class properties
    Private mstrError As String = ""
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Every Catch block in the form overwrites this, so it holds only the most recent failure
    ''' text. The Load helpers return False on failure, and this field and rtbLog are where the
    ''' reason ends up.
    ''' </summary>
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class writes the backing field except this setter.
    ''' </summary>
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property

    'Module level class objects
    Private mobjSalesOrders As clsSLSalesOrders
    ''' <summary>
    ''' mobjSalesOrders (declared above) starts as Nothing. LoadSalesTab creates it, and
    ''' LoadReturnsTab and cboOPAction_SelectedIndexChanged each replace it. mobjRemoteOrders stays
    ''' Nothing until the first RO or return button is used, and most of those handlers replace it
    ''' with a fresh instance on every click.
    ''' </summary>
    Private mobjRemoteOrders As clsSLRemoteOrders
    ''' <summary>
    ''' Both inventory objects are created when the form is constructed. Later code only ever
    ''' assigns new instances to them, so handlers never find them set to Nothing.
    ''' </summary>
    Private mobjInvBatch As New clsSLInvBatch
    Private mobjInvSnapshot As New clsSLInvSnapshot
    ''' <summary>
    ''' Builds the tabs in a fixed order. LoadOPTab sets cboOPAction.SelectedIndex to 0, which
    ''' raises SelectedIndexChanged and replaces mobjSalesOrders with a new instance loaded with
    ''' drafts. From then on, the sales and returns lists are still bound to tables of the earlier
    ''' instances, while their button handlers call methods on the OP instance until a tab reload
    ''' replaces it again. Each loader catches its own errors, so a failing tab is logged and
    ''' loading goes on to the next one.
    ''' </summary>
    Private Sub diaSLImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Display Form
            LoadSalesTab()
            LoadReturnsTab()
            LoadOPTab()
            LoadInvTab()
            LoadInvSnapshotTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    'Button press events
    'OK button pressed
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Set result to OK and close
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    'Cancel button pressed
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        'Set result to Cancel and close
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    'Sales tab
    Private Function LoadSalesTab() As Boolean
        ' Creates a fresh mobjSalesOrders and rewrites the instruction text from scratch; the
        ' first line uses = so repeated calls don't stack the text. It then binds the four sales
        ' lists. Button handlers call this after each change so all four lists are re-read from
        ' the new instance. The four loaders run in sequence even when one fails, because each
        ' catches its own errors.
        Try
            mobjSalesOrders = New clsSLSalesOrders
            'Setup instructions
            Me.rtbSales.Text = "To import sales data from an external system into WelvaZo, use the following format. "
            Me.rtbSales.Text &= "All quotes and commas should be removed from the external data before creating the CSV file. "
            Me.rtbSales.Text &= "All customers and items should be added to WelvaZo manually before importing sales data. "
            Me.rtbSales.Text &= vbCrLf
            Me.rtbSales.Text &= "*** Filename Format: SALESYYYYMMDD.CSV" & vbCrLf
            Me.rtbSales.Text &= "*** Import Path: c:\SL" & vbCrLf
            Me.rtbSales.Text &= "*** Line should have no header info and be in the following format:" & vbCrLf
            ' The sample line gives the field order: customer number, item number, UPC, unit code
            ' and quantity, matching the descriptions that follow.
            Me.rtbSales.Text &= "999999,999999,99999999999999,0,0.00" & vbCrLf
            Me.rtbSales.Text &= vbCrLf
            Me.rtbSales.Text &= "WelvaZo Customer Number: 6 digits or less" & vbCrLf
            Me.rtbSales.Text &= "WelvaZo Item Number: 6 digits or less" & vbCrLf
            Me.rtbSales.Text &= "WelvaZo UPC: 15 digits or less, default to 0" & vbCrLf
            Me.rtbSales.Text &= "WelvaZo Unit Sold: 0-4, default to 0 for standard sell" & vbCrLf
            Me.rtbSales.Text &= "WelvaZo Qty Sold: 11 digits or less can include decimal" & vbCrLf
            Me.rtbSales.Text &= vbCrLf
            Me.rtbSales.Text &= "1. Move external file to c:\SL." & vbCrLf
            Me.rtbSales.Text &= "2. Click the 'Refresh' button and check the file to import." & vbCrLf
            Me.rtbSales.Text &= "3. Click the 'Import to ROM' button." & vbCrLf
            Me.rtbSales.Text &= "4. Fix any customer or item errors in SL before continuing!!!" & vbCrLf
            Me.rtbSales.Text &= "5. Click the 'Select All' button to select all remote orders." & vbCrLf
            Me.rtbSales.Text &= "6. Click the 'Import into SL' button to import orders into SL." & vbCrLf
            Me.rtbSales.Text &= "7. Open SL and select Order Processing, Ordering from the menu." & vbCrLf
            Me.rtbSales.Text &= "8. Highlight each order- Reprice, Save Changes and Place the order." & vbCrLf
            Me.rtbSales.Text &= "9. Pick, Invoice and Post all orders." & vbCrLf
            Me.rtbSales.Text &= "10. WAIT unit the Inventory Value screen shows 'Up-to-date'." & vbCrLf
            'Load Sales Grids
            LoadLiveSales()
            LoadRemoteOrders()
            LoadProblemCusts()
            LoadProblemItems()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Asks mobjSalesOrders for the import files and binds clbSalesImport to dtLiveSales, showing
    ''' the File column. A False result only raises a message box; the binding still happens, so the
    ''' list shows whatever dtLiveSales holds at that point. The File text shown here is what the
    ''' import and delete handlers pass back as the file name.
    ''' </summary>
    Private Function LoadLiveSales() As Boolean
        Try
            If Not mobjSalesOrders.GetLiveSales Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbSalesImport.DataSource = mobjSalesOrders.dtLiveSales
            clbSalesImport.DisplayMember = "File"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern for ROs. ObjID is the display text, and btnROImport and btnRODelete
    ''' read that text back as the ID to act on, so changing DisplayMember changes what those
    ''' handlers send.
    ''' </summary>
    Private Function LoadRemoteOrders() As Boolean
        Try
            If Not mobjSalesOrders.GetRemoteOrders() Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbROs.DataSource = mobjSalesOrders.dtRemoteOrders
            clbROs.DisplayMember = "ObjID"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists problem customers by CustNum. btnDelROI passes the displayed CustNum text to
    ''' DeleteRemoteOrderCustomer.
    ''' </summary>
    Private Function LoadProblemCusts() As Boolean
        Try
            If Not mobjSalesOrders.GetProblemCusts Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbProblemCusts.DataSource = mobjSalesOrders.dtProblemCusts
            clbProblemCusts.DisplayMember = "CustNum"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists problem items by UPC. That UPC text, not an item number, is what btnDelROI passes to
    ''' DeleteRemoteOrderItem.
    ''' </summary>
    Private Function LoadProblemItems() As Boolean
        Try
            If Not mobjSalesOrders.GetProblemItems Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbProblemItems.DataSource = mobjSalesOrders.dtProblemItems
            clbProblemItems.DisplayMember = "UPC"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reloads only the file list. The other three sales lists, their check marks and the
    ''' mobjSalesOrders instance are left as they are.
    ''' </summary>
    Private Sub btnSalesRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesRefresh.Click
        LoadLiveSales()
    End Sub
    ''' <summary>
    ''' Imports each checked file in turn. A file is passed to DeleteFile with "Saved" only when
    ''' ImportFile returns True; a file that fails is not touched and nothing is logged for it. The
    ''' whole tab is rebuilt afterwards, so the RO and problem lists are re-read too. An exception
    ''' from one file stops the loop, which leaves earlier files already handled, later ones
    ''' untouched, and the reload skipped.
    ''' </summary>
    Private Sub btnSalesImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesImport.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Move each file to the RO live tables
            For i = 0 To clbSalesImport.CheckedItems.Count - 1
                strFileName = clbSalesImport.GetItemText(clbSalesImport.CheckedItems.Item(i))
                'Verify file parses good
                If mobjSalesOrders.ImportFile(strFileName) Then
                    'If good, remove file
                    mobjSalesOrders.DeleteFile("Saved", strFileName)
                End If
            Next
            'Reload Screen
            LoadSalesTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Passes every checked file to DeleteFile with the "Deleted" tag without trying to import it,
    ''' then rebuilds the tab. The DeleteFile result is not inspected, so only an exception stops
    ''' the loop.
    ''' </summary>
    Private Sub btnSalesDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesDelete.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Delete files marked for deletes
            For i = 0 To clbSalesImport.CheckedItems.Count - 1
                strFileName = clbSalesImport.GetItemText(clbSalesImport.CheckedItems.Item(i))
                mobjSalesOrders.DeleteFile("Deleted", strFileName)
            Next
            'Reload Screen
            LoadSalesTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new clsSLRemoteOrders on each click and sets blnOrderedStatus from chkImportWithO
    ''' before the loop, so the checkbox state at click time applies to every checked RO. Each
    ''' CreateSalesOrder result is logged per ID, and a False does not stop the loop; only an
    ''' exception ends it early and skips the reload. Example: with three checked ROs where the
    ''' second fails, the log gets a problem line between two success lines, and LoadSalesTab then
    ''' re-reads the RO list.
    ''' </summary>
    Private Sub btnROImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnROImport.Click
        Try
            Dim strROID As String = ""
            Dim i As Integer
            If Not mobjRemoteOrders Is Nothing Then mobjRemoteOrders = Nothing
            mobjRemoteOrders = New clsSLRemoteOrders
            mobjRemoteOrders.blnOrderedStatus = Me.chkImportWithO.Checked
            'Import Selected ROs into Sales Orders
            For i = 0 To Me.clbROs.CheckedItems.Count - 1
                strROID = Me.clbROs.GetItemText(Me.clbROs.CheckedItems.Item(i))
                If Not mobjRemoteOrders.CreateSalesOrder(strROID) Then
                    rtbLog.Text &= "*** Problem creating SO from RO" & strROID & "." & vbCrLf
                Else
                    rtbLog.Text &= "SO created from RO" & strROID & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadSalesTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes each checked RO by its ObjID text through a fresh clsSLRemoteOrders and logs success
    ''' or failure per ID. blnOrderedStatus is not set here because only deletion is called.
    ''' </summary>
    Private Sub btnRODelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRODelete.Click
        Try
            Dim strROID As String = ""
            Dim i As Integer
            If Not mobjRemoteOrders Is Nothing Then mobjRemoteOrders = Nothing
            mobjRemoteOrders = New clsSLRemoteOrders
            'Delete Selected ROs
            For i = 0 To Me.clbROs.CheckedItems.Count - 1
                strROID = Me.clbROs.GetItemText(Me.clbROs.CheckedItems.Item(i))
                If Not mobjRemoteOrders.DeleteRemoteOrder(strROID) Then
                    rtbLog.Text &= "*** Problem deleting RO: " & strROID & "." & vbCrLf
                Else
                    rtbLog.Text &= "RO deleted: " & strROID & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadSalesTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both problem lists in one click: checked customers first, then checked items, each
    ''' logged on its own line. Either list may have nothing checked, in which case its loop runs
    ''' zero times. The tab reload afterwards re-reads both problem lists. Exceptions are only
    ''' logged, with no message box.
    ''' </summary>
    Private Sub btnDelROI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelROI.Click
        Try
            Dim strCust As String
            Dim strItem As String = ""
            Dim i As Integer, j As Integer
            If Not mobjRemoteOrders Is Nothing Then mobjRemoteOrders = Nothing
            mobjRemoteOrders = New clsSLRemoteOrders
            'Remove the checked items from the ROs
            'Delete Selected problem customers
            strCust = ""
            For i = 0 To Me.clbProblemCusts.CheckedItems.Count - 1
                strCust = Me.clbProblemCusts.GetItemText(Me.clbProblemCusts.CheckedItems.Item(i))
                If Not mobjRemoteOrders.DeleteRemoteOrderCustomer(strCust) Then
                    rtbLog.Text &= "*** Problem deleting customer: " & strCust & "." & vbCrLf
                Else
                    rtbLog.Text &= "Problem customer deleted: " & strCust & "." & vbCrLf
                End If
            Next
            'Delete selected problem items
            For j = 0 To Me.clbProblemItems.CheckedItems.Count - 1
                strItem = Me.clbProblemItems.GetItemText(Me.clbProblemItems.CheckedItems.Item(j))
                If Not mobjRemoteOrders.DeleteRemoteOrderItem(strItem) Then
                    rtbLog.Text &= "*** Problem deleting item: " & strItem & "." & vbCrLf
                Else
                    rtbLog.Text &= "Problem item deleted: " & strItem & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadSalesTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Checks every entry by index. btnROImport and btnRODelete act only on checked entries, so
    ''' this is the step the instructions ask for before importing.
    ''' </summary>
    Private Sub btnROSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnROSelectAll.Click
        Try
            Dim i As Integer
            'Loop through all RO in the clb and check the status box
            For i = 0 To Me.clbROs.Items.Count - 1
                Me.clbROs.SetItemChecked(i, True)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Unchecks every RO entry; the bound data and mobjRemoteOrders are not affected.
    ''' </summary>
    Private Sub btnROClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnROClearAll.Click
        Try
            Dim i As Integer
            'Loop through all RO in the clb and uncheck the status box
            For i = 0 To Me.clbROs.Items.Count - 1
                Me.clbROs.SetItemChecked(i, False)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    'Returns tab
    Private Function LoadReturnsTab() As Boolean
        ' Mirrors LoadSalesTab for returns and also replaces mobjSalesOrders with a new instance,
        ' so whichever of the two tab loaders ran last owns the shared object used by the sales
        ' and returns handlers. Its sample line ends in -0.00 where the sales sample has 0.00.
        Try
            mobjSalesOrders = New clsSLSalesOrders
            'Setup instructions
            Me.rtbReturns.Text = "To import sales returns from an external system into WelvaZo, use the following format. "
            Me.rtbReturns.Text &= "All quotes and commas should be removed from the external data before creating the CSV file. "
            Me.rtbReturns.Text &= "All customers and items should be added to WelvaZo manually before importing sales returns. "
            Me.rtbReturns.Text &= vbCrLf
            Me.rtbReturns.Text &= "*** Filename Format: RETURNSYYYYMMDD.CSV" & vbCrLf
            Me.rtbReturns.Text &= "*** Import Path: c:\SL" & vbCrLf
            Me.rtbReturns.Text &= "*** Line should have no header info and be in the following format:" & vbCrLf
            Me.rtbReturns.Text &= "999999,999999,99999999999999,0,-0.00" & vbCrLf
            Me.rtbReturns.Text &= vbCrLf
            Me.rtbReturns.Text &= "WelvaZo Customer Number: 6 digits or less" & vbCrLf
            Me.rtbReturns.Text &= "WelvaZo Item Number: 6 digits or less" & vbCrLf
            Me.rtbReturns.Text &= "WelvaZo UPC: 15 digits or less, default to 0" & vbCrLf
            Me.rtbReturns.Text &= "WelvaZo Unit Returned: 0-4, default to 0 for standard sell" & vbCrLf
            Me.rtbReturns.Text &= "WelvaZo Qty Returned: 11 digits or less can include decimal" & vbCrLf
            Me.rtbReturns.Text &= vbCrLf
            Me.rtbReturns.Text &= "1. Move external file to c:\SL." & vbCrLf
            Me.rtbReturns.Text &= "2. Click the 'Refresh' button and check the file to import." & vbCrLf
            Me.rtbReturns.Text &= "3. Click the 'Import to ROM' button." & vbCrLf
            Me.rtbReturns.Text &= "4. Fix and customer or item errors in SL before continuing!!!" & vbCrLf
            Me.rtbReturns.Text &= "5. Click the 'Select All' button to select all remote credits." & vbCrLf
            Me.rtbReturns.Text &= "6. Click the 'Import into SL' button to import the selected credits." & vbCrLf
            Me.rtbReturns.Text &= "7. Open SL and select Order Processing, Ordering from the menu." & vbCrLf
            Me.rtbReturns.Text &= "8. Highlight each credit- Reprice, Save Changes and Place the order." & vbCrLf
            Me.rtbReturns.Text &= "9. Print and Post all credits." & vbCrLf
            Me.rtbReturns.Text &= "10. WAIT unit the Inventory Value screen shows 'Up-to-date'." & vbCrLf
            'Load Returns Grids
            LoadLiveReturns()
            LoadRemoteReturns()
            LoadProblemRetCusts()
            LoadProblemRetItems()

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Binds clbReturnsFile to dtLiveReturns, showing File. On a False result the error is shown,
    ''' but the list is still bound.
    ''' </summary>
    Private Function LoadLiveReturns() As Boolean
        Try
            If Not mobjSalesOrders.GetLiveReturns Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbReturnsFile.DataSource = mobjSalesOrders.dtLiveReturns
            clbReturnsFile.DisplayMember = "File"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists remote returns by ObjID. btnRetImportToSL and btnRetDelRemoteReturn read that text
    ''' back as the ID.
    ''' </summary>
    Private Function LoadRemoteReturns() As Boolean
        Try
            If Not mobjSalesOrders.GetRemoteReturns() Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbRemoteReturns.DataSource = mobjSalesOrders.dtRemoteReturns
            clbRemoteReturns.DisplayMember = "ObjID"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills clbProbRetCusts from dtProblemRetCusts, showing the CustNum column.
    ''' </summary>
    Private Function LoadProblemRetCusts() As Boolean
        Try
            If Not mobjSalesOrders.GetProblemRetCusts Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbProbRetCusts.DataSource = mobjSalesOrders.dtProblemRetCusts
            clbProbRetCusts.DisplayMember = "CustNum"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists problem return items by UPC. btnRetDelProbItems sends the checked UPC text to
    ''' DeleteRemoteOrderItem, the same method the sales tab uses.
    ''' </summary>
    Private Function LoadProblemRetItems() As Boolean
        Try
            If Not mobjSalesOrders.GetProblemRetItems Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbProbRetItems.DataSource = mobjSalesOrders.dtProblemRetItems
            clbProbRetItems.DisplayMember = "UPC"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Refreshes only the returns file list, leaving the other return lists and mobjSalesOrders as
    ''' they are.
    ''' </summary>
    Private Sub btnReturnsRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnsRefresh.Click
        LoadLiveReturns()
    End Sub
    ''' <summary>
    ''' Follows the same flow as btnSalesImport but calls ImportRetFile. A file that imports is
    ''' passed to DeleteFile with "Saved", a file that fails is left alone with no log line, and at
    ''' the end the returns tab is rebuilt, which replaces mobjSalesOrders.
    ''' </summary>
    Private Sub btnRetImportToROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetImportToROM.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Move each file to the RO live tables
            For i = 0 To clbReturnsFile.CheckedItems.Count - 1
                strFileName = clbReturnsFile.GetItemText(clbReturnsFile.CheckedItems.Item(i))
                'Verify file parses good
                If mobjSalesOrders.ImportRetFile(strFileName) Then
                    'If good, remove file
                    mobjSalesOrders.DeleteFile("Saved", strFileName)
                End If
            Next
            'Reload Screen
            LoadReturnsTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Sends every checked returns file to DeleteFile with "Deleted" without importing it, then
    ''' rebuilds the returns tab.
    ''' </summary>
    Private Sub btnRetDelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetDelFile.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Delete files marked for deletes
            For i = 0 To clbReturnsFile.CheckedItems.Count - 1
                strFileName = clbReturnsFile.GetItemText(clbReturnsFile.CheckedItems.Item(i))
                mobjSalesOrders.DeleteFile("Deleted", strFileName)
            Next
            'Reload Screen
            LoadReturnsTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the checked problem return items by UPC through a new clsSLRemoteOrders and logs the
    ''' result per item. Exceptions go to the log only, with no message box.
    ''' </summary>
    Private Sub btnRetDelProbItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetDelProbItems.Click
        Dim strItem As String = ""
        Dim i As Integer
        Try
            If Not mobjRemoteOrders Is Nothing Then mobjRemoteOrders = Nothing
            mobjRemoteOrders = New clsSLRemoteOrders
            For i = 0 To Me.clbProbRetItems.CheckedItems.Count - 1
                strItem = Me.clbProbRetItems.GetItemText(Me.clbProbRetItems.CheckedItems.Item(i))
                If Not mobjRemoteOrders.DeleteRemoteOrderItem(strItem) Then
                    rtbLog.Text &= "*** Problem deleting item: " & strItem & "." & vbCrLf
                Else
                    rtbLog.Text &= "Problem item deleted: " & strItem & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadReturnsTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Checks every remote return, so that btnRetImportToSL or btnRetDelRemoteReturn then act on
    ''' all of them.
    ''' </summary>
    Private Sub btnRetSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetSelAll.Click
        Try
            Dim i As Integer
            'Loop through all RO in the clb and check the status box
            For i = 0 To Me.clbRemoteReturns.Items.Count - 1
                Me.clbRemoteReturns.SetItemChecked(i, True)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    Private Sub btnRetClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetClearAll.Click
        Try
            Dim i As Integer
            'Loop through all RO in the clb and uncheck the status box
            For i = 0 To Me.clbRemoteReturns.Items.Count - 1
                Me.clbRemoteReturns.SetItemChecked(i, False)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Turns the checked remote returns into orders with the same CreateSalesOrder call the sales
    ''' tab uses; the only difference is that blnOrderedStatus comes from chkImportAsR instead of
    ''' chkImportWithO. A False result logs a problem line and moves on, while an exception stops
    ''' the remaining IDs and skips the reload.
    ''' </summary>
    Private Sub btnRetImportToSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetImportToSL.Click
        Try
            Dim strRetID As String = ""
            Dim i As Integer

            If Not mobjRemoteOrders Is Nothing Then mobjRemoteOrders = Nothing
            mobjRemoteOrders = New clsSLRemoteOrders
            'Import Selected ROs into Sales Orders
            mobjRemoteOrders.blnOrderedStatus = Me.chkImportAsR.Checked
            For i = 0 To Me.clbRemoteReturns.CheckedItems.Count - 1
                strRetID = Me.clbRemoteReturns.GetItemText(Me.clbRemoteReturns.CheckedItems.Item(i))
                If Not mobjRemoteOrders.CreateSalesOrder(strRetID) Then
                    rtbLog.Text &= "*** Problem creating return from RO" & strRetID & "." & vbCrLf
                Else
                    rtbLog.Text &= "return created from RO" & strRetID & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadReturnsTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other RO handlers, this one keeps an existing mobjRemoteOrders and creates one
    ''' only when none exists, so state set on it by an earlier click, such as blnOrderedStatus,
    ''' carries over. Deletion uses the same DeleteRemoteOrder call as the sales tab and is logged
    ''' per ID.
    ''' </summary>
    Private Sub btnRetDelRemoteReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetDelRemoteReturn.Click
        Try
            Dim strRetID As String = ""
            Dim i As Integer
            If mobjRemoteOrders Is Nothing Then mobjRemoteOrders = New clsSLRemoteOrders
            'Delete Selected Returns
            For i = 0 To Me.clbRemoteReturns.CheckedItems.Count - 1
                strRetID = Me.clbRemoteReturns.GetItemText(Me.clbRemoteReturns.CheckedItems.Item(i))
                If Not mobjRemoteOrders.DeleteRemoteOrder(strRetID) Then
                    rtbLog.Text &= "*** Problem deleting RO: " & strRetID & "." & vbCrLf
                Else
                    rtbLog.Text &= "RO deleted: " & strRetID & "." & vbCrLf
                End If
            Next
            'Reload Screen
            LoadReturnsTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    'OP Tab
    Private Function LoadOPTab() As Boolean
        ' Fills the instruction text and the action list. The order of the five Add calls fixes
        ' each action's index (0 Reprice through 4 Post), and both
        ' cboOPAction_SelectedIndexChanged and btnOPPick depend on that numbering. Clearing first
        ' stops a second call from duplicating entries. Setting SelectedIndex to 0 raises
        ' SelectedIndexChanged, which loads the drafts into dgOP.
        Try
            Me.rtbOP.Text = "After sales and returns are imported into WelvaZo they will show up with a draft status. "
            Me.rtbOP.Text &= "They can be processed normally within WelvaZo: Reprice, Save, Place, Pick, Invoice and Post. "
            Me.rtbOP.Text &= "This screen can also be used to process the draft orders. "
            Me.rtbOP.Text &= vbCrLf
            Me.rtbOP.Text &= "1. Select 'Reprice' from the drop-down list." & vbCrLf
            Me.rtbOP.Text &= "2. Click the 'Select All' button to select all Draft orders and credits." & vbCrLf
            Me.rtbOP.Text &= "3. Click the 'Reprice' button to get the latest item pricing." & vbCrLf
            Me.rtbOP.Text &= "4. Select 'Place' from the drop-down list." & vbCrLf
            Me.rtbOP.Text &= "5. Click the 'Select All' button to select all Draft orders and credits." & vbCrLf
            Me.rtbOP.Text &= "6. Click the 'Place' button to process orders and credits." & vbCrLf
            Me.rtbOP.Text &= "7. Select 'Pick' from the drop-down list." & vbCrLf
            Me.rtbOP.Text &= "8. Click the 'Select All' button to select all ordered orders." & vbCrLf
            Me.rtbOP.Text &= "9. Click the 'Pick' button to pick the orders." & vbCrLf
            Me.rtbOP.Text &= "10. Select 'Invoice' from the drop-down list." & vbCrLf
            Me.rtbOP.Text &= "11. Click the 'Select All' button to select all picked orders." & vbCrLf
            Me.rtbOP.Text &= "12. Click the 'Invoice' button to invoice the orders and credits." & vbCrLf
            Me.rtbOP.Text &= "13. Select 'Post' from the drop-down list." & vbCrLf
            Me.rtbOP.Text &= "14. Click the 'Select All' button to select all the Invoiced orders and credits." & vbCrLf
            Me.rtbOP.Text &= "15. Click the 'Post' button to post the orders and credits." & vbCrLf
            'Add options to action list
            Me.cboOPAction.Items.Clear()
            Me.cboOPAction.Items.Add("Reprice")
            Me.cboOPAction.Items.Add("Place")
            Me.cboOPAction.Items.Add("Pick")
            Me.cboOPAction.Items.Add("Invoice")
            Me.cboOPAction.Items.Add("Post")
            Me.cboOPAction.SelectedIndex = 0
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Disables all five action buttons, replaces mobjSalesOrders, loads the order set for the
    ''' chosen step and enables only that step's button, so only the action that matches dgOP's
    ''' contents can run. Indexes 0 and 1 both load drafts. If a load fails, the exception skips
    ''' both the enable and the grid binding, so every button stays disabled and dgOP keeps its
    ''' earlier rows. An index outside 0-4, such as -1, loads nothing but still binds dgOP to the
    ''' new dtOrders. Example: index 2 calls LoadOrderedOrders and enables btnOPPick.
    ''' </summary>
    Private Sub cboOPAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOPAction.SelectedIndexChanged
        Try
            Me.btnOPReprice.Enabled = False
            Me.btnOPPlace.Enabled = False
            Me.btnOPPick.Enabled = False
            Me.btnOPInvoice.Enabled = False
            Me.btnOPPost.Enabled = False
            If Not mobjSalesOrders Is Nothing Then mobjSalesOrders = Nothing
            mobjSalesOrders = New clsSLSalesOrders
            Select Case Me.cboOPAction.SelectedIndex
                Case 0
                    If Not mobjSalesOrders.LoadDrafts() Then Throw New Exception(mobjSalesOrders.strError)
                    Me.btnOPReprice.Enabled = True
                Case 1
                    If Not mobjSalesOrders.LoadDrafts() Then Throw New Exception(mobjSalesOrders.strError)
                    Me.btnOPPlace.Enabled = True
                Case 2
                    If Not mobjSalesOrders.LoadOrderedOrders() Then Throw New Exception(mobjSalesOrders.strError)
                    Me.btnOPPick.Enabled = True
                Case 3
                    If Not mobjSalesOrders.LoadPicksAndReturns() Then Throw New Exception(mobjSalesOrders.strError)
                    Me.btnOPInvoice.Enabled = True
                Case 4
                    If Not mobjSalesOrders.LoadInvoicedOrdersCredits() Then Throw New Exception(mobjSalesOrders.strError)
                    Me.btnOPPost.Enabled = True
            End Select
            dgOP.DataSource = mobjSalesOrders.dtOrders
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    Private Sub btnOPSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPSelAll.Click
        Try

        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    Private Sub btnOPClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPClearAll.Click
        Try

        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Acts on every row of dgOP, not only highlighted ones. Each Objid cell is converted with
    ''' CLng, and IDs of 0 or less are skipped. Otherwise a new clsSELTAVOSalesOrder loads the
    ''' order, reprices it and saves it. The first failing load or reprice throws with the first
    ''' entry of mcdrMessages, which ends the loop: orders before it are already saved and orders
    ''' after it are untouched. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub btnOPReprice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPReprice.Click
        Try
            Dim lngOrderID As Long = 0
            Dim intSecID As Integer = 0
            Dim i As Integer
            'Loop through DG and get the Obj ID
            For i = 0 To dgOP.Rows.Count - 1
                ' A cell value that CLng cannot convert raises an exception here, which ends the
                ' loop like any other failure.
                lngOrderID = CLng(dgOP.Rows.Item(i).Cells("Objid").Value)
                'Load the order into SL
                Dim objCRDSO As New clsSELTAVOSalesOrder
                If lngOrderID > 0 Then
                    If Not objCRDSO.LoadObject(lngOrderID) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    If Not objCRDSO.RePriceOrder() Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    objCRDSO.SaveObject()
                End If
                objCRDSO = Nothing
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same loop as btnOPReprice but calls PlaceOnOrder. dgOP still shows the same rows
    ''' afterwards; choosing the next action in cboOPAction is what reloads the grid.
    ''' </summary>
    Private Sub btnOPPlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPPlace.Click
        Try
            Dim lngOrderID As Long = 0
            Dim i As Integer
            'Loop through DG and get the Obj ID
            For i = 0 To dgOP.Rows.Count - 1
                lngOrderID = CLng(dgOP.Rows.Item(i).Cells("Objid").Value)
                'load order in SL
                Dim objCRDSO As New clsSELTAVOSalesOrder
                If lngOrderID > 0 Then
                    If Not objCRDSO.LoadObject(lngOrderID) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    If Not objCRDSO.PlaceOnOrder() Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    objCRDSO.SaveObject()
                End If
                objCRDSO = Nothing
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Picks every listed order, then moves cboOPAction on to index 3 (Invoice). That change raises
    ''' SelectedIndexChanged, which loads LoadPicksAndReturns into dgOP and enables only
    ''' btnOPInvoice. This is the only action handler that advances the list. If any order fails,
    ''' the exception skips the index change, so Pick stays selected.
    ''' </summary>
    Private Sub btnOPPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPPick.Click
        Try
            Dim lngOrderID As Long = 0
            Dim i As Integer
            'Loop through DG and get the Obj ID
            For i = 0 To dgOP.Rows.Count - 1
                lngOrderID = CLng(dgOP.Rows.Item(i).Cells("Objid").Value)
                'Load the order into SL
                Dim objCRDSO As New clsSELTAVOSalesOrder
                If lngOrderID > 0 Then
                    If Not objCRDSO.LoadObject(lngOrderID) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    If Not objCRDSO.PickOrder() Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    objCRDSO.SaveObject()
                End If
                objCRDSO = Nothing
            Next
            'Select the next status
            Me.cboOPAction.SelectedIndex += 1
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Invoices each listed row with the same load, act and save sequence. The rows come from
    ''' LoadPicksAndReturns, and every row with a positive Objid goes through InvoiceOrder. A
    ''' failure stops the loop with earlier rows already saved.
    ''' </summary>
    Private Sub btnOPInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPInvoice.Click
        Try
            Dim lngOrderID As Long = 0
            Dim i As Integer
            'Loop through DG and get the Obj ID
            For i = 0 To dgOP.Rows.Count - 1
                lngOrderID = CLng(dgOP.Rows.Item(i).Cells("Objid").Value)
                'Load the order into SL
                Dim objCRDSO As New clsSELTAVOSalesOrder
                If lngOrderID > 0 Then
                    If Not objCRDSO.LoadObject(lngOrderID) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    If Not objCRDSO.InvoiceOrder() Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    objCRDSO.SaveObject()
                End If
                objCRDSO = Nothing
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Posts each listed order by calling PostOrder(True), passing the same True argument for every
    ''' row. The rows come from LoadInvoicedOrdersCredits, and a failure stops the loop with earlier
    ''' rows already saved.
    ''' </summary>
    Private Sub btnOPPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPPost.Click
        Try
            Dim lngOrderID As Long = 0
            Dim i As Integer
            'Loop through DG and get the Obj ID
            For i = 0 To dgOP.Rows.Count - 1
                lngOrderID = CLng(dgOP.Rows.Item(i).Cells("Objid").Value)
                'Load the order into SL
                Dim objCRDSO As New clsSELTAVOSalesOrder
                If lngOrderID > 0 Then
                    If Not objCRDSO.LoadObject(lngOrderID) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    If Not objCRDSO.PostOrder(True) Then Throw New Exception(objCRDSO.mcdrMessages.Item(0).strDescription)
                    objCRDSO.SaveObject()
                End If
                objCRDSO = Nothing
            Next
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    'Inventory tab
    Private Function LoadInvTab() As Boolean
        ' Rebuilds the instructions and replaces mobjInvBatch. LoadInvFiles then replaces it
        ' again, and LoadInvBatch binds dgInvBatch to that latest instance's dtINVFile. As a
        ' result, calling this (as btnDeleteInvFile does) leaves the grid showing the new
        ' instance's table instead of rows imported earlier.
        Try
            mobjInvBatch = New clsSLInvBatch
            'Setup instructions
            Me.rtbInv.Text = "To import inventroy data from an external system into WelvaZo, use the following format. "
            Me.rtbInv.Text &= "All quotes and commas should be removed from the external data before creating the CSV file. "
            Me.rtbInv.Text &= "All items should be added to WelvaZo manually before importing inventory data. "
            Me.rtbInv.Text &= vbCrLf
            Me.rtbInv.Text &= "*** Filename Format: INVYYYYMMDD.CSV" & vbCrLf
            Me.rtbInv.Text &= "*** Import Path: c:\SL" & vbCrLf
            Me.rtbInv.Text &= "*** Line should have no header info and be in the following format:" & vbCrLf
            ' The sample gives three fields in order: item number, unit counted and quantity on
            ' hand.
            Me.rtbInv.Text &= "999999,0,0.00" & vbCrLf
            Me.rtbInv.Text &= vbCrLf
            Me.rtbInv.Text &= "WelvaZo Item Number: 6 digits or less" & vbCrLf
            Me.rtbInv.Text &= "WelvaZo Unit Counted: 0-4, default to 0 for standard sell" & vbCrLf
            Me.rtbInv.Text &= "WelvaZo Qty On Hand: 11 digits or less can include decimal" & vbCrLf
            Me.rtbInv.Text &= vbCrLf
            Me.rtbInv.Text &= "*** ONLY DO THIS AFTER SALES AND RETURNS ARE PROCESSED! ***" & vbCrLf
            Me.rtbInv.Text &= "1. Move external file to c:\SL." & vbCrLf
            Me.rtbInv.Text &= "2. Click the 'Refresh' button and check the file to import." & vbCrLf
            Me.rtbInv.Text &= "3. Click the 'Import to ROM' button." & vbCrLf
            Me.rtbInv.Text &= "4. Click the 'Create Inv Batch' button to import to SL." & vbCrLf
            Me.rtbInv.Text &= "5. Open SL and select Inventory from the menu." & vbCrLf
            Me.rtbInv.Text &= "6. Highlight the batch and verify quantities." & vbCrLf
            Me.rtbInv.Text &= "7. Post the batch." & vbCrLf
            Me.rtbInv.Text &= "8. WAIT unit the Inventory Value screen shows 'Up-to-date'." & vbCrLf
            LoadInvFiles()
            LoadInvBatch()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** LoadInvTab: " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Clears dgInvBatch by binding an empty DataTable, then creates a new clsSLInvBatch and lists
    ''' its files by Filename. Rows imported into the previous instance are no longer shown, so the
    ''' batch grid stays empty until the next import.
    ''' </summary>
    Private Function LoadInvFiles() As Boolean
        Try
            Me.dgInvBatch.DataSource = New DataTable
            If Not mobjInvBatch Is Nothing Then mobjInvBatch = New clsSLInvBatch
            mobjInvBatch = New clsSLInvBatch
            If Not mobjInvBatch.LoadInvFiles Then
                MsgBox(mobjInvBatch.strError)
            End If
            clbInvFiles.DataSource = mobjInvBatch.dtINVFiles
            clbInvFiles.DisplayMember = "Filename"
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** LoadInvFiles: " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebinds dgInvBatch to the current mobjInvBatch.dtINVFile without creating or loading
    ''' anything, so it shows whatever that table holds at this moment.
    ''' </summary>
    Private Function LoadInvBatch() As Boolean
        Try
            dgInvBatch.DataSource = mobjInvBatch.dtINVFile
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** LoadInvBatch: " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Besides re-reading the file list, Refresh also empties the batch grid and starts a new batch
    ''' object, through LoadInvFiles.
    ''' </summary>
    Private Sub btnInvRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvRefresh.Click
        LoadInvFiles()
    End Sub
    ''' <summary>
    ''' Imports each checked inventory file into mobjInvBatch, and files that import are passed to
    ''' DeleteFile with "Saved". Only LoadInvBatch runs afterwards, so the same mobjInvBatch, with
    ''' whatever its dtINVFile now holds, is what btnCreateInvBatch uses. Example: two checked files
    ''' imported in one click are both handled by the same instance before the grid is rebound once.
    ''' </summary>
    Private Sub btnImportInvFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportInvFile.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Move each file to the RO live tables
            For i = 0 To clbInvFiles.CheckedItems.Count - 1
                strFileName = clbInvFiles.GetItemText(clbInvFiles.CheckedItems.Item(i))
                'Verify file parses good
                If mobjInvBatch.ImportFile(strFileName) Then
                    'If good, remove file
                    mobjInvBatch.DeleteFile("Saved", strFileName)
                End If
            Next
            'Reload Screen
            LoadInvBatch()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the checked inventory files to DeleteFile with "Deleted", then rebuilds the whole tab,
    ''' which replaces mobjInvBatch and rebinds the grid to the new instance.
    ''' </summary>
    Private Sub btnDeleteInvFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteInvFile.Click
        Try
            Dim strFileName As String = ""
            Dim i As Integer
            'Delete files marked for deletes
            For i = 0 To clbInvFiles.CheckedItems.Count - 1
                strFileName = clbInvFiles.GetItemText(clbInvFiles.CheckedItems.Item(i))
                mobjInvBatch.DeleteFile("Deleted", strFileName)
            Next
            'Reload Screen
            LoadInvTab()
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Refuses to run when dtINVFile has no rows, so an import into the same instance has to come
    ''' first; Refresh, Delete and the tab reload each start a new instance. A False from
    ''' CreateInvBatch is turned into an exception so the reason is both logged and shown.
    ''' </summary>
    Private Sub btnCreateInvBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateInvBatch.Click
        Try
            If mobjInvBatch.dtINVFile.Rows.Count = 0 Then Throw New Exception("Batch cannot be created, grid is empty")
            If Not mobjInvBatch.CreateInvBatch() Then Throw New Exception(mobjInvBatch.strError)
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    'Setup Inv Snapshot Tab
    Private Function LoadInvSnapshotTab() As Boolean
        ' Creates the snapshot object and adds two choices to cboSnap. The items are added without
        ' clearing, and here this runs once, from the form's Load. Adding items does not select
        ' one, so dgSnap stays empty until the user picks a choice.
        Try
            mobjInvSnapshot = New clsSLInvSnapshot
            Me.cboSnap.Items.Add("Create Inv Snapshot by Location, Item")
            Me.cboSnap.Items.Add("Create Inv Snapshot by Category, Class, Item")
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** LoadInvTab: " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Either choice, and any change between them, runs the same LoadInvSnapshot; the selected
    ''' index is not passed on.
    ''' </summary>
    Private Sub cboSnap_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSnap.SelectedIndexChanged
        LoadInvSnapshot()
    End Sub
    ''' <summary>
    ''' Calls LoadDB only while intDBCount is 0, so the first selection does the load and later
    ''' selections just rebind dgSnap to the same dtDB. If intDBCount is still 0 after a load, the
    ''' next selection calls LoadDB again. Only an exception reaches the log.
    ''' </summary>
    Private Function LoadInvSnapshot() As Boolean
        Try
            If mobjInvSnapshot.intDBCount = 0 Then
                mobjInvSnapshot.LoadDB()
            End If
            dgSnap.DataSource = mobjInvSnapshot.dtDB
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** LoadInvBatch: " & mstrError & "." & vbCrLf
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The row check reads dtINVFile, while dgSnap is bound to dtDB. An empty dtINVFile blocks the
    ''' call, and a False from CreateInvBatch is turned into a logged and shown error.
    ''' </summary>
    Private Sub btnCreateSnaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSnaps.Click
        Try
            If mobjInvSnapshot.dtINVFile.Rows.Count = 0 Then Throw New Exception("Batch cannot be created, grid is empty")
            If Not mobjInvSnapshot.CreateInvBatch() Then Throw New Exception(mobjInvSnapshot.strError)
        Catch ex As Exception
            mstrError = ex.Message
            rtbLog.Text &= "*** : " & mstrError & "." & vbCrLf
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the visible log; mstrError still holds the last error.
    ''' </summary>
    Private Sub btnClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click
        rtbLog.Text = ""
    End Sub
End Class
