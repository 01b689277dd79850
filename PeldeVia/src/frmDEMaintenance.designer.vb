Partial Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDEMaintenance))
        Me.btnUnlock = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.grpUsers = New System.Windows.Forms.GroupBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.dgSummary = New System.Windows.Forms.DataGridView
        Me.btnUserRefresh = New System.Windows.Forms.Button
        Me.lblDESalesrepInstalls = New System.Windows.Forms.Label
        Me.lblDEInstallations = New System.Windows.Forms.Label
        Me.lblDECustomerInstalls = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnUserAdd = New System.Windows.Forms.Button
        Me.btnUserDelete = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboDevice = New System.Windows.Forms.ComboBox
        Me.lblTotalOrders = New System.Windows.Forms.Label
        Me.lblLastOrdered = New System.Windows.Forms.Label
        Me.dgOrders = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnManualLoad = New System.Windows.Forms.Button
        Me.txtManualLoad = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.grpOptional = New System.Windows.Forms.GroupBox
        Me.btnDealSave = New System.Windows.Forms.Button
        Me.chkDisplayTicker = New System.Windows.Forms.CheckBox
        Me.btnINISave = New System.Windows.Forms.Button
        Me.btnINIDelete = New System.Windows.Forms.Button
        Me.grpRSL = New System.Windows.Forms.GroupBox
        Me.txtLabelExpires = New System.Windows.Forms.TextBox
        Me.chkLabelPrinting = New System.Windows.Forms.CheckBox
        Me.clbVersions = New System.Windows.Forms.CheckedListBox
        Me.clbSheets = New System.Windows.Forms.CheckedListBox
        Me.grpModeSettings = New System.Windows.Forms.GroupBox
        Me.chkAutoLabels = New System.Windows.Forms.CheckBox
        Me.chkAutoUpdateFiles = New System.Windows.Forms.CheckBox
        Me.chkUnit4 = New System.Windows.Forms.CheckBox
        Me.chkMultipleWarehouse = New System.Windows.Forms.CheckBox
        Me.chkUnit3 = New System.Windows.Forms.CheckBox
        Me.chkUnit2 = New System.Windows.Forms.CheckBox
        Me.chkUnit1 = New System.Windows.Forms.CheckBox
        Me.lblCorpNos = New System.Windows.Forms.Label
        Me.txtCorpCustNos = New System.Windows.Forms.TextBox
        Me.chkClearScanner = New System.Windows.Forms.CheckBox
        Me.chkRetailInv = New System.Windows.Forms.CheckBox
        Me.chkPrice = New System.Windows.Forms.CheckBox
        Me.chkLabels = New System.Windows.Forms.CheckBox
        Me.chkPOs = New System.Windows.Forms.CheckBox
        Me.chkRoutes = New System.Windows.Forms.CheckBox
        Me.chkCredits = New System.Windows.Forms.CheckBox
        Me.chkPrebooks = New System.Windows.Forms.CheckBox
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.grpHostCnn = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudUploadMethod = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.nudDownloadMethod = New System.Windows.Forms.NumericUpDown
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox
        Me.chkKeepAlive = New System.Windows.Forms.CheckBox
        Me.chkBinary = New System.Windows.Forms.CheckBox
        Me.chkPassive = New System.Windows.Forms.CheckBox
        Me.chkAutoCnn = New System.Windows.Forms.CheckBox
        Me.chkEventLog = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboINI = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtDBPass = New System.Windows.Forms.TextBox
        Me.txtDBUser = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtHostPass = New System.Windows.Forms.TextBox
        Me.txtHostAccount = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnLicense = New System.Windows.Forms.Button
        Me.txtLicApp = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLicWin = New System.Windows.Forms.TextBox
        Me.lblAuthMsg = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDACExpiration = New System.Windows.Forms.TextBox
        Me.txtDACServer = New System.Windows.Forms.TextBox
        Me.btnAuthorize = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAuthPass = New System.Windows.Forms.TextBox
        Me.txtAuthUser = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpScans4 = New System.Windows.Forms.GroupBox
        Me.btnPublishScans = New System.Windows.Forms.Button
        Me.grpScans3 = New System.Windows.Forms.GroupBox
        Me.btnExportScansU2 = New System.Windows.Forms.Button
        Me.btnExportScansU1 = New System.Windows.Forms.Button
        Me.btnExportScansU3 = New System.Windows.Forms.Button
        Me.btnImportScansU4 = New System.Windows.Forms.Button
        Me.btnImportScansU3 = New System.Windows.Forms.Button
        Me.btnImportScansU1 = New System.Windows.Forms.Button
        Me.btnImportScansU2 = New System.Windows.Forms.Button
        Me.btnExportScansU4 = New System.Windows.Forms.Button
        Me.grpScans2 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnProbUPCs = New System.Windows.Forms.Button
        Me.btnExportScans = New System.Windows.Forms.Button
        Me.grpScans1 = New System.Windows.Forms.GroupBox
        Me.btnDupScans = New System.Windows.Forms.Button
        Me.btnImportScans = New System.Windows.Forms.Button
        Me.txtScansFile = New System.Windows.Forms.TextBox
        Me.btnClearScans = New System.Windows.Forms.Button
        Me.dgScans = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grpItems3 = New System.Windows.Forms.GroupBox
        Me.btnPublishItems = New System.Windows.Forms.Button
        Me.grpItems2 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnProbItems = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnItemsExport = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.grpItems1 = New System.Windows.Forms.GroupBox
        Me.btnItemDup = New System.Windows.Forms.Button
        Me.btnItemsImport = New System.Windows.Forms.Button
        Me.txtItemsFile = New System.Windows.Forms.TextBox
        Me.btnItemsClear = New System.Windows.Forms.Button
        Me.dgItems = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.grpCusts3 = New System.Windows.Forms.GroupBox
        Me.btnPublishCusts = New System.Windows.Forms.Button
        Me.grpCusts2 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnProbCusts = New System.Windows.Forms.Button
        Me.btnCustsExport = New System.Windows.Forms.Button
        Me.grpCusts1 = New System.Windows.Forms.GroupBox
        Me.btnDupCusts = New System.Windows.Forms.Button
        Me.btnCustsImport = New System.Windows.Forms.Button
        Me.txtCustsFile = New System.Windows.Forms.TextBox
        Me.btnCustsClear = New System.Windows.Forms.Button
        Me.dgCusts = New System.Windows.Forms.DataGridView
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.lbxLog = New System.Windows.Forms.ListBox
        Me.grpPrice3 = New System.Windows.Forms.GroupBox
        Me.btnPricePublish = New System.Windows.Forms.Button
        Me.grpPrice2 = New System.Windows.Forms.GroupBox
        Me.btnPriceExport = New System.Windows.Forms.Button
        Me.grpPrice1 = New System.Windows.Forms.GroupBox
        Me.btnCancelUpdate = New System.Windows.Forms.Button
        Me.lblPriceChanges = New System.Windows.Forms.Label
        Me.btnUpdatePrices = New System.Windows.Forms.Button
        Me.btnPriceClear = New System.Windows.Forms.Button
        Me.cboPriceType = New System.Windows.Forms.ComboBox
        Me.txtPriceSRNum = New System.Windows.Forms.TextBox
        Me.lblPriceSRNum = New System.Windows.Forms.Label
        Me.btnPriceImport = New System.Windows.Forms.Button
        Me.txtPriceFile = New System.Windows.Forms.TextBox
        Me.dgPrice = New System.Windows.Forms.DataGridView
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.dgClassesBrands = New System.Windows.Forms.DataGridView
        Me.dgClassesPC = New System.Windows.Forms.DataGridView
        Me.dgClassesSC = New System.Windows.Forms.DataGridView
        Me.dgClassesCat = New System.Windows.Forms.DataGridView
        Me.grpClasses3 = New System.Windows.Forms.GroupBox
        Me.btnClassesPublish = New System.Windows.Forms.Button
        Me.grpClasses2 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnClassesProblems = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnClassesExport = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.grpClasses1 = New System.Windows.Forms.GroupBox
        Me.btnClassesDup = New System.Windows.Forms.Button
        Me.btnClassesImport = New System.Windows.Forms.Button
        Me.txtClassesFile = New System.Windows.Forms.TextBox
        Me.btnClassesClear = New System.Windows.Forms.Button
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.grpOHPublish = New System.Windows.Forms.GroupBox
        Me.lblActiveMessage = New System.Windows.Forms.Label
        Me.chkCreateAll = New System.Windows.Forms.CheckBox
        Me.chkPublishAll = New System.Windows.Forms.CheckBox
        Me.btnPublishOS = New System.Windows.Forms.Button
        Me.btnExportOS = New System.Windows.Forms.Button
        Me.dgOS = New System.Windows.Forms.DataGridView
        Me.grpOHCreate = New System.Windows.Forms.GroupBox
        Me.chk13Wks = New System.Windows.Forms.CheckBox
        Me.lblOSPath = New System.Windows.Forms.Label
        Me.lblOSRows = New System.Windows.Forms.Label
        Me.lblOSFileSize = New System.Windows.Forms.Label
        Me.lblOSDate = New System.Windows.Forms.Label
        Me.btnImportOS = New System.Windows.Forms.Button
        Me.grpOHclear = New System.Windows.Forms.GroupBox
        Me.cboSR = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtOSExt = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboOSDevice = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboOSNum = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboOSMode = New System.Windows.Forms.ComboBox
        Me.txtOSFile = New System.Windows.Forms.TextBox
        Me.btnClearOS = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grpUsers.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.grpOptional.SuspendLayout()
        Me.grpRSL.SuspendLayout()
        Me.grpModeSettings.SuspendLayout()
        Me.grpHostCnn.SuspendLayout()
        CType(Me.nudUploadMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDownloadMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpScans4.SuspendLayout()
        Me.grpScans3.SuspendLayout()
        Me.grpScans2.SuspendLayout()
        Me.grpScans1.SuspendLayout()
        CType(Me.dgScans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.grpItems3.SuspendLayout()
        Me.grpItems2.SuspendLayout()
        Me.grpItems1.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.grpCusts3.SuspendLayout()
        Me.grpCusts2.SuspendLayout()
        Me.grpCusts1.SuspendLayout()
        CType(Me.dgCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.grpPrice3.SuspendLayout()
        Me.grpPrice2.SuspendLayout()
        Me.grpPrice1.SuspendLayout()
        CType(Me.dgPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.dgClassesBrands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgClassesPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgClassesSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgClassesCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpClasses3.SuspendLayout()
        Me.grpClasses2.SuspendLayout()
        Me.grpClasses1.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.grpOHPublish.SuspendLayout()
        CType(Me.dgOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOHCreate.SuspendLayout()
        Me.grpOHclear.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUnlock
        '
        Me.btnUnlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnlock.Location = New System.Drawing.Point(717, 10)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(75, 23)
        Me.btnUnlock.TabIndex = 2
        Me.btnUnlock.Text = "Unlock"
        Me.btnUnlock.UseVisualStyleBackColor = True
        Me.btnUnlock.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(13, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(783, 522)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grpUsers)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(775, 496)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grpUsers
        '
        Me.grpUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpUsers.Controls.Add(Me.TabControl2)
        Me.grpUsers.Enabled = False
        Me.grpUsers.Location = New System.Drawing.Point(9, 188)
        Me.grpUsers.Name = "grpUsers"
        Me.grpUsers.Size = New System.Drawing.Size(757, 292)
        Me.grpUsers.TabIndex = 3
        Me.grpUsers.TabStop = False
        Me.grpUsers.Text = "User Accounts"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(18, 31)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(733, 249)
        Me.TabControl2.TabIndex = 14
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgSummary)
        Me.TabPage7.Controls.Add(Me.btnUserRefresh)
        Me.TabPage7.Controls.Add(Me.lblDESalesrepInstalls)
        Me.TabPage7.Controls.Add(Me.lblDEInstallations)
        Me.TabPage7.Controls.Add(Me.lblDECustomerInstalls)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(725, 223)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Summary"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgSummary
        '
        Me.dgSummary.AllowUserToAddRows = False
        Me.dgSummary.AllowUserToDeleteRows = False
        Me.dgSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSummary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSummary.Location = New System.Drawing.Point(6, 44)
        Me.dgSummary.Name = "dgSummary"
        Me.dgSummary.ReadOnly = True
        Me.dgSummary.RowHeadersVisible = False
        Me.dgSummary.Size = New System.Drawing.Size(713, 176)
        Me.dgSummary.TabIndex = 16
        '
        'btnUserRefresh
        '
        Me.btnUserRefresh.Location = New System.Drawing.Point(12, 15)
        Me.btnUserRefresh.Name = "btnUserRefresh"
        Me.btnUserRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnUserRefresh.TabIndex = 7
        Me.btnUserRefresh.Text = "Refresh"
        Me.btnUserRefresh.UseVisualStyleBackColor = True
        '
        'lblDESalesrepInstalls
        '
        Me.lblDESalesrepInstalls.AutoSize = True
        Me.lblDESalesrepInstalls.Location = New System.Drawing.Point(540, 20)
        Me.lblDESalesrepInstalls.Name = "lblDESalesrepInstalls"
        Me.lblDESalesrepInstalls.Size = New System.Drawing.Size(86, 13)
        Me.lblDESalesrepInstalls.TabIndex = 10
        Me.lblDESalesrepInstalls.Text = "Salesrep Installs:"
        '
        'lblDEInstallations
        '
        Me.lblDEInstallations.AutoSize = True
        Me.lblDEInstallations.Location = New System.Drawing.Point(107, 20)
        Me.lblDEInstallations.Name = "lblDEInstallations"
        Me.lblDEInstallations.Size = New System.Drawing.Size(68, 13)
        Me.lblDEInstallations.TabIndex = 8
        Me.lblDEInstallations.Text = "Installations: "
        '
        'lblDECustomerInstalls
        '
        Me.lblDECustomerInstalls.AutoSize = True
        Me.lblDECustomerInstalls.Location = New System.Drawing.Point(392, 20)
        Me.lblDECustomerInstalls.Name = "lblDECustomerInstalls"
        Me.lblDECustomerInstalls.Size = New System.Drawing.Size(89, 13)
        Me.lblDECustomerInstalls.TabIndex = 9
        Me.lblDECustomerInstalls.Text = "Customer Installs:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnUserAdd)
        Me.TabPage5.Controls.Add(Me.btnUserDelete)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.cboDevice)
        Me.TabPage5.Controls.Add(Me.lblTotalOrders)
        Me.TabPage5.Controls.Add(Me.lblLastOrdered)
        Me.TabPage5.Controls.Add(Me.dgOrders)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(725, 223)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Orders"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnUserAdd
        '
        Me.btnUserAdd.Location = New System.Drawing.Point(181, 8)
        Me.btnUserAdd.Name = "btnUserAdd"
        Me.btnUserAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnUserAdd.TabIndex = 21
        Me.btnUserAdd.Text = "Add"
        Me.btnUserAdd.UseVisualStyleBackColor = True
        '
        'btnUserDelete
        '
        Me.btnUserDelete.Location = New System.Drawing.Point(262, 8)
        Me.btnUserDelete.Name = "btnUserDelete"
        Me.btnUserDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnUserDelete.TabIndex = 20
        Me.btnUserDelete.Text = "Delete"
        Me.btnUserDelete.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "User"
        '
        'cboDevice
        '
        Me.cboDevice.FormattingEnabled = True
        Me.cboDevice.Location = New System.Drawing.Point(54, 10)
        Me.cboDevice.Name = "cboDevice"
        Me.cboDevice.Size = New System.Drawing.Size(121, 21)
        Me.cboDevice.TabIndex = 18
        '
        'lblTotalOrders
        '
        Me.lblTotalOrders.AutoSize = True
        Me.lblTotalOrders.Location = New System.Drawing.Point(562, 13)
        Me.lblTotalOrders.Name = "lblTotalOrders"
        Me.lblTotalOrders.Size = New System.Drawing.Size(68, 13)
        Me.lblTotalOrders.TabIndex = 17
        Me.lblTotalOrders.Text = "Total Orders:"
        '
        'lblLastOrdered
        '
        Me.lblLastOrdered.AutoSize = True
        Me.lblLastOrdered.Location = New System.Drawing.Point(363, 13)
        Me.lblLastOrdered.Name = "lblLastOrdered"
        Me.lblLastOrdered.Size = New System.Drawing.Size(74, 13)
        Me.lblLastOrdered.TabIndex = 16
        Me.lblLastOrdered.Text = "Last Ordered: "
        '
        'dgOrders
        '
        Me.dgOrders.AllowUserToAddRows = False
        Me.dgOrders.AllowUserToDeleteRows = False
        Me.dgOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgOrders.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOrders.Location = New System.Drawing.Point(6, 37)
        Me.dgOrders.Name = "dgOrders"
        Me.dgOrders.ReadOnly = True
        Me.dgOrders.RowHeadersVisible = False
        Me.dgOrders.Size = New System.Drawing.Size(713, 180)
        Me.dgOrders.TabIndex = 15
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnManualLoad)
        Me.TabPage6.Controls.Add(Me.txtManualLoad)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.grpOptional)
        Me.TabPage6.Controls.Add(Me.btnINISave)
        Me.TabPage6.Controls.Add(Me.btnINIDelete)
        Me.TabPage6.Controls.Add(Me.grpRSL)
        Me.TabPage6.Controls.Add(Me.grpModeSettings)
        Me.TabPage6.Controls.Add(Me.grpHostCnn)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.cboINI)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(725, 223)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnManualLoad
        '
        Me.btnManualLoad.Location = New System.Drawing.Point(574, 13)
        Me.btnManualLoad.Name = "btnManualLoad"
        Me.btnManualLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnManualLoad.TabIndex = 26
        Me.btnManualLoad.Text = "Load"
        Me.btnManualLoad.UseVisualStyleBackColor = True
        '
        'txtManualLoad
        '
        Me.txtManualLoad.Location = New System.Drawing.Point(468, 15)
        Me.txtManualLoad.Name = "txtManualLoad"
        Me.txtManualLoad.Size = New System.Drawing.Size(100, 20)
        Me.txtManualLoad.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(392, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Manual Load"
        '
        'grpOptional
        '
        Me.grpOptional.Controls.Add(Me.btnDealSave)
        Me.grpOptional.Controls.Add(Me.chkDisplayTicker)
        Me.grpOptional.Location = New System.Drawing.Point(356, 42)
        Me.grpOptional.Name = "grpOptional"
        Me.grpOptional.Size = New System.Drawing.Size(118, 83)
        Me.grpOptional.TabIndex = 23
        Me.grpOptional.TabStop = False
        Me.grpOptional.Text = "Optional"
        '
        'btnDealSave
        '
        Me.btnDealSave.Location = New System.Drawing.Point(24, 44)
        Me.btnDealSave.Name = "btnDealSave"
        Me.btnDealSave.Size = New System.Drawing.Size(75, 23)
        Me.btnDealSave.TabIndex = 24
        Me.btnDealSave.Text = "Save"
        Me.btnDealSave.UseVisualStyleBackColor = True
        '
        'chkDisplayTicker
        '
        Me.chkDisplayTicker.AutoSize = True
        Me.chkDisplayTicker.Location = New System.Drawing.Point(6, 21)
        Me.chkDisplayTicker.Name = "chkDisplayTicker"
        Me.chkDisplayTicker.Size = New System.Drawing.Size(93, 17)
        Me.chkDisplayTicker.TabIndex = 23
        Me.chkDisplayTicker.Text = "Display Ticker"
        Me.chkDisplayTicker.UseVisualStyleBackColor = True
        '
        'btnINISave
        '
        Me.btnINISave.Location = New System.Drawing.Point(194, 13)
        Me.btnINISave.Name = "btnINISave"
        Me.btnINISave.Size = New System.Drawing.Size(75, 23)
        Me.btnINISave.TabIndex = 22
        Me.btnINISave.Text = "Save"
        Me.btnINISave.UseVisualStyleBackColor = True
        '
        'btnINIDelete
        '
        Me.btnINIDelete.Location = New System.Drawing.Point(275, 13)
        Me.btnINIDelete.Name = "btnINIDelete"
        Me.btnINIDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnINIDelete.TabIndex = 21
        Me.btnINIDelete.Text = "Delete"
        Me.btnINIDelete.UseVisualStyleBackColor = True
        '
        'grpRSL
        '
        Me.grpRSL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRSL.Controls.Add(Me.txtLabelExpires)
        Me.grpRSL.Controls.Add(Me.chkLabelPrinting)
        Me.grpRSL.Controls.Add(Me.clbVersions)
        Me.grpRSL.Controls.Add(Me.clbSheets)
        Me.grpRSL.Location = New System.Drawing.Point(480, 42)
        Me.grpRSL.Name = "grpRSL"
        Me.grpRSL.Size = New System.Drawing.Size(239, 175)
        Me.grpRSL.TabIndex = 9
        Me.grpRSL.TabStop = False
        Me.grpRSL.Text = "Retail Shelf Labels"
        '
        'txtLabelExpires
        '
        Me.txtLabelExpires.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLabelExpires.Location = New System.Drawing.Point(129, 19)
        Me.txtLabelExpires.Name = "txtLabelExpires"
        Me.txtLabelExpires.ReadOnly = True
        Me.txtLabelExpires.Size = New System.Drawing.Size(104, 20)
        Me.txtLabelExpires.TabIndex = 25
        '
        'chkLabelPrinting
        '
        Me.chkLabelPrinting.AutoSize = True
        Me.chkLabelPrinting.Location = New System.Drawing.Point(9, 21)
        Me.chkLabelPrinting.Name = "chkLabelPrinting"
        Me.chkLabelPrinting.Size = New System.Drawing.Size(81, 17)
        Me.chkLabelPrinting.TabIndex = 24
        Me.chkLabelPrinting.Text = "Print Labels"
        Me.chkLabelPrinting.UseVisualStyleBackColor = True
        '
        'clbVersions
        '
        Me.clbVersions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbVersions.FormattingEnabled = True
        Me.clbVersions.Location = New System.Drawing.Point(6, 144)
        Me.clbVersions.Name = "clbVersions"
        Me.clbVersions.Size = New System.Drawing.Size(227, 4)
        Me.clbVersions.TabIndex = 1
        '
        'clbSheets
        '
        Me.clbSheets.FormattingEnabled = True
        Me.clbSheets.Location = New System.Drawing.Point(6, 44)
        Me.clbSheets.Name = "clbSheets"
        Me.clbSheets.Size = New System.Drawing.Size(227, 94)
        Me.clbSheets.TabIndex = 0
        '
        'grpModeSettings
        '
        Me.grpModeSettings.Controls.Add(Me.chkAutoLabels)
        Me.grpModeSettings.Controls.Add(Me.chkAutoUpdateFiles)
        Me.grpModeSettings.Controls.Add(Me.chkUnit4)
        Me.grpModeSettings.Controls.Add(Me.chkMultipleWarehouse)
        Me.grpModeSettings.Controls.Add(Me.chkUnit3)
        Me.grpModeSettings.Controls.Add(Me.chkUnit2)
        Me.grpModeSettings.Controls.Add(Me.chkUnit1)
        Me.grpModeSettings.Controls.Add(Me.lblCorpNos)
        Me.grpModeSettings.Controls.Add(Me.txtCorpCustNos)
        Me.grpModeSettings.Controls.Add(Me.chkClearScanner)
        Me.grpModeSettings.Controls.Add(Me.chkRetailInv)
        Me.grpModeSettings.Controls.Add(Me.chkPrice)
        Me.grpModeSettings.Controls.Add(Me.chkLabels)
        Me.grpModeSettings.Controls.Add(Me.chkPOs)
        Me.grpModeSettings.Controls.Add(Me.chkRoutes)
        Me.grpModeSettings.Controls.Add(Me.chkCredits)
        Me.grpModeSettings.Controls.Add(Me.chkPrebooks)
        Me.grpModeSettings.Controls.Add(Me.cboMode)
        Me.grpModeSettings.Location = New System.Drawing.Point(12, 131)
        Me.grpModeSettings.Name = "grpModeSettings"
        Me.grpModeSettings.Size = New System.Drawing.Size(462, 140)
        Me.grpModeSettings.TabIndex = 8
        Me.grpModeSettings.TabStop = False
        Me.grpModeSettings.Text = "Mode Settings"
        '
        'chkAutoLabels
        '
        Me.chkAutoLabels.AutoSize = True
        Me.chkAutoLabels.Location = New System.Drawing.Point(205, 97)
        Me.chkAutoLabels.Name = "chkAutoLabels"
        Me.chkAutoLabels.Size = New System.Drawing.Size(64, 17)
        Me.chkAutoLabels.TabIndex = 24
        Me.chkAutoLabels.Text = "ALabels"
        Me.chkAutoLabels.UseVisualStyleBackColor = True
        '
        'chkAutoUpdateFiles
        '
        Me.chkAutoUpdateFiles.AutoSize = True
        Me.chkAutoUpdateFiles.Location = New System.Drawing.Point(205, 120)
        Me.chkAutoUpdateFiles.Name = "chkAutoUpdateFiles"
        Me.chkAutoUpdateFiles.Size = New System.Drawing.Size(110, 17)
        Me.chkAutoUpdateFiles.TabIndex = 23
        Me.chkAutoUpdateFiles.Text = "Auto Update Files"
        Me.chkAutoUpdateFiles.UseVisualStyleBackColor = True
        '
        'chkUnit4
        '
        Me.chkUnit4.AutoSize = True
        Me.chkUnit4.Location = New System.Drawing.Point(341, 97)
        Me.chkUnit4.Name = "chkUnit4"
        Me.chkUnit4.Size = New System.Drawing.Size(54, 17)
        Me.chkUnit4.TabIndex = 22
        Me.chkUnit4.Text = "Unit 4"
        Me.chkUnit4.UseVisualStyleBackColor = True
        '
        'chkMultipleWarehouse
        '
        Me.chkMultipleWarehouse.AutoSize = True
        Me.chkMultipleWarehouse.Location = New System.Drawing.Point(205, 22)
        Me.chkMultipleWarehouse.Name = "chkMultipleWarehouse"
        Me.chkMultipleWarehouse.Size = New System.Drawing.Size(93, 17)
        Me.chkMultipleWarehouse.TabIndex = 17
        Me.chkMultipleWarehouse.Text = "Multiple Whse"
        Me.chkMultipleWarehouse.UseVisualStyleBackColor = True
        '
        'chkUnit3
        '
        Me.chkUnit3.AutoSize = True
        Me.chkUnit3.Location = New System.Drawing.Point(275, 97)
        Me.chkUnit3.Name = "chkUnit3"
        Me.chkUnit3.Size = New System.Drawing.Size(54, 17)
        Me.chkUnit3.TabIndex = 21
        Me.chkUnit3.Text = "Unit 3"
        Me.chkUnit3.UseVisualStyleBackColor = True
        '
        'chkUnit2
        '
        Me.chkUnit2.AutoSize = True
        Me.chkUnit2.Location = New System.Drawing.Point(341, 74)
        Me.chkUnit2.Name = "chkUnit2"
        Me.chkUnit2.Size = New System.Drawing.Size(54, 17)
        Me.chkUnit2.TabIndex = 20
        Me.chkUnit2.Text = "Unit 2"
        Me.chkUnit2.UseVisualStyleBackColor = True
        '
        'chkUnit1
        '
        Me.chkUnit1.AutoSize = True
        Me.chkUnit1.Location = New System.Drawing.Point(275, 74)
        Me.chkUnit1.Name = "chkUnit1"
        Me.chkUnit1.Size = New System.Drawing.Size(54, 17)
        Me.chkUnit1.TabIndex = 19
        Me.chkUnit1.Text = "Unit 1"
        Me.chkUnit1.UseVisualStyleBackColor = True
        '
        'lblCorpNos
        '
        Me.lblCorpNos.AutoSize = True
        Me.lblCorpNos.Location = New System.Drawing.Point(12, 51)
        Me.lblCorpNos.Name = "lblCorpNos"
        Me.lblCorpNos.Size = New System.Drawing.Size(59, 13)
        Me.lblCorpNos.TabIndex = 18
        Me.lblCorpNos.Text = "Customers:"
        '
        'txtCorpCustNos
        '
        Me.txtCorpCustNos.Location = New System.Drawing.Point(82, 49)
        Me.txtCorpCustNos.Name = "txtCorpCustNos"
        Me.txtCorpCustNos.Size = New System.Drawing.Size(374, 20)
        Me.txtCorpCustNos.TabIndex = 16
        '
        'chkClearScanner
        '
        Me.chkClearScanner.AutoSize = True
        Me.chkClearScanner.Location = New System.Drawing.Point(341, 22)
        Me.chkClearScanner.Name = "chkClearScanner"
        Me.chkClearScanner.Size = New System.Drawing.Size(93, 17)
        Me.chkClearScanner.TabIndex = 15
        Me.chkClearScanner.Text = "Clear Scanner"
        Me.chkClearScanner.UseVisualStyleBackColor = True
        '
        'chkRetailInv
        '
        Me.chkRetailInv.AutoSize = True
        Me.chkRetailInv.Location = New System.Drawing.Point(111, 97)
        Me.chkRetailInv.Name = "chkRetailInv"
        Me.chkRetailInv.Size = New System.Drawing.Size(71, 17)
        Me.chkRetailInv.TabIndex = 14
        Me.chkRetailInv.Text = "Retail Inv"
        Me.chkRetailInv.UseVisualStyleBackColor = True
        '
        'chkPrice
        '
        Me.chkPrice.AutoSize = True
        Me.chkPrice.Location = New System.Drawing.Point(13, 120)
        Me.chkPrice.Name = "chkPrice"
        Me.chkPrice.Size = New System.Drawing.Size(50, 17)
        Me.chkPrice.TabIndex = 13
        Me.chkPrice.Text = "Price"
        Me.chkPrice.UseVisualStyleBackColor = True
        '
        'chkLabels
        '
        Me.chkLabels.AutoSize = True
        Me.chkLabels.Location = New System.Drawing.Point(13, 97)
        Me.chkLabels.Name = "chkLabels"
        Me.chkLabels.Size = New System.Drawing.Size(57, 17)
        Me.chkLabels.TabIndex = 12
        Me.chkLabels.Text = "Labels"
        Me.chkLabels.UseVisualStyleBackColor = True
        '
        'chkPOs
        '
        Me.chkPOs.AutoSize = True
        Me.chkPOs.Location = New System.Drawing.Point(205, 74)
        Me.chkPOs.Name = "chkPOs"
        Me.chkPOs.Size = New System.Drawing.Size(46, 17)
        Me.chkPOs.TabIndex = 11
        Me.chkPOs.Text = "POs"
        Me.chkPOs.UseVisualStyleBackColor = True
        '
        'chkRoutes
        '
        Me.chkRoutes.AutoSize = True
        Me.chkRoutes.Location = New System.Drawing.Point(111, 120)
        Me.chkRoutes.Name = "chkRoutes"
        Me.chkRoutes.Size = New System.Drawing.Size(60, 17)
        Me.chkRoutes.TabIndex = 10
        Me.chkRoutes.Text = "Routes"
        Me.chkRoutes.UseVisualStyleBackColor = True
        '
        'chkCredits
        '
        Me.chkCredits.AutoSize = True
        Me.chkCredits.Location = New System.Drawing.Point(13, 74)
        Me.chkCredits.Name = "chkCredits"
        Me.chkCredits.Size = New System.Drawing.Size(58, 17)
        Me.chkCredits.TabIndex = 9
        Me.chkCredits.Text = "Credits"
        Me.chkCredits.UseVisualStyleBackColor = True
        '
        'chkPrebooks
        '
        Me.chkPrebooks.AutoSize = True
        Me.chkPrebooks.Location = New System.Drawing.Point(111, 74)
        Me.chkPrebooks.Name = "chkPrebooks"
        Me.chkPrebooks.Size = New System.Drawing.Size(71, 17)
        Me.chkPrebooks.TabIndex = 8
        Me.chkPrebooks.Text = "Prebooks"
        Me.chkPrebooks.UseVisualStyleBackColor = True
        '
        'cboMode
        '
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Location = New System.Drawing.Point(13, 22)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(169, 21)
        Me.cboMode.TabIndex = 0
        '
        'grpHostCnn
        '
        Me.grpHostCnn.Controls.Add(Me.Label5)
        Me.grpHostCnn.Controls.Add(Me.nudUploadMethod)
        Me.grpHostCnn.Controls.Add(Me.Label9)
        Me.grpHostCnn.Controls.Add(Me.nudDownloadMethod)
        Me.grpHostCnn.Controls.Add(Me.chkEnableSSL)
        Me.grpHostCnn.Controls.Add(Me.chkKeepAlive)
        Me.grpHostCnn.Controls.Add(Me.chkBinary)
        Me.grpHostCnn.Controls.Add(Me.chkPassive)
        Me.grpHostCnn.Controls.Add(Me.chkAutoCnn)
        Me.grpHostCnn.Controls.Add(Me.chkEventLog)
        Me.grpHostCnn.Location = New System.Drawing.Point(12, 42)
        Me.grpHostCnn.Name = "grpHostCnn"
        Me.grpHostCnn.Size = New System.Drawing.Size(338, 83)
        Me.grpHostCnn.TabIndex = 7
        Me.grpHostCnn.TabStop = False
        Me.grpHostCnn.Text = "Host Connection"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(193, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Upload Method"
        '
        'nudUploadMethod
        '
        Me.nudUploadMethod.Location = New System.Drawing.Point(287, 51)
        Me.nudUploadMethod.Name = "nudUploadMethod"
        Me.nudUploadMethod.Size = New System.Drawing.Size(38, 20)
        Me.nudUploadMethod.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(179, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Download Method"
        '
        'nudDownloadMethod
        '
        Me.nudDownloadMethod.Location = New System.Drawing.Point(287, 18)
        Me.nudDownloadMethod.Name = "nudDownloadMethod"
        Me.nudDownloadMethod.Size = New System.Drawing.Size(38, 20)
        Me.nudDownloadMethod.TabIndex = 12
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.Location = New System.Drawing.Point(87, 54)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(82, 17)
        Me.chkEnableSSL.TabIndex = 11
        Me.chkEnableSSL.Text = "Enable SSL"
        Me.chkEnableSSL.UseVisualStyleBackColor = True
        '
        'chkKeepAlive
        '
        Me.chkKeepAlive.AutoSize = True
        Me.chkKeepAlive.Location = New System.Drawing.Point(87, 36)
        Me.chkKeepAlive.Name = "chkKeepAlive"
        Me.chkKeepAlive.Size = New System.Drawing.Size(77, 17)
        Me.chkKeepAlive.TabIndex = 10
        Me.chkKeepAlive.Text = "Keep Alive"
        Me.chkKeepAlive.UseVisualStyleBackColor = True
        '
        'chkBinary
        '
        Me.chkBinary.AutoSize = True
        Me.chkBinary.Location = New System.Drawing.Point(87, 19)
        Me.chkBinary.Name = "chkBinary"
        Me.chkBinary.Size = New System.Drawing.Size(55, 17)
        Me.chkBinary.TabIndex = 9
        Me.chkBinary.Text = "Binary"
        Me.chkBinary.UseVisualStyleBackColor = True
        '
        'chkPassive
        '
        Me.chkPassive.AutoSize = True
        Me.chkPassive.Location = New System.Drawing.Point(6, 54)
        Me.chkPassive.Name = "chkPassive"
        Me.chkPassive.Size = New System.Drawing.Size(63, 17)
        Me.chkPassive.TabIndex = 8
        Me.chkPassive.Text = "Passive"
        Me.chkPassive.UseVisualStyleBackColor = True
        '
        'chkAutoCnn
        '
        Me.chkAutoCnn.AutoSize = True
        Me.chkAutoCnn.Location = New System.Drawing.Point(6, 36)
        Me.chkAutoCnn.Name = "chkAutoCnn"
        Me.chkAutoCnn.Size = New System.Drawing.Size(70, 17)
        Me.chkAutoCnn.TabIndex = 7
        Me.chkAutoCnn.Text = "Auto Cnn"
        Me.chkAutoCnn.UseVisualStyleBackColor = True
        '
        'chkEventLog
        '
        Me.chkEventLog.AutoSize = True
        Me.chkEventLog.Location = New System.Drawing.Point(6, 19)
        Me.chkEventLog.Name = "chkEventLog"
        Me.chkEventLog.Size = New System.Drawing.Size(75, 17)
        Me.chkEventLog.TabIndex = 6
        Me.chkEventLog.Text = "Event Log"
        Me.chkEventLog.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "File"
        '
        'cboINI
        '
        Me.cboINI.FormattingEnabled = True
        Me.cboINI.Location = New System.Drawing.Point(57, 15)
        Me.cboINI.Name = "cboINI"
        Me.cboINI.Size = New System.Drawing.Size(121, 21)
        Me.cboINI.TabIndex = 2
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtDBPass)
        Me.GroupBox8.Controls.Add(Me.txtDBUser)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.txtHostPass)
        Me.GroupBox8.Controls.Add(Me.txtHostAccount)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.btnAuthorize)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.txtAuthPass)
        Me.GroupBox8.Controls.Add(Me.txtAuthUser)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(757, 179)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Authorization"
        '
        'txtDBPass
        '
        Me.txtDBPass.Location = New System.Drawing.Point(108, 153)
        Me.txtDBPass.Name = "txtDBPass"
        Me.txtDBPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDBPass.Size = New System.Drawing.Size(91, 20)
        Me.txtDBPass.TabIndex = 13
        Me.txtDBPass.Text = "<db-password>"
        '
        'txtDBUser
        '
        Me.txtDBUser.Location = New System.Drawing.Point(11, 153)
        Me.txtDBUser.Name = "txtDBUser"
        Me.txtDBUser.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDBUser.Size = New System.Drawing.Size(91, 20)
        Me.txtDBUser.TabIndex = 12
        Me.txtDBUser.Text = "sa"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 13)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Database "
        '
        'txtHostPass
        '
        Me.txtHostPass.Location = New System.Drawing.Point(106, 112)
        Me.txtHostPass.Name = "txtHostPass"
        Me.txtHostPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHostPass.Size = New System.Drawing.Size(91, 20)
        Me.txtHostPass.TabIndex = 10
        '
        'txtHostAccount
        '
        Me.txtHostAccount.Location = New System.Drawing.Point(9, 112)
        Me.txtHostAccount.Name = "txtHostAccount"
        Me.txtHostAccount.Size = New System.Drawing.Size(91, 20)
        Me.txtHostAccount.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Account"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnLicense)
        Me.GroupBox9.Controls.Add(Me.txtLicApp)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.txtLicWin)
        Me.GroupBox9.Controls.Add(Me.lblAuthMsg)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.txtDACExpiration)
        Me.GroupBox9.Controls.Add(Me.txtDACServer)
        Me.GroupBox9.Enabled = False
        Me.GroupBox9.Location = New System.Drawing.Point(309, 17)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(438, 115)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Server Settings"
        '
        'btnLicense
        '
        Me.btnLicense.Location = New System.Drawing.Point(221, 73)
        Me.btnLicense.Name = "btnLicense"
        Me.btnLicense.Size = New System.Drawing.Size(75, 23)
        Me.btnLicense.TabIndex = 13
        Me.btnLicense.Text = "License"
        Me.btnLicense.UseVisualStyleBackColor = True
        '
        'txtLicApp
        '
        Me.txtLicApp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicApp.Location = New System.Drawing.Point(170, 73)
        Me.txtLicApp.Name = "txtLicApp"
        Me.txtLicApp.ReadOnly = True
        Me.txtLicApp.Size = New System.Drawing.Size(42, 20)
        Me.txtLicApp.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(25, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "License (w/a)"
        '
        'txtLicWin
        '
        Me.txtLicWin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicWin.Location = New System.Drawing.Point(108, 73)
        Me.txtLicWin.Name = "txtLicWin"
        Me.txtLicWin.ReadOnly = True
        Me.txtLicWin.Size = New System.Drawing.Size(42, 20)
        Me.txtLicWin.TabIndex = 10
        '
        'lblAuthMsg
        '
        Me.lblAuthMsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuthMsg.Location = New System.Drawing.Point(218, 19)
        Me.lblAuthMsg.Name = "lblAuthMsg"
        Me.lblAuthMsg.Size = New System.Drawing.Size(214, 44)
        Me.lblAuthMsg.TabIndex = 9
        Me.lblAuthMsg.Text = "Authorization is expired."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Expiration"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Company"
        '
        'txtDACExpiration
        '
        Me.txtDACExpiration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDACExpiration.Location = New System.Drawing.Point(108, 47)
        Me.txtDACExpiration.Name = "txtDACExpiration"
        Me.txtDACExpiration.ReadOnly = True
        Me.txtDACExpiration.Size = New System.Drawing.Size(104, 20)
        Me.txtDACExpiration.TabIndex = 2
        '
        'txtDACServer
        '
        Me.txtDACServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDACServer.Location = New System.Drawing.Point(108, 19)
        Me.txtDACServer.Name = "txtDACServer"
        Me.txtDACServer.ReadOnly = True
        Me.txtDACServer.Size = New System.Drawing.Size(104, 20)
        Me.txtDACServer.TabIndex = 0
        '
        'btnAuthorize
        '
        Me.btnAuthorize.Location = New System.Drawing.Point(216, 109)
        Me.btnAuthorize.Name = "btnAuthorize"
        Me.btnAuthorize.Size = New System.Drawing.Size(75, 23)
        Me.btnAuthorize.TabIndex = 6
        Me.btnAuthorize.Text = "Authorize"
        Me.btnAuthorize.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(108, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Authorization Code"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "You must be authorized to use DAC Express.  Please enter a valid authorization co" & _
            "de and password."
        '
        'txtAuthPass
        '
        Me.txtAuthPass.Location = New System.Drawing.Point(106, 73)
        Me.txtAuthPass.Name = "txtAuthPass"
        Me.txtAuthPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAuthPass.Size = New System.Drawing.Size(91, 20)
        Me.txtAuthPass.TabIndex = 2
        '
        'txtAuthUser
        '
        Me.txtAuthUser.Location = New System.Drawing.Point(9, 73)
        Me.txtAuthUser.Name = "txtAuthUser"
        Me.txtAuthUser.Size = New System.Drawing.Size(91, 20)
        Me.txtAuthUser.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpScans4)
        Me.TabPage1.Controls.Add(Me.grpScans3)
        Me.TabPage1.Controls.Add(Me.grpScans2)
        Me.TabPage1.Controls.Add(Me.grpScans1)
        Me.TabPage1.Controls.Add(Me.dgScans)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(775, 496)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Scans"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpScans4
        '
        Me.grpScans4.Controls.Add(Me.btnPublishScans)
        Me.grpScans4.Enabled = False
        Me.grpScans4.Location = New System.Drawing.Point(3, 219)
        Me.grpScans4.Name = "grpScans4"
        Me.grpScans4.Size = New System.Drawing.Size(208, 46)
        Me.grpScans4.TabIndex = 4
        Me.grpScans4.TabStop = False
        Me.grpScans4.Text = "Step 3: Publish to DE Site"
        '
        'btnPublishScans
        '
        Me.btnPublishScans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPublishScans.Enabled = False
        Me.btnPublishScans.Location = New System.Drawing.Point(106, 19)
        Me.btnPublishScans.Name = "btnPublishScans"
        Me.btnPublishScans.Size = New System.Drawing.Size(96, 23)
        Me.btnPublishScans.TabIndex = 3
        Me.btnPublishScans.Text = "Publish"
        Me.btnPublishScans.UseVisualStyleBackColor = True
        '
        'grpScans3
        '
        Me.grpScans3.Controls.Add(Me.btnExportScansU2)
        Me.grpScans3.Controls.Add(Me.btnExportScansU1)
        Me.grpScans3.Controls.Add(Me.btnExportScansU3)
        Me.grpScans3.Controls.Add(Me.btnImportScansU4)
        Me.grpScans3.Controls.Add(Me.btnImportScansU3)
        Me.grpScans3.Controls.Add(Me.btnImportScansU1)
        Me.grpScans3.Controls.Add(Me.btnImportScansU2)
        Me.grpScans3.Controls.Add(Me.btnExportScansU4)
        Me.grpScans3.Enabled = False
        Me.grpScans3.Location = New System.Drawing.Point(6, 355)
        Me.grpScans3.Name = "grpScans3"
        Me.grpScans3.Size = New System.Drawing.Size(208, 135)
        Me.grpScans3.TabIndex = 3
        Me.grpScans3.TabStop = False
        Me.grpScans3.Text = "Step 3: Add from Item File"
        Me.grpScans3.Visible = False
        '
        'btnExportScansU2
        '
        Me.btnExportScansU2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportScansU2.Location = New System.Drawing.Point(106, 19)
        Me.btnExportScansU2.Name = "btnExportScansU2"
        Me.btnExportScansU2.Size = New System.Drawing.Size(96, 23)
        Me.btnExportScansU2.TabIndex = 9
        Me.btnExportScansU2.Text = "Export U2"
        Me.btnExportScansU2.UseVisualStyleBackColor = True
        '
        'btnExportScansU1
        '
        Me.btnExportScansU1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportScansU1.Location = New System.Drawing.Point(106, 45)
        Me.btnExportScansU1.Name = "btnExportScansU1"
        Me.btnExportScansU1.Size = New System.Drawing.Size(96, 23)
        Me.btnExportScansU1.TabIndex = 8
        Me.btnExportScansU1.Text = "Export U1"
        Me.btnExportScansU1.UseVisualStyleBackColor = True
        '
        'btnExportScansU3
        '
        Me.btnExportScansU3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportScansU3.Location = New System.Drawing.Point(106, 71)
        Me.btnExportScansU3.Name = "btnExportScansU3"
        Me.btnExportScansU3.Size = New System.Drawing.Size(96, 23)
        Me.btnExportScansU3.TabIndex = 7
        Me.btnExportScansU3.Text = "Export U3"
        Me.btnExportScansU3.UseVisualStyleBackColor = True
        '
        'btnImportScansU4
        '
        Me.btnImportScansU4.Location = New System.Drawing.Point(6, 97)
        Me.btnImportScansU4.Name = "btnImportScansU4"
        Me.btnImportScansU4.Size = New System.Drawing.Size(96, 23)
        Me.btnImportScansU4.TabIndex = 6
        Me.btnImportScansU4.Text = "Import U4"
        Me.btnImportScansU4.UseVisualStyleBackColor = True
        '
        'btnImportScansU3
        '
        Me.btnImportScansU3.Location = New System.Drawing.Point(6, 71)
        Me.btnImportScansU3.Name = "btnImportScansU3"
        Me.btnImportScansU3.Size = New System.Drawing.Size(96, 23)
        Me.btnImportScansU3.TabIndex = 5
        Me.btnImportScansU3.Text = "Import U3"
        Me.btnImportScansU3.UseVisualStyleBackColor = True
        '
        'btnImportScansU1
        '
        Me.btnImportScansU1.Location = New System.Drawing.Point(6, 45)
        Me.btnImportScansU1.Name = "btnImportScansU1"
        Me.btnImportScansU1.Size = New System.Drawing.Size(96, 23)
        Me.btnImportScansU1.TabIndex = 4
        Me.btnImportScansU1.Text = "Import U1"
        Me.btnImportScansU1.UseVisualStyleBackColor = True
        '
        'btnImportScansU2
        '
        Me.btnImportScansU2.Location = New System.Drawing.Point(6, 19)
        Me.btnImportScansU2.Name = "btnImportScansU2"
        Me.btnImportScansU2.Size = New System.Drawing.Size(96, 23)
        Me.btnImportScansU2.TabIndex = 2
        Me.btnImportScansU2.Text = "Import U2"
        Me.btnImportScansU2.UseVisualStyleBackColor = True
        '
        'btnExportScansU4
        '
        Me.btnExportScansU4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportScansU4.Location = New System.Drawing.Point(106, 97)
        Me.btnExportScansU4.Name = "btnExportScansU4"
        Me.btnExportScansU4.Size = New System.Drawing.Size(96, 23)
        Me.btnExportScansU4.TabIndex = 3
        Me.btnExportScansU4.Text = "Export U4"
        Me.btnExportScansU4.UseVisualStyleBackColor = True
        '
        'grpScans2
        '
        Me.grpScans2.Controls.Add(Me.Label20)
        Me.grpScans2.Controls.Add(Me.Label19)
        Me.grpScans2.Controls.Add(Me.btnProbUPCs)
        Me.grpScans2.Controls.Add(Me.btnExportScans)
        Me.grpScans2.Enabled = False
        Me.grpScans2.Location = New System.Drawing.Point(6, 134)
        Me.grpScans2.Name = "grpScans2"
        Me.grpScans2.Size = New System.Drawing.Size(208, 79)
        Me.grpScans2.TabIndex = 2
        Me.grpScans2.TabStop = False
        Me.grpScans2.Text = "Step 2: Add from UPC File"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 13)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Item Number: <= 6 digits"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "UPC Codes: <= 15 digits"
        '
        'btnProbUPCs
        '
        Me.btnProbUPCs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProbUPCs.Enabled = False
        Me.btnProbUPCs.Location = New System.Drawing.Point(106, 50)
        Me.btnProbUPCs.Name = "btnProbUPCs"
        Me.btnProbUPCs.Size = New System.Drawing.Size(96, 23)
        Me.btnProbUPCs.TabIndex = 11
        Me.btnProbUPCs.Text = "Problem UPCs"
        Me.btnProbUPCs.UseVisualStyleBackColor = True
        '
        'btnExportScans
        '
        Me.btnExportScans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportScans.Enabled = False
        Me.btnExportScans.Location = New System.Drawing.Point(6, 50)
        Me.btnExportScans.Name = "btnExportScans"
        Me.btnExportScans.Size = New System.Drawing.Size(96, 23)
        Me.btnExportScans.TabIndex = 3
        Me.btnExportScans.Text = "Export to File"
        Me.btnExportScans.UseVisualStyleBackColor = True
        '
        'grpScans1
        '
        Me.grpScans1.Controls.Add(Me.btnDupScans)
        Me.grpScans1.Controls.Add(Me.btnImportScans)
        Me.grpScans1.Controls.Add(Me.txtScansFile)
        Me.grpScans1.Controls.Add(Me.btnClearScans)
        Me.grpScans1.Enabled = False
        Me.grpScans1.Location = New System.Drawing.Point(6, 13)
        Me.grpScans1.Name = "grpScans1"
        Me.grpScans1.Size = New System.Drawing.Size(208, 115)
        Me.grpScans1.TabIndex = 2
        Me.grpScans1.TabStop = False
        Me.grpScans1.Text = "Step 1 : Clear Export File"
        '
        'btnDupScans
        '
        Me.btnDupScans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDupScans.Enabled = False
        Me.btnDupScans.Location = New System.Drawing.Point(106, 77)
        Me.btnDupScans.Name = "btnDupScans"
        Me.btnDupScans.Size = New System.Drawing.Size(96, 23)
        Me.btnDupScans.TabIndex = 6
        Me.btnDupScans.Text = "Duplicates"
        Me.btnDupScans.UseVisualStyleBackColor = True
        '
        'btnImportScans
        '
        Me.btnImportScans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportScans.Location = New System.Drawing.Point(106, 48)
        Me.btnImportScans.Name = "btnImportScans"
        Me.btnImportScans.Size = New System.Drawing.Size(96, 23)
        Me.btnImportScans.TabIndex = 2
        Me.btnImportScans.Text = "Import to Grid"
        Me.btnImportScans.UseVisualStyleBackColor = True
        '
        'txtScansFile
        '
        Me.txtScansFile.Location = New System.Drawing.Point(6, 21)
        Me.txtScansFile.Name = "txtScansFile"
        Me.txtScansFile.Size = New System.Drawing.Size(83, 20)
        Me.txtScansFile.TabIndex = 2
        Me.txtScansFile.Text = "SCANS.DAT"
        '
        'btnClearScans
        '
        Me.btnClearScans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearScans.Location = New System.Drawing.Point(106, 19)
        Me.btnClearScans.Name = "btnClearScans"
        Me.btnClearScans.Size = New System.Drawing.Size(96, 23)
        Me.btnClearScans.TabIndex = 4
        Me.btnClearScans.Text = "Clear File"
        Me.btnClearScans.UseVisualStyleBackColor = True
        '
        'dgScans
        '
        Me.dgScans.AllowUserToAddRows = False
        Me.dgScans.AllowUserToDeleteRows = False
        Me.dgScans.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgScans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgScans.Location = New System.Drawing.Point(232, 13)
        Me.dgScans.Name = "dgScans"
        Me.dgScans.ReadOnly = True
        Me.dgScans.Size = New System.Drawing.Size(537, 477)
        Me.dgScans.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpItems3)
        Me.TabPage2.Controls.Add(Me.grpItems2)
        Me.TabPage2.Controls.Add(Me.grpItems1)
        Me.TabPage2.Controls.Add(Me.dgItems)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(775, 496)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Items"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpItems3
        '
        Me.grpItems3.Controls.Add(Me.btnPublishItems)
        Me.grpItems3.Enabled = False
        Me.grpItems3.Location = New System.Drawing.Point(6, 235)
        Me.grpItems3.Name = "grpItems3"
        Me.grpItems3.Size = New System.Drawing.Size(208, 46)
        Me.grpItems3.TabIndex = 5
        Me.grpItems3.TabStop = False
        Me.grpItems3.Text = "Step 3: Publish to DE Site"
        '
        'btnPublishItems
        '
        Me.btnPublishItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPublishItems.Enabled = False
        Me.btnPublishItems.Location = New System.Drawing.Point(106, 19)
        Me.btnPublishItems.Name = "btnPublishItems"
        Me.btnPublishItems.Size = New System.Drawing.Size(96, 23)
        Me.btnPublishItems.TabIndex = 3
        Me.btnPublishItems.Text = "Publish"
        Me.btnPublishItems.UseVisualStyleBackColor = True
        '
        'grpItems2
        '
        Me.grpItems2.Controls.Add(Me.Label15)
        Me.grpItems2.Controls.Add(Me.btnProbItems)
        Me.grpItems2.Controls.Add(Me.Label14)
        Me.grpItems2.Controls.Add(Me.btnItemsExport)
        Me.grpItems2.Controls.Add(Me.Label13)
        Me.grpItems2.Enabled = False
        Me.grpItems2.Location = New System.Drawing.Point(6, 129)
        Me.grpItems2.Name = "grpItems2"
        Me.grpItems2.Size = New System.Drawing.Size(208, 100)
        Me.grpItems2.TabIndex = 4
        Me.grpItems2.TabStop = False
        Me.grpItems2.Text = "Step 2: Add from Item File"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "UPC Codes: <= 15 digits"
        '
        'btnProbItems
        '
        Me.btnProbItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProbItems.Enabled = False
        Me.btnProbItems.Location = New System.Drawing.Point(106, 71)
        Me.btnProbItems.Name = "btnProbItems"
        Me.btnProbItems.Size = New System.Drawing.Size(96, 23)
        Me.btnProbItems.TabIndex = 9
        Me.btnProbItems.Text = "Problem Items"
        Me.btnProbItems.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(169, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Item Description: <= 35 characters"
        '
        'btnItemsExport
        '
        Me.btnItemsExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemsExport.Enabled = False
        Me.btnItemsExport.Location = New System.Drawing.Point(6, 71)
        Me.btnItemsExport.Name = "btnItemsExport"
        Me.btnItemsExport.Size = New System.Drawing.Size(96, 23)
        Me.btnItemsExport.TabIndex = 3
        Me.btnItemsExport.Text = "Export to File"
        Me.btnItemsExport.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Item Number: <= 6 digits"
        '
        'grpItems1
        '
        Me.grpItems1.Controls.Add(Me.btnItemDup)
        Me.grpItems1.Controls.Add(Me.btnItemsImport)
        Me.grpItems1.Controls.Add(Me.txtItemsFile)
        Me.grpItems1.Controls.Add(Me.btnItemsClear)
        Me.grpItems1.Enabled = False
        Me.grpItems1.Location = New System.Drawing.Point(6, 12)
        Me.grpItems1.Name = "grpItems1"
        Me.grpItems1.Size = New System.Drawing.Size(208, 111)
        Me.grpItems1.TabIndex = 3
        Me.grpItems1.TabStop = False
        Me.grpItems1.Text = "Step 1 : Clear Export File"
        '
        'btnItemDup
        '
        Me.btnItemDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemDup.Enabled = False
        Me.btnItemDup.Location = New System.Drawing.Point(106, 77)
        Me.btnItemDup.Name = "btnItemDup"
        Me.btnItemDup.Size = New System.Drawing.Size(96, 23)
        Me.btnItemDup.TabIndex = 5
        Me.btnItemDup.Text = "Duplicates"
        Me.btnItemDup.UseVisualStyleBackColor = True
        '
        'btnItemsImport
        '
        Me.btnItemsImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemsImport.Location = New System.Drawing.Point(106, 48)
        Me.btnItemsImport.Name = "btnItemsImport"
        Me.btnItemsImport.Size = New System.Drawing.Size(96, 23)
        Me.btnItemsImport.TabIndex = 2
        Me.btnItemsImport.Text = "Import to Grid"
        Me.btnItemsImport.UseVisualStyleBackColor = True
        '
        'txtItemsFile
        '
        Me.txtItemsFile.Location = New System.Drawing.Point(6, 21)
        Me.txtItemsFile.Name = "txtItemsFile"
        Me.txtItemsFile.Size = New System.Drawing.Size(83, 20)
        Me.txtItemsFile.TabIndex = 2
        Me.txtItemsFile.Text = "ITEMS.DAT"
        '
        'btnItemsClear
        '
        Me.btnItemsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemsClear.Location = New System.Drawing.Point(106, 19)
        Me.btnItemsClear.Name = "btnItemsClear"
        Me.btnItemsClear.Size = New System.Drawing.Size(96, 23)
        Me.btnItemsClear.TabIndex = 4
        Me.btnItemsClear.Text = "Clear File"
        Me.btnItemsClear.UseVisualStyleBackColor = True
        '
        'dgItems
        '
        Me.dgItems.AllowUserToAddRows = False
        Me.dgItems.AllowUserToDeleteRows = False
        Me.dgItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.Location = New System.Drawing.Point(233, 14)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.ReadOnly = True
        Me.dgItems.Size = New System.Drawing.Size(536, 476)
        Me.dgItems.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpCusts3)
        Me.TabPage3.Controls.Add(Me.grpCusts2)
        Me.TabPage3.Controls.Add(Me.grpCusts1)
        Me.TabPage3.Controls.Add(Me.dgCusts)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(775, 496)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Custs"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpCusts3
        '
        Me.grpCusts3.Controls.Add(Me.btnPublishCusts)
        Me.grpCusts3.Enabled = False
        Me.grpCusts3.Location = New System.Drawing.Point(3, 235)
        Me.grpCusts3.Name = "grpCusts3"
        Me.grpCusts3.Size = New System.Drawing.Size(208, 46)
        Me.grpCusts3.TabIndex = 7
        Me.grpCusts3.TabStop = False
        Me.grpCusts3.Text = "Step 3: Publish to DE Site"
        '
        'btnPublishCusts
        '
        Me.btnPublishCusts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPublishCusts.Enabled = False
        Me.btnPublishCusts.Location = New System.Drawing.Point(106, 19)
        Me.btnPublishCusts.Name = "btnPublishCusts"
        Me.btnPublishCusts.Size = New System.Drawing.Size(96, 23)
        Me.btnPublishCusts.TabIndex = 3
        Me.btnPublishCusts.Text = "Publish"
        Me.btnPublishCusts.UseVisualStyleBackColor = True
        '
        'grpCusts2
        '
        Me.grpCusts2.Controls.Add(Me.Label18)
        Me.grpCusts2.Controls.Add(Me.Label16)
        Me.grpCusts2.Controls.Add(Me.Label17)
        Me.grpCusts2.Controls.Add(Me.btnProbCusts)
        Me.grpCusts2.Controls.Add(Me.btnCustsExport)
        Me.grpCusts2.Enabled = False
        Me.grpCusts2.Location = New System.Drawing.Point(6, 127)
        Me.grpCusts2.Name = "grpCusts2"
        Me.grpCusts2.Size = New System.Drawing.Size(208, 91)
        Me.grpCusts2.TabIndex = 6
        Me.grpCusts2.TabStop = False
        Me.grpCusts2.Text = "Step 2: Add from Customer File"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Salesrep Code: <= 6 digits"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Customer Name: <= 35 characters"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(145, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Customer Number: <= 6 digits"
        '
        'btnProbCusts
        '
        Me.btnProbCusts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProbCusts.Enabled = False
        Me.btnProbCusts.Location = New System.Drawing.Point(103, 62)
        Me.btnProbCusts.Name = "btnProbCusts"
        Me.btnProbCusts.Size = New System.Drawing.Size(96, 23)
        Me.btnProbCusts.TabIndex = 10
        Me.btnProbCusts.Text = "Problem Custs"
        Me.btnProbCusts.UseVisualStyleBackColor = True
        '
        'btnCustsExport
        '
        Me.btnCustsExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustsExport.Enabled = False
        Me.btnCustsExport.Location = New System.Drawing.Point(6, 62)
        Me.btnCustsExport.Name = "btnCustsExport"
        Me.btnCustsExport.Size = New System.Drawing.Size(96, 23)
        Me.btnCustsExport.TabIndex = 3
        Me.btnCustsExport.Text = "Export to File"
        Me.btnCustsExport.UseVisualStyleBackColor = True
        '
        'grpCusts1
        '
        Me.grpCusts1.Controls.Add(Me.btnDupCusts)
        Me.grpCusts1.Controls.Add(Me.btnCustsImport)
        Me.grpCusts1.Controls.Add(Me.txtCustsFile)
        Me.grpCusts1.Controls.Add(Me.btnCustsClear)
        Me.grpCusts1.Enabled = False
        Me.grpCusts1.Location = New System.Drawing.Point(6, 12)
        Me.grpCusts1.Name = "grpCusts1"
        Me.grpCusts1.Size = New System.Drawing.Size(208, 109)
        Me.grpCusts1.TabIndex = 5
        Me.grpCusts1.TabStop = False
        Me.grpCusts1.Text = "Step 1 : Clear Export File"
        '
        'btnDupCusts
        '
        Me.btnDupCusts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDupCusts.Enabled = False
        Me.btnDupCusts.Location = New System.Drawing.Point(106, 77)
        Me.btnDupCusts.Name = "btnDupCusts"
        Me.btnDupCusts.Size = New System.Drawing.Size(96, 23)
        Me.btnDupCusts.TabIndex = 6
        Me.btnDupCusts.Text = "Duplicates"
        Me.btnDupCusts.UseVisualStyleBackColor = True
        '
        'btnCustsImport
        '
        Me.btnCustsImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustsImport.Location = New System.Drawing.Point(106, 48)
        Me.btnCustsImport.Name = "btnCustsImport"
        Me.btnCustsImport.Size = New System.Drawing.Size(96, 23)
        Me.btnCustsImport.TabIndex = 2
        Me.btnCustsImport.Text = "Import to Grid"
        Me.btnCustsImport.UseVisualStyleBackColor = True
        '
        'txtCustsFile
        '
        Me.txtCustsFile.Location = New System.Drawing.Point(6, 21)
        Me.txtCustsFile.Name = "txtCustsFile"
        Me.txtCustsFile.Size = New System.Drawing.Size(83, 20)
        Me.txtCustsFile.TabIndex = 2
        Me.txtCustsFile.Text = "CUSTS.DAT"
        '
        'btnCustsClear
        '
        Me.btnCustsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustsClear.Location = New System.Drawing.Point(106, 19)
        Me.btnCustsClear.Name = "btnCustsClear"
        Me.btnCustsClear.Size = New System.Drawing.Size(96, 23)
        Me.btnCustsClear.TabIndex = 4
        Me.btnCustsClear.Text = "Clear File"
        Me.btnCustsClear.UseVisualStyleBackColor = True
        '
        'dgCusts
        '
        Me.dgCusts.AllowUserToAddRows = False
        Me.dgCusts.AllowUserToDeleteRows = False
        Me.dgCusts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCusts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCusts.Location = New System.Drawing.Point(230, 12)
        Me.dgCusts.Name = "dgCusts"
        Me.dgCusts.ReadOnly = True
        Me.dgCusts.Size = New System.Drawing.Size(542, 481)
        Me.dgCusts.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lbxLog)
        Me.TabPage8.Controls.Add(Me.grpPrice3)
        Me.TabPage8.Controls.Add(Me.grpPrice2)
        Me.TabPage8.Controls.Add(Me.grpPrice1)
        Me.TabPage8.Controls.Add(Me.dgPrice)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(775, 496)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Pricing"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'lbxLog
        '
        Me.lbxLog.FormattingEnabled = True
        Me.lbxLog.Location = New System.Drawing.Point(4, 342)
        Me.lbxLog.Name = "lbxLog"
        Me.lbxLog.Size = New System.Drawing.Size(208, 147)
        Me.lbxLog.TabIndex = 5
        '
        'grpPrice3
        '
        Me.grpPrice3.Controls.Add(Me.btnPricePublish)
        Me.grpPrice3.Enabled = False
        Me.grpPrice3.Location = New System.Drawing.Point(4, 285)
        Me.grpPrice3.Name = "grpPrice3"
        Me.grpPrice3.Size = New System.Drawing.Size(208, 46)
        Me.grpPrice3.TabIndex = 11
        Me.grpPrice3.TabStop = False
        Me.grpPrice3.Text = "Step 3: Publish to DE Site"
        '
        'btnPricePublish
        '
        Me.btnPricePublish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPricePublish.Location = New System.Drawing.Point(106, 19)
        Me.btnPricePublish.Name = "btnPricePublish"
        Me.btnPricePublish.Size = New System.Drawing.Size(96, 23)
        Me.btnPricePublish.TabIndex = 3
        Me.btnPricePublish.Text = "Publish"
        Me.btnPricePublish.UseVisualStyleBackColor = True
        '
        'grpPrice2
        '
        Me.grpPrice2.Controls.Add(Me.btnPriceExport)
        Me.grpPrice2.Enabled = False
        Me.grpPrice2.Location = New System.Drawing.Point(4, 204)
        Me.grpPrice2.Name = "grpPrice2"
        Me.grpPrice2.Size = New System.Drawing.Size(208, 75)
        Me.grpPrice2.TabIndex = 10
        Me.grpPrice2.TabStop = False
        Me.grpPrice2.Text = "Step 2: Add from Price File"
        '
        'btnPriceExport
        '
        Me.btnPriceExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPriceExport.Location = New System.Drawing.Point(106, 19)
        Me.btnPriceExport.Name = "btnPriceExport"
        Me.btnPriceExport.Size = New System.Drawing.Size(96, 23)
        Me.btnPriceExport.TabIndex = 3
        Me.btnPriceExport.Text = "Export to File"
        Me.btnPriceExport.UseVisualStyleBackColor = True
        '
        'grpPrice1
        '
        Me.grpPrice1.Controls.Add(Me.btnCancelUpdate)
        Me.grpPrice1.Controls.Add(Me.lblPriceChanges)
        Me.grpPrice1.Controls.Add(Me.btnUpdatePrices)
        Me.grpPrice1.Controls.Add(Me.btnPriceClear)
        Me.grpPrice1.Controls.Add(Me.cboPriceType)
        Me.grpPrice1.Controls.Add(Me.txtPriceSRNum)
        Me.grpPrice1.Controls.Add(Me.lblPriceSRNum)
        Me.grpPrice1.Controls.Add(Me.btnPriceImport)
        Me.grpPrice1.Controls.Add(Me.txtPriceFile)
        Me.grpPrice1.Enabled = False
        Me.grpPrice1.Location = New System.Drawing.Point(4, 8)
        Me.grpPrice1.Name = "grpPrice1"
        Me.grpPrice1.Size = New System.Drawing.Size(208, 190)
        Me.grpPrice1.TabIndex = 9
        Me.grpPrice1.TabStop = False
        Me.grpPrice1.Text = "Step 1 : Clear Export File"
        '
        'btnCancelUpdate
        '
        Me.btnCancelUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelUpdate.Location = New System.Drawing.Point(106, 147)
        Me.btnCancelUpdate.Name = "btnCancelUpdate"
        Me.btnCancelUpdate.Size = New System.Drawing.Size(96, 23)
        Me.btnCancelUpdate.TabIndex = 13
        Me.btnCancelUpdate.Text = "Cancel Update"
        Me.btnCancelUpdate.UseVisualStyleBackColor = True
        '
        'lblPriceChanges
        '
        Me.lblPriceChanges.AutoSize = True
        Me.lblPriceChanges.Location = New System.Drawing.Point(6, 123)
        Me.lblPriceChanges.Name = "lblPriceChanges"
        Me.lblPriceChanges.Size = New System.Drawing.Size(17, 13)
        Me.lblPriceChanges.TabIndex = 12
        Me.lblPriceChanges.Text = "#:"
        '
        'btnUpdatePrices
        '
        Me.btnUpdatePrices.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdatePrices.Location = New System.Drawing.Point(106, 118)
        Me.btnUpdatePrices.Name = "btnUpdatePrices"
        Me.btnUpdatePrices.Size = New System.Drawing.Size(96, 23)
        Me.btnUpdatePrices.TabIndex = 8
        Me.btnUpdatePrices.Text = "Update Prices"
        Me.btnUpdatePrices.UseVisualStyleBackColor = True
        '
        'btnPriceClear
        '
        Me.btnPriceClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPriceClear.Location = New System.Drawing.Point(106, 21)
        Me.btnPriceClear.Name = "btnPriceClear"
        Me.btnPriceClear.Size = New System.Drawing.Size(96, 23)
        Me.btnPriceClear.TabIndex = 4
        Me.btnPriceClear.Text = "Clear File"
        Me.btnPriceClear.UseVisualStyleBackColor = True
        '
        'cboPriceType
        '
        Me.cboPriceType.FormattingEnabled = True
        Me.cboPriceType.Location = New System.Drawing.Point(6, 21)
        Me.cboPriceType.Name = "cboPriceType"
        Me.cboPriceType.Size = New System.Drawing.Size(83, 21)
        Me.cboPriceType.TabIndex = 7
        '
        'txtPriceSRNum
        '
        Me.txtPriceSRNum.Location = New System.Drawing.Point(6, 63)
        Me.txtPriceSRNum.Name = "txtPriceSRNum"
        Me.txtPriceSRNum.Size = New System.Drawing.Size(83, 20)
        Me.txtPriceSRNum.TabIndex = 6
        '
        'lblPriceSRNum
        '
        Me.lblPriceSRNum.AutoSize = True
        Me.lblPriceSRNum.Location = New System.Drawing.Point(6, 47)
        Me.lblPriceSRNum.Name = "lblPriceSRNum"
        Me.lblPriceSRNum.Size = New System.Drawing.Size(55, 13)
        Me.lblPriceSRNum.TabIndex = 5
        Me.lblPriceSRNum.Text = "Salesrep#"
        '
        'btnPriceImport
        '
        Me.btnPriceImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPriceImport.Location = New System.Drawing.Point(106, 89)
        Me.btnPriceImport.Name = "btnPriceImport"
        Me.btnPriceImport.Size = New System.Drawing.Size(96, 23)
        Me.btnPriceImport.TabIndex = 2
        Me.btnPriceImport.Text = "Import to Grid"
        Me.btnPriceImport.UseVisualStyleBackColor = True
        '
        'txtPriceFile
        '
        Me.txtPriceFile.Location = New System.Drawing.Point(106, 63)
        Me.txtPriceFile.Name = "txtPriceFile"
        Me.txtPriceFile.Size = New System.Drawing.Size(96, 20)
        Me.txtPriceFile.TabIndex = 2
        Me.txtPriceFile.Text = "PRICE.PRC"
        '
        'dgPrice
        '
        Me.dgPrice.AllowUserToAddRows = False
        Me.dgPrice.AllowUserToDeleteRows = False
        Me.dgPrice.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPrice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPrice.Location = New System.Drawing.Point(228, 8)
        Me.dgPrice.Name = "dgPrice"
        Me.dgPrice.Size = New System.Drawing.Size(542, 481)
        Me.dgPrice.TabIndex = 8
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.dgClassesBrands)
        Me.TabPage9.Controls.Add(Me.dgClassesPC)
        Me.TabPage9.Controls.Add(Me.dgClassesSC)
        Me.TabPage9.Controls.Add(Me.dgClassesCat)
        Me.TabPage9.Controls.Add(Me.grpClasses3)
        Me.TabPage9.Controls.Add(Me.grpClasses2)
        Me.TabPage9.Controls.Add(Me.grpClasses1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(775, 496)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "Classes"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'dgClassesBrands
        '
        Me.dgClassesBrands.AllowUserToAddRows = False
        Me.dgClassesBrands.AllowUserToDeleteRows = False
        Me.dgClassesBrands.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClassesBrands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClassesBrands.Location = New System.Drawing.Point(217, 360)
        Me.dgClassesBrands.Name = "dgClassesBrands"
        Me.dgClassesBrands.ReadOnly = True
        Me.dgClassesBrands.Size = New System.Drawing.Size(546, 111)
        Me.dgClassesBrands.TabIndex = 12
        '
        'dgClassesPC
        '
        Me.dgClassesPC.AllowUserToAddRows = False
        Me.dgClassesPC.AllowUserToDeleteRows = False
        Me.dgClassesPC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClassesPC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClassesPC.Location = New System.Drawing.Point(217, 243)
        Me.dgClassesPC.Name = "dgClassesPC"
        Me.dgClassesPC.ReadOnly = True
        Me.dgClassesPC.Size = New System.Drawing.Size(546, 111)
        Me.dgClassesPC.TabIndex = 11
        '
        'dgClassesSC
        '
        Me.dgClassesSC.AllowUserToAddRows = False
        Me.dgClassesSC.AllowUserToDeleteRows = False
        Me.dgClassesSC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClassesSC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClassesSC.Location = New System.Drawing.Point(217, 126)
        Me.dgClassesSC.Name = "dgClassesSC"
        Me.dgClassesSC.ReadOnly = True
        Me.dgClassesSC.Size = New System.Drawing.Size(546, 111)
        Me.dgClassesSC.TabIndex = 10
        '
        'dgClassesCat
        '
        Me.dgClassesCat.AllowUserToAddRows = False
        Me.dgClassesCat.AllowUserToDeleteRows = False
        Me.dgClassesCat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgClassesCat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClassesCat.Location = New System.Drawing.Point(217, 9)
        Me.dgClassesCat.Name = "dgClassesCat"
        Me.dgClassesCat.ReadOnly = True
        Me.dgClassesCat.Size = New System.Drawing.Size(546, 111)
        Me.dgClassesCat.TabIndex = 9
        '
        'grpClasses3
        '
        Me.grpClasses3.Controls.Add(Me.btnClassesPublish)
        Me.grpClasses3.Enabled = False
        Me.grpClasses3.Location = New System.Drawing.Point(3, 232)
        Me.grpClasses3.Name = "grpClasses3"
        Me.grpClasses3.Size = New System.Drawing.Size(208, 46)
        Me.grpClasses3.TabIndex = 8
        Me.grpClasses3.TabStop = False
        Me.grpClasses3.Text = "Step 3: Publish to DE Site"
        '
        'btnClassesPublish
        '
        Me.btnClassesPublish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesPublish.Enabled = False
        Me.btnClassesPublish.Location = New System.Drawing.Point(106, 19)
        Me.btnClassesPublish.Name = "btnClassesPublish"
        Me.btnClassesPublish.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesPublish.TabIndex = 3
        Me.btnClassesPublish.Text = "Publish"
        Me.btnClassesPublish.UseVisualStyleBackColor = True
        '
        'grpClasses2
        '
        Me.grpClasses2.Controls.Add(Me.Label21)
        Me.grpClasses2.Controls.Add(Me.btnClassesProblems)
        Me.grpClasses2.Controls.Add(Me.Label22)
        Me.grpClasses2.Controls.Add(Me.btnClassesExport)
        Me.grpClasses2.Controls.Add(Me.Label23)
        Me.grpClasses2.Enabled = False
        Me.grpClasses2.Location = New System.Drawing.Point(3, 126)
        Me.grpClasses2.Name = "grpClasses2"
        Me.grpClasses2.Size = New System.Drawing.Size(208, 100)
        Me.grpClasses2.TabIndex = 7
        Me.grpClasses2.TabStop = False
        Me.grpClasses2.Text = "Step 2: Add from Grid"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 13)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "UPC Codes: <= 15 digits"
        '
        'btnClassesProblems
        '
        Me.btnClassesProblems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesProblems.Enabled = False
        Me.btnClassesProblems.Location = New System.Drawing.Point(106, 71)
        Me.btnClassesProblems.Name = "btnClassesProblems"
        Me.btnClassesProblems.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesProblems.TabIndex = 9
        Me.btnClassesProblems.Text = "Problems"
        Me.btnClassesProblems.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(169, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Item Description: <= 35 characters"
        '
        'btnClassesExport
        '
        Me.btnClassesExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesExport.Enabled = False
        Me.btnClassesExport.Location = New System.Drawing.Point(6, 71)
        Me.btnClassesExport.Name = "btnClassesExport"
        Me.btnClassesExport.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesExport.TabIndex = 3
        Me.btnClassesExport.Text = "Export to File"
        Me.btnClassesExport.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, 13)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Item Number: <= 6 digits"
        '
        'grpClasses1
        '
        Me.grpClasses1.Controls.Add(Me.btnClassesDup)
        Me.grpClasses1.Controls.Add(Me.btnClassesImport)
        Me.grpClasses1.Controls.Add(Me.txtClassesFile)
        Me.grpClasses1.Controls.Add(Me.btnClassesClear)
        Me.grpClasses1.Enabled = False
        Me.grpClasses1.Location = New System.Drawing.Point(3, 9)
        Me.grpClasses1.Name = "grpClasses1"
        Me.grpClasses1.Size = New System.Drawing.Size(208, 111)
        Me.grpClasses1.TabIndex = 6
        Me.grpClasses1.TabStop = False
        Me.grpClasses1.Text = "Step 1 : Clear Export File"
        '
        'btnClassesDup
        '
        Me.btnClassesDup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesDup.Enabled = False
        Me.btnClassesDup.Location = New System.Drawing.Point(106, 77)
        Me.btnClassesDup.Name = "btnClassesDup"
        Me.btnClassesDup.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesDup.TabIndex = 5
        Me.btnClassesDup.Text = "Duplicates"
        Me.btnClassesDup.UseVisualStyleBackColor = True
        '
        'btnClassesImport
        '
        Me.btnClassesImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesImport.Location = New System.Drawing.Point(106, 48)
        Me.btnClassesImport.Name = "btnClassesImport"
        Me.btnClassesImport.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesImport.TabIndex = 2
        Me.btnClassesImport.Text = "Import to Grid"
        Me.btnClassesImport.UseVisualStyleBackColor = True
        '
        'txtClassesFile
        '
        Me.txtClassesFile.Location = New System.Drawing.Point(6, 21)
        Me.txtClassesFile.Name = "txtClassesFile"
        Me.txtClassesFile.Size = New System.Drawing.Size(83, 20)
        Me.txtClassesFile.TabIndex = 2
        Me.txtClassesFile.Text = "CLASSES.DAT"
        '
        'btnClassesClear
        '
        Me.btnClassesClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClassesClear.Location = New System.Drawing.Point(106, 19)
        Me.btnClassesClear.Name = "btnClassesClear"
        Me.btnClassesClear.Size = New System.Drawing.Size(96, 23)
        Me.btnClassesClear.TabIndex = 4
        Me.btnClassesClear.Text = "Clear File"
        Me.btnClassesClear.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.grpOHPublish)
        Me.TabPage10.Controls.Add(Me.dgOS)
        Me.TabPage10.Controls.Add(Me.grpOHCreate)
        Me.TabPage10.Controls.Add(Me.grpOHclear)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(775, 496)
        Me.TabPage10.TabIndex = 6
        Me.TabPage10.Text = "Order History"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'grpOHPublish
        '
        Me.grpOHPublish.Controls.Add(Me.lblActiveMessage)
        Me.grpOHPublish.Controls.Add(Me.chkCreateAll)
        Me.grpOHPublish.Controls.Add(Me.chkPublishAll)
        Me.grpOHPublish.Controls.Add(Me.btnPublishOS)
        Me.grpOHPublish.Controls.Add(Me.btnExportOS)
        Me.grpOHPublish.Enabled = False
        Me.grpOHPublish.Location = New System.Drawing.Point(4, 351)
        Me.grpOHPublish.Name = "grpOHPublish"
        Me.grpOHPublish.Size = New System.Drawing.Size(208, 138)
        Me.grpOHPublish.TabIndex = 18
        Me.grpOHPublish.TabStop = False
        Me.grpOHPublish.Text = "Step 3: Publish to DE Site"
        '
        'lblActiveMessage
        '
        Me.lblActiveMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActiveMessage.AutoSize = True
        Me.lblActiveMessage.Location = New System.Drawing.Point(11, 90)
        Me.lblActiveMessage.Name = "lblActiveMessage"
        Me.lblActiveMessage.Size = New System.Drawing.Size(16, 13)
        Me.lblActiveMessage.TabIndex = 8
        Me.lblActiveMessage.Text = "..."
        '
        'chkCreateAll
        '
        Me.chkCreateAll.AutoSize = True
        Me.chkCreateAll.Location = New System.Drawing.Point(14, 33)
        Me.chkCreateAll.Name = "chkCreateAll"
        Me.chkCreateAll.Size = New System.Drawing.Size(71, 17)
        Me.chkCreateAll.TabIndex = 7
        Me.chkCreateAll.Text = "Create All"
        Me.chkCreateAll.UseVisualStyleBackColor = True
        '
        'chkPublishAll
        '
        Me.chkPublishAll.AutoSize = True
        Me.chkPublishAll.Location = New System.Drawing.Point(14, 58)
        Me.chkPublishAll.Name = "chkPublishAll"
        Me.chkPublishAll.Size = New System.Drawing.Size(74, 17)
        Me.chkPublishAll.TabIndex = 6
        Me.chkPublishAll.Text = "Publish All"
        Me.chkPublishAll.UseVisualStyleBackColor = True
        '
        'btnPublishOS
        '
        Me.btnPublishOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPublishOS.Location = New System.Drawing.Point(106, 58)
        Me.btnPublishOS.Name = "btnPublishOS"
        Me.btnPublishOS.Size = New System.Drawing.Size(96, 23)
        Me.btnPublishOS.TabIndex = 3
        Me.btnPublishOS.Text = "Publish"
        Me.btnPublishOS.UseVisualStyleBackColor = True
        '
        'btnExportOS
        '
        Me.btnExportOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportOS.Location = New System.Drawing.Point(106, 29)
        Me.btnExportOS.Name = "btnExportOS"
        Me.btnExportOS.Size = New System.Drawing.Size(96, 23)
        Me.btnExportOS.TabIndex = 3
        Me.btnExportOS.Text = "Export to File"
        Me.btnExportOS.UseVisualStyleBackColor = True
        '
        'dgOS
        '
        Me.dgOS.AllowUserToAddRows = False
        Me.dgOS.AllowUserToDeleteRows = False
        Me.dgOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOS.Location = New System.Drawing.Point(218, 8)
        Me.dgOS.Name = "dgOS"
        Me.dgOS.ReadOnly = True
        Me.dgOS.Size = New System.Drawing.Size(552, 481)
        Me.dgOS.TabIndex = 17
        '
        'grpOHCreate
        '
        Me.grpOHCreate.Controls.Add(Me.chk13Wks)
        Me.grpOHCreate.Controls.Add(Me.lblOSPath)
        Me.grpOHCreate.Controls.Add(Me.lblOSRows)
        Me.grpOHCreate.Controls.Add(Me.lblOSFileSize)
        Me.grpOHCreate.Controls.Add(Me.lblOSDate)
        Me.grpOHCreate.Controls.Add(Me.btnImportOS)
        Me.grpOHCreate.Enabled = False
        Me.grpOHCreate.Location = New System.Drawing.Point(4, 220)
        Me.grpOHCreate.Name = "grpOHCreate"
        Me.grpOHCreate.Size = New System.Drawing.Size(208, 125)
        Me.grpOHCreate.TabIndex = 16
        Me.grpOHCreate.TabStop = False
        Me.grpOHCreate.Text = "Step 2: Create File"
        '
        'chk13Wks
        '
        Me.chk13Wks.AutoSize = True
        Me.chk13Wks.Checked = True
        Me.chk13Wks.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13Wks.Location = New System.Drawing.Point(121, 92)
        Me.chk13Wks.Name = "chk13Wks"
        Me.chk13Wks.Size = New System.Drawing.Size(75, 17)
        Me.chk13Wks.TabIndex = 19
        Me.chk13Wks.Text = "13 Weeks"
        Me.chk13Wks.UseVisualStyleBackColor = True
        '
        'lblOSPath
        '
        Me.lblOSPath.AutoSize = True
        Me.lblOSPath.Location = New System.Drawing.Point(11, 21)
        Me.lblOSPath.Name = "lblOSPath"
        Me.lblOSPath.Size = New System.Drawing.Size(35, 13)
        Me.lblOSPath.TabIndex = 10
        Me.lblOSPath.Text = "Path: "
        '
        'lblOSRows
        '
        Me.lblOSRows.AutoSize = True
        Me.lblOSRows.Location = New System.Drawing.Point(11, 56)
        Me.lblOSRows.Name = "lblOSRows"
        Me.lblOSRows.Size = New System.Drawing.Size(37, 13)
        Me.lblOSRows.TabIndex = 9
        Me.lblOSRows.Text = "Rows:"
        '
        'lblOSFileSize
        '
        Me.lblOSFileSize.AutoSize = True
        Me.lblOSFileSize.Location = New System.Drawing.Point(11, 71)
        Me.lblOSFileSize.Name = "lblOSFileSize"
        Me.lblOSFileSize.Size = New System.Drawing.Size(30, 13)
        Me.lblOSFileSize.TabIndex = 8
        Me.lblOSFileSize.Text = "Size:"
        '
        'lblOSDate
        '
        Me.lblOSDate.AutoSize = True
        Me.lblOSDate.Location = New System.Drawing.Point(11, 43)
        Me.lblOSDate.Name = "lblOSDate"
        Me.lblOSDate.Size = New System.Drawing.Size(33, 13)
        Me.lblOSDate.TabIndex = 7
        Me.lblOSDate.Text = "Date:"
        '
        'btnImportOS
        '
        Me.btnImportOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportOS.Location = New System.Drawing.Point(6, 92)
        Me.btnImportOS.Name = "btnImportOS"
        Me.btnImportOS.Size = New System.Drawing.Size(96, 23)
        Me.btnImportOS.TabIndex = 2
        Me.btnImportOS.Text = "Import to Grid"
        Me.btnImportOS.UseVisualStyleBackColor = True
        '
        'grpOHclear
        '
        Me.grpOHclear.Controls.Add(Me.cboSR)
        Me.grpOHclear.Controls.Add(Me.Label24)
        Me.grpOHclear.Controls.Add(Me.Label25)
        Me.grpOHclear.Controls.Add(Me.txtOSExt)
        Me.grpOHclear.Controls.Add(Me.Label26)
        Me.grpOHclear.Controls.Add(Me.cboOSDevice)
        Me.grpOHclear.Controls.Add(Me.Label27)
        Me.grpOHclear.Controls.Add(Me.cboOSNum)
        Me.grpOHclear.Controls.Add(Me.Label28)
        Me.grpOHclear.Controls.Add(Me.Label29)
        Me.grpOHclear.Controls.Add(Me.cboOSMode)
        Me.grpOHclear.Controls.Add(Me.txtOSFile)
        Me.grpOHclear.Controls.Add(Me.btnClearOS)
        Me.grpOHclear.Enabled = False
        Me.grpOHclear.Location = New System.Drawing.Point(4, 8)
        Me.grpOHclear.Name = "grpOHclear"
        Me.grpOHclear.Size = New System.Drawing.Size(208, 206)
        Me.grpOHclear.TabIndex = 15
        Me.grpOHclear.TabStop = False
        Me.grpOHclear.Text = "Step 1 : Clear Export File"
        '
        'cboSR
        '
        Me.cboSR.FormattingEnabled = True
        Me.cboSR.Location = New System.Drawing.Point(59, 44)
        Me.cboSR.Name = "cboSR"
        Me.cboSR.Size = New System.Drawing.Size(143, 21)
        Me.cboSR.TabIndex = 15
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 13)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Salesrep"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 128)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 13)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Price File"
        '
        'txtOSExt
        '
        Me.txtOSExt.Location = New System.Drawing.Point(164, 98)
        Me.txtOSExt.Name = "txtOSExt"
        Me.txtOSExt.Size = New System.Drawing.Size(38, 20)
        Me.txtOSExt.TabIndex = 12
        Me.txtOSExt.Text = ".OSH"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(105, 101)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Extension"
        '
        'cboOSDevice
        '
        Me.cboOSDevice.FormattingEnabled = True
        Me.cboOSDevice.Location = New System.Drawing.Point(59, 98)
        Me.cboOSDevice.Name = "cboOSDevice"
        Me.cboOSDevice.Size = New System.Drawing.Size(39, 21)
        Me.cboOSDevice.TabIndex = 10
        Me.cboOSDevice.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Device"
        Me.Label27.Visible = False
        '
        'cboOSNum
        '
        Me.cboOSNum.FormattingEnabled = True
        Me.cboOSNum.Location = New System.Drawing.Point(59, 68)
        Me.cboOSNum.Name = "cboOSNum"
        Me.cboOSNum.Size = New System.Drawing.Size(143, 21)
        Me.cboOSNum.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Number"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Mode"
        '
        'cboOSMode
        '
        Me.cboOSMode.FormattingEnabled = True
        Me.cboOSMode.Location = New System.Drawing.Point(59, 19)
        Me.cboOSMode.Name = "cboOSMode"
        Me.cboOSMode.Size = New System.Drawing.Size(143, 21)
        Me.cboOSMode.TabIndex = 5
        '
        'txtOSFile
        '
        Me.txtOSFile.BackColor = System.Drawing.SystemColors.Control
        Me.txtOSFile.Enabled = False
        Me.txtOSFile.Location = New System.Drawing.Point(59, 125)
        Me.txtOSFile.Name = "txtOSFile"
        Me.txtOSFile.Size = New System.Drawing.Size(143, 20)
        Me.txtOSFile.TabIndex = 2
        Me.txtOSFile.Text = "C000000.OSH"
        '
        'btnClearOS
        '
        Me.btnClearOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearOS.Location = New System.Drawing.Point(106, 151)
        Me.btnClearOS.Name = "btnClearOS"
        Me.btnClearOS.Size = New System.Drawing.Size(96, 23)
        Me.btnClearOS.TabIndex = 4
        Me.btnClearOS.Text = "Clear File"
        Me.btnClearOS.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(22, 558)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(45, 13)
        Me.lblMessage.TabIndex = 4
        Me.lblMessage.Text = "Label30"
        '
        'frmDEMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 591)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnUnlock)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDEMaintenance"
        Me.Text = "WelvaZo - Host Connection"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.grpUsers.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.dgSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grpOptional.ResumeLayout(False)
        Me.grpOptional.PerformLayout()
        Me.grpRSL.ResumeLayout(False)
        Me.grpRSL.PerformLayout()
        Me.grpModeSettings.ResumeLayout(False)
        Me.grpModeSettings.PerformLayout()
        Me.grpHostCnn.ResumeLayout(False)
        Me.grpHostCnn.PerformLayout()
        CType(Me.nudUploadMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDownloadMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.grpScans4.ResumeLayout(False)
        Me.grpScans3.ResumeLayout(False)
        Me.grpScans2.ResumeLayout(False)
        Me.grpScans2.PerformLayout()
        Me.grpScans1.ResumeLayout(False)
        Me.grpScans1.PerformLayout()
        CType(Me.dgScans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.grpItems3.ResumeLayout(False)
        Me.grpItems2.ResumeLayout(False)
        Me.grpItems2.PerformLayout()
        Me.grpItems1.ResumeLayout(False)
        Me.grpItems1.PerformLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.grpCusts3.ResumeLayout(False)
        Me.grpCusts2.ResumeLayout(False)
        Me.grpCusts2.PerformLayout()
        Me.grpCusts1.ResumeLayout(False)
        Me.grpCusts1.PerformLayout()
        CType(Me.dgCusts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.grpPrice3.ResumeLayout(False)
        Me.grpPrice2.ResumeLayout(False)
        Me.grpPrice1.ResumeLayout(False)
        Me.grpPrice1.PerformLayout()
        CType(Me.dgPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.dgClassesBrands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgClassesPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgClassesSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgClassesCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpClasses3.ResumeLayout(False)
        Me.grpClasses2.ResumeLayout(False)
        Me.grpClasses2.PerformLayout()
        Me.grpClasses1.ResumeLayout(False)
        Me.grpClasses1.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.grpOHPublish.ResumeLayout(False)
        Me.grpOHPublish.PerformLayout()
        CType(Me.dgOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOHCreate.ResumeLayout(False)
        Me.grpOHCreate.PerformLayout()
        Me.grpOHclear.ResumeLayout(False)
        Me.grpOHclear.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
