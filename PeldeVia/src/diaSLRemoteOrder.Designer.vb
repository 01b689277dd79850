<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSLRemoteOrder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaSLRemoteOrder))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dtpDeliveryDt = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpOrderDt = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboBillToState = New System.Windows.Forms.ComboBox()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.txtBillToZip = New System.Windows.Forms.TextBox()
        Me.txtBillToCity = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBillToAddr2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBillToAddr1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboShipToState = New System.Windows.Forms.ComboBox()
        Me.txtShipToZip = New System.Windows.Forms.TextBox()
        Me.txtShipToCity = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtShipToAddr2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtShipToAddr1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCustNum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnScannerClear = New System.Windows.Forms.Button()
        Me.btnScannerDump = New System.Windows.Forms.Button()
        Me.grpItemEntry = New System.Windows.Forms.GroupBox()
        Me.cboItemUnit = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnItemSearch = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.txtItemNo = New System.Windows.Forms.TextBox()
        Me.dgLines = New System.Windows.Forms.DataGridView()
        Me.lblItemDescription = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpItemEntry.SuspendLayout()
        CType(Me.dgLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCreate, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(306, 373)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCreate.Location = New System.Drawing.Point(3, 3)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(67, 23)
        Me.btnCreate.TabIndex = 0
        Me.btnCreate.Text = "Create"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(9, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(449, 361)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dtpDeliveryDt)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.dtpOrderDt)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.txtCustPhone)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtCustName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtCustNum)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(441, 335)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dtpDeliveryDt
        '
        Me.dtpDeliveryDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDeliveryDt.Location = New System.Drawing.Point(326, 58)
        Me.dtpDeliveryDt.Name = "dtpDeliveryDt"
        Me.dtpDeliveryDt.Size = New System.Drawing.Size(98, 20)
        Me.dtpDeliveryDt.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(220, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Requested Deilvery"
        '
        'dtpOrderDt
        '
        Me.dtpOrderDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpOrderDt.Location = New System.Drawing.Point(326, 6)
        Me.dtpOrderDt.Name = "dtpOrderDt"
        Me.dtpOrderDt.Size = New System.Drawing.Size(97, 20)
        Me.dtpOrderDt.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(223, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Order Date"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboBillToState)
        Me.GroupBox2.Controls.Add(Me.btnCopy)
        Me.GroupBox2.Controls.Add(Me.txtBillToZip)
        Me.GroupBox2.Controls.Add(Me.txtBillToCity)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtBillToAddr2)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtBillToAddr1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 136)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bill To Address"
        '
        'cboBillToState
        '
        Me.cboBillToState.FormattingEnabled = True
        Me.cboBillToState.Location = New System.Drawing.Point(272, 96)
        Me.cboBillToState.Name = "cboBillToState"
        Me.cboBillToState.Size = New System.Drawing.Size(53, 21)
        Me.cboBillToState.TabIndex = 17
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(118, 19)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(148, 23)
        Me.btnCopy.TabIndex = 15
        Me.btnCopy.Text = "Copy From Ship To"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'txtBillToZip
        '
        Me.txtBillToZip.Location = New System.Drawing.Point(331, 97)
        Me.txtBillToZip.Name = "txtBillToZip"
        Me.txtBillToZip.Size = New System.Drawing.Size(77, 20)
        Me.txtBillToZip.TabIndex = 14
        '
        'txtBillToCity
        '
        Me.txtBillToCity.Location = New System.Drawing.Point(118, 97)
        Me.txtBillToCity.Name = "txtBillToCity"
        Me.txtBillToCity.Size = New System.Drawing.Size(151, 20)
        Me.txtBillToCity.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "City, State and Zip"
        '
        'txtBillToAddr2
        '
        Me.txtBillToAddr2.Location = New System.Drawing.Point(118, 75)
        Me.txtBillToAddr2.Name = "txtBillToAddr2"
        Me.txtBillToAddr2.Size = New System.Drawing.Size(290, 20)
        Me.txtBillToAddr2.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Address Line #2"
        '
        'txtBillToAddr1
        '
        Me.txtBillToAddr1.Location = New System.Drawing.Point(118, 52)
        Me.txtBillToAddr1.Name = "txtBillToAddr1"
        Me.txtBillToAddr1.Size = New System.Drawing.Size(290, 20)
        Me.txtBillToAddr1.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Address Line #1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboShipToState)
        Me.GroupBox1.Controls.Add(Me.txtShipToZip)
        Me.GroupBox1.Controls.Add(Me.txtShipToCity)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtShipToAddr2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtShipToAddr1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 87)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 100)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ship To Address"
        '
        'cboShipToState
        '
        Me.cboShipToState.FormattingEnabled = True
        Me.cboShipToState.Location = New System.Drawing.Point(272, 68)
        Me.cboShipToState.Name = "cboShipToState"
        Me.cboShipToState.Size = New System.Drawing.Size(53, 21)
        Me.cboShipToState.TabIndex = 16
        '
        'txtShipToZip
        '
        Me.txtShipToZip.Location = New System.Drawing.Point(331, 69)
        Me.txtShipToZip.Name = "txtShipToZip"
        Me.txtShipToZip.Size = New System.Drawing.Size(77, 20)
        Me.txtShipToZip.TabIndex = 14
        '
        'txtShipToCity
        '
        Me.txtShipToCity.Location = New System.Drawing.Point(118, 69)
        Me.txtShipToCity.Name = "txtShipToCity"
        Me.txtShipToCity.Size = New System.Drawing.Size(151, 20)
        Me.txtShipToCity.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "City, State and Zip"
        '
        'txtShipToAddr2
        '
        Me.txtShipToAddr2.Location = New System.Drawing.Point(118, 47)
        Me.txtShipToAddr2.Name = "txtShipToAddr2"
        Me.txtShipToAddr2.Size = New System.Drawing.Size(290, 20)
        Me.txtShipToAddr2.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Address Line #2"
        '
        'txtShipToAddr1
        '
        Me.txtShipToAddr1.Location = New System.Drawing.Point(118, 24)
        Me.txtShipToAddr1.Name = "txtShipToAddr1"
        Me.txtShipToAddr1.Size = New System.Drawing.Size(290, 20)
        Me.txtShipToAddr1.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Address Line #1"
        '
        'txtCustPhone
        '
        Me.txtCustPhone.Location = New System.Drawing.Point(131, 61)
        Me.txtCustPhone.Name = "txtCustPhone"
        Me.txtCustPhone.Size = New System.Drawing.Size(82, 20)
        Me.txtCustPhone.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Phone Number"
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(131, 35)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(293, 20)
        Me.txtCustName.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Customer Name"
        '
        'txtCustNum
        '
        Me.txtCustNum.Location = New System.Drawing.Point(131, 9)
        Me.txtCustNum.Name = "txtCustNum"
        Me.txtCustNum.Size = New System.Drawing.Size(90, 20)
        Me.txtCustNum.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Customer Number"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnScannerClear)
        Me.TabPage2.Controls.Add(Me.btnScannerDump)
        Me.TabPage2.Controls.Add(Me.grpItemEntry)
        Me.TabPage2.Controls.Add(Me.dgLines)
        Me.TabPage2.Controls.Add(Me.lblItemDescription)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(441, 335)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Items"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnScannerClear
        '
        Me.btnScannerClear.Location = New System.Drawing.Point(386, 306)
        Me.btnScannerClear.Name = "btnScannerClear"
        Me.btnScannerClear.Size = New System.Drawing.Size(49, 23)
        Me.btnScannerClear.TabIndex = 11
        Me.btnScannerClear.Text = "&Clear"
        Me.btnScannerClear.UseVisualStyleBackColor = True
        '
        'btnScannerDump
        '
        Me.btnScannerDump.Location = New System.Drawing.Point(334, 306)
        Me.btnScannerDump.Name = "btnScannerDump"
        Me.btnScannerDump.Size = New System.Drawing.Size(50, 23)
        Me.btnScannerDump.TabIndex = 10
        Me.btnScannerDump.Text = "&Load"
        Me.btnScannerDump.UseVisualStyleBackColor = True
        '
        'grpItemEntry
        '
        Me.grpItemEntry.Controls.Add(Me.cboItemUnit)
        Me.grpItemEntry.Controls.Add(Me.Label12)
        Me.grpItemEntry.Controls.Add(Me.btnItemSearch)
        Me.grpItemEntry.Controls.Add(Me.Label13)
        Me.grpItemEntry.Controls.Add(Me.Label14)
        Me.grpItemEntry.Controls.Add(Me.txtQty)
        Me.grpItemEntry.Controls.Add(Me.txtItemNo)
        Me.grpItemEntry.Location = New System.Drawing.Point(6, 6)
        Me.grpItemEntry.Name = "grpItemEntry"
        Me.grpItemEntry.Size = New System.Drawing.Size(429, 74)
        Me.grpItemEntry.TabIndex = 7
        Me.grpItemEntry.TabStop = False
        Me.grpItemEntry.Text = "Order Entry (enter on Qty to add line)"
        '
        'cboItemUnit
        '
        Me.cboItemUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemUnit.FormattingEnabled = True
        Me.cboItemUnit.Location = New System.Drawing.Point(242, 40)
        Me.cboItemUnit.Name = "cboItemUnit"
        Me.cboItemUnit.Size = New System.Drawing.Size(110, 21)
        Me.cboItemUnit.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(239, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Unit"
        '
        'btnItemSearch
        '
        Me.btnItemSearch.Location = New System.Drawing.Point(358, 40)
        Me.btnItemSearch.Name = "btnItemSearch"
        Me.btnItemSearch.Size = New System.Drawing.Size(50, 20)
        Me.btnItemSearch.TabIndex = 3
        Me.btnItemSearch.Text = "&Find"
        Me.btnItemSearch.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(183, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Qty"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Item# or UPC#"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(186, 40)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(42, 20)
        Me.txtQty.TabIndex = 1
        '
        'txtItemNo
        '
        Me.txtItemNo.Location = New System.Drawing.Point(25, 41)
        Me.txtItemNo.Name = "txtItemNo"
        Me.txtItemNo.Size = New System.Drawing.Size(155, 20)
        Me.txtItemNo.TabIndex = 0
        '
        'dgLines
        '
        Me.dgLines.AllowUserToAddRows = False
        Me.dgLines.AllowUserToDeleteRows = False
        Me.dgLines.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLines.Location = New System.Drawing.Point(6, 86)
        Me.dgLines.MultiSelect = False
        Me.dgLines.Name = "dgLines"
        Me.dgLines.ReadOnly = True
        Me.dgLines.RowHeadersVisible = False
        Me.dgLines.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLines.Size = New System.Drawing.Size(429, 214)
        Me.dgLines.TabIndex = 8
        '
        'lblItemDescription
        '
        Me.lblItemDescription.AutoSize = True
        Me.lblItemDescription.ForeColor = System.Drawing.Color.Red
        Me.lblItemDescription.Location = New System.Drawing.Point(6, 311)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.Size = New System.Drawing.Size(16, 13)
        Me.lblItemDescription.TabIndex = 9
        Me.lblItemDescription.Text = "..."
        '
        'diaSLRemoteOrder
        '
        Me.AcceptButton = Me.btnCreate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(464, 414)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "diaSLRemoteOrder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WelvaZo Remote Order - Create"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpItemEntry.ResumeLayout(False)
        Me.grpItemEntry.PerformLayout()
        CType(Me.dgLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dtpDeliveryDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpOrderDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBillToState As System.Windows.Forms.ComboBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents txtBillToZip As System.Windows.Forms.TextBox
    Friend WithEvents txtBillToCity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBillToAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBillToAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboShipToState As System.Windows.Forms.ComboBox
    Friend WithEvents txtShipToZip As System.Windows.Forms.TextBox
    Friend WithEvents txtShipToCity As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtShipToAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShipToAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCustNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnScannerClear As System.Windows.Forms.Button
    Friend WithEvents btnScannerDump As System.Windows.Forms.Button
    Friend WithEvents grpItemEntry As System.Windows.Forms.GroupBox
    Friend WithEvents cboItemUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnItemSearch As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents dgLines As System.Windows.Forms.DataGridView
    Friend WithEvents lblItemDescription As System.Windows.Forms.Label
End Class
