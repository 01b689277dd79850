Public Class diaSLInventory
    ''' <summary>
    ''' Created in LoadSalesTab and used by every sales handler below, so those handlers rely on the
    ''' form having loaded first.
    ''' </summary>
    Dim mobjSalesOrders As clsSLSalesOrders
    ''' <summary>
    ''' Replaced by a fresh instance in the Load handler before any inventory handler runs.
    ''' </summary>
    Dim mobjInvBatch As clsSLInvBatch = New clsSLInvBatch()

    ''' <summary>
    ''' Holds the text of the most recent error, readable by callers through strError after the
    ''' dialog closes.
    ''' </summary>
    Dim mstrError As String = ""
    Dim mstrMessage As String = ""

    ''' <summary>
    ''' Runs when the form opens: it fills the sales tab first, then the inventory file list.
    ''' LoadSalesTab reports failure only through mstrError and its return value, which is not
    ''' checked here, so loading carries on to the inventory files either way.
    ''' </summary>
    Private Sub diaSLInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call LoadSalesTab()

            ' If LoadInvFiles throws, cboFiles is left unbound and the message is shown by the
            ' Catch below.
            mobjInvBatch = New clsSLInvBatch()
            mobjInvBatch.LoadInvFiles()
            ' Each entry shows its Filename column, and btnLoad_Click later reads that displayed
            ' text back as the file to load.
            cboFiles.DataSource = mobjInvBatch.dtINVFiles
            cboFiles.DisplayMember = "Filename"
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Public Property strMessage() As String
        Get
            strMessage = mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the import instructions into rtbSales, then binds the customer list and the list of
    ''' live sales files. It returns True even when GetCustomers or GetLiveSales fails, because
    ''' those failures are only shown in a message box.
    ''' </summary>
    Private Function LoadSalesTab() As Boolean
        Try
            mobjSalesOrders = New clsSLSalesOrders
            rtbSales.Text = "To import sales data from an external system into WelvaZo, use the following format. "
            rtbSales.Text &= "All quotes and commas should be removed from the external data before creating the CSV file. "
            rtbSales.Text &= "All customers and items should be added to WelvaZo manually before importing sales data. "
            rtbSales.Text &= vbNewLine
            rtbSales.Text &= "*** Filename Format: SALESYYYYMMDD.CSV" & vbNewLine
            rtbSales.Text &= "*** Import Path: c:\SL" & vbNewLine
            rtbSales.Text &= "*** Line should have no header info and be in the following format:" & vbNewLine
            ' The sample's five comma-separated fields appear in the same order as the five
            ' descriptions below: customer, item, UPC, unit, quantity.
            rtbSales.Text &= "999999,999999,99999999999999,0,0.00" & vbNewLine
            rtbSales.Text &= vbNewLine
            rtbSales.Text &= "WelvaZo Customer Number: 6 digits or less" & vbNewLine
            rtbSales.Text &= "WelvaZo Item Number: 6 digits or less" & vbNewLine
            rtbSales.Text &= "WelvaZo UPC: 15 digits or less, default to 0" & vbNewLine
            rtbSales.Text &= "WelvaZo Unit Sold: 0-4, default to 0 for standard sell" & vbNewLine
            rtbSales.Text &= "WelvaZo Qty Sold: 11 digits or less can include decimal" & vbNewLine

            ' Even on failure, whatever dtCustomers holds is still bound below.
            If mobjSalesOrders.GetCustomers() = False Then
                MsgBox(mobjSalesOrders.strError)
            End If
            ' Binding can raise cboSalesCusts_SelectedIndexChanged, which needs mobjSalesOrders,
            ' so the object must already exist from the first line of this function.
            cboSalesCusts.DataSource = mobjSalesOrders.dtCustomers
            cboSalesCusts.DisplayMember = "Num"

            LoadLiveSales()

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Refreshes the checked list of files that btnSalesImport_Click reads. Each item shows its
    ''' File column.
    ''' </summary>
    Private Function LoadLiveSales() As Boolean
        Try
            If mobjSalesOrders.GetLiveSales() = False Then
                MsgBox(mobjSalesOrders.strError)
            End If
            clbSalesImport.DataSource = mobjSalesOrders.dtLiveSales
            clbSalesImport.DisplayMember = "File"

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    Private Sub cboSalesCusts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSalesCusts.SelectedIndexChanged
        Try
            ' Val reads only the leading number in the text, so "000123" becomes 123 and text that
            ' does not start with a digit becomes 0.
            mobjSalesOrders.strSelCustNum = Val(cboSalesCusts.Text)
            If mobjSalesOrders.GetSalesOrders() = False Then
                MsgBox(mobjSalesOrders.strError)
            End If
            ' Rebinds the order list on each customer change, so any checks made for the previous
            ' customer are lost.
            clbSalesOrders.DataSource = mobjSalesOrders.dtSalesOrders
            clbSalesOrders.DisplayMember = "ObjID"


        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub
    ''' <summary>
    ''' Wired to btnLoadClear. When LoadDB fails or throws, the grid gets an empty table, so rows
    ''' from an earlier load disappear.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadClear.Click
        Try
            If mobjInvBatch.LoadDB() = True Then
                dg.DataSource = mobjInvBatch.dtDB
            Else
                dg.DataSource = New System.Data.DataTable
            End If
        Catch ex As Exception
            dg.DataSource = New System.Data.DataTable
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            mobjInvBatch.UpdateSSU()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateClear.Click
        Try
            mobjInvBatch.CreateFile()
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Try
            ' Uses the combo's displayed Filename text. dg2 changes only when LoadInvFile returns
            ' True; otherwise it keeps its previous contents.
            mobjInvBatch.strSelInvFile = cboFiles.Text
            If mobjInvBatch.LoadInvFile() = True Then
                dg2.DataSource = mobjInvBatch.dtINVFile
            End If
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnCreateBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateBatch.Click
        Try
            ' A False result has no message of its own, so a fixed message is shown instead.
            If Not mobjInvBatch.CreateInvBatch() Then
                mstrError = "Inventory batch was not created."
                MsgBox(mstrError)
            End If
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    '****************** SALES ORDERS
    Private Sub btnSalesSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesSelect.Click
        Try
            ' Walks the indices 0 to Count-1, so an empty list does nothing.
            For intI As Integer = 0 To clbSalesOrders.Items.Count - 1
                clbSalesOrders.SetItemChecked(intI, True)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnSalesClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesClear.Click
        Try
            For intI As Integer = 0 To clbSalesOrders.Items.Count - 1
                clbSalesOrders.SetItemChecked(intI, False)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnSalesCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesCreate.Click
        Try
            mobjSalesOrders.CreateFile()
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub

    Private Sub btnSalesImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalesImport.Click
        Dim strFile As String
        Try
            strFile = ""
            ' Imports the checked files one at a time, in list order. If one import throws, the
            ' loop stops there: files already imported stay imported, and the rest are skipped.
            For intI As Integer = 0 To clbSalesImport.CheckedItems.Count - 1
                ' GetItemText returns the displayed File column value, which is passed to
                ' ImportFile.
                strFile = clbSalesImport.GetItemText(clbSalesImport.CheckedItems(intI))
                Call mobjSalesOrders.ImportFile(strFile)
            Next
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox(mstrError)
        End Try
    End Sub
End Class
