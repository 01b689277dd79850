<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSLFTPSettings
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
        Me.grpDACServer = New System.Windows.Forms.GroupBox()
        Me.chkUseNewMethod = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboUploadMethod = New System.Windows.Forms.ComboBox()
        Me.txtCnnTimeout = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFTPPort = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkWriteToLog = New System.Windows.Forms.CheckBox()
        Me.cboDownloadMethod = New System.Windows.Forms.ComboBox()
        Me.chkTestCnnOnStart = New System.Windows.Forms.CheckBox()
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox()
        Me.chkKeepAlive = New System.Windows.Forms.CheckBox()
        Me.chkUseBinary = New System.Windows.Forms.CheckBox()
        Me.chkUsePassive = New System.Windows.Forms.CheckBox()
        Me.txtFTPSite = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDACFolder = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.grpImport = New System.Windows.Forms.GroupBox()
        Me.btnScanUpload = New System.Windows.Forms.Button()
        Me.btnCustUpload = New System.Windows.Forms.Button()
        Me.btnItemUpload = New System.Windows.Forms.Button()
        Me.btnCreateScan = New System.Windows.Forms.Button()
        Me.btnCreateCust = New System.Windows.Forms.Button()
        Me.btnCreateItem = New System.Windows.Forms.Button()
        Me.btnDevice = New System.Windows.Forms.Button()
        Me.btnUsage = New System.Windows.Forms.Button()
        Me.txtAppName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLocalExportPath = New System.Windows.Forms.TextBox()
        Me.txtLocalSavePath = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLocalImportPath = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtUPCFileExt = New System.Windows.Forms.TextBox()
        Me.txtItemFile = New System.Windows.Forms.TextBox()
        Me.txtUPCFile = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCustFileExt = New System.Windows.Forms.TextBox()
        Me.txtItemFileExt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCustFile = New System.Windows.Forms.TextBox()
        Me.chkTestAll = New System.Windows.Forms.CheckBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnTestDL = New System.Windows.Forms.Button()
        Me.btnIniAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpDACServer.SuspendLayout()
        Me.grpImport.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDACServer
        '
        Me.grpDACServer.Controls.Add(Me.chkUseNewMethod)
        Me.grpDACServer.Controls.Add(Me.Label17)
        Me.grpDACServer.Controls.Add(Me.cboUploadMethod)
        Me.grpDACServer.Controls.Add(Me.txtCnnTimeout)
        Me.grpDACServer.Controls.Add(Me.Label16)
        Me.grpDACServer.Controls.Add(Me.txtFTPPort)
        Me.grpDACServer.Controls.Add(Me.Label14)
        Me.grpDACServer.Controls.Add(Me.Label13)
        Me.grpDACServer.Controls.Add(Me.chkWriteToLog)
        Me.grpDACServer.Controls.Add(Me.cboDownloadMethod)
        Me.grpDACServer.Controls.Add(Me.chkTestCnnOnStart)
        Me.grpDACServer.Controls.Add(Me.chkEnableSSL)
        Me.grpDACServer.Controls.Add(Me.chkKeepAlive)
        Me.grpDACServer.Controls.Add(Me.chkUseBinary)
        Me.grpDACServer.Controls.Add(Me.chkUsePassive)
        Me.grpDACServer.Controls.Add(Me.txtFTPSite)
        Me.grpDACServer.Controls.Add(Me.Label1)
        Me.grpDACServer.Controls.Add(Me.Label5)
        Me.grpDACServer.Controls.Add(Me.txtDACFolder)
        Me.grpDACServer.Controls.Add(Me.txtUsername)
        Me.grpDACServer.Controls.Add(Me.Label2)
        Me.grpDACServer.Controls.Add(Me.Label3)
        Me.grpDACServer.Controls.Add(Me.txtPassword)
        Me.grpDACServer.Enabled = False
        Me.grpDACServer.Location = New System.Drawing.Point(17, 13)
        Me.grpDACServer.Name = "grpDACServer"
        Me.grpDACServer.Size = New System.Drawing.Size(750, 222)
        Me.grpDACServer.TabIndex = 1
        Me.grpDACServer.TabStop = False
        Me.grpDACServer.Text = " Server Settings"
        '
        'chkUseNewMethod
        '
        Me.chkUseNewMethod.AutoSize = True
        Me.chkUseNewMethod.Location = New System.Drawing.Point(285, 176)
        Me.chkUseNewMethod.Name = "chkUseNewMethod"
        Me.chkUseNewMethod.Size = New System.Drawing.Size(109, 17)
        Me.chkUseNewMethod.TabIndex = 25
        Me.chkUseNewMethod.Text = "Use New Method"
        Me.chkUseNewMethod.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 158)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Upload Method:"
        '
        'cboUploadMethod
        '
        Me.cboUploadMethod.FormattingEnabled = True
        Me.cboUploadMethod.Location = New System.Drawing.Point(6, 174)
        Me.cboUploadMethod.Name = "cboUploadMethod"
        Me.cboUploadMethod.Size = New System.Drawing.Size(260, 21)
        Me.cboUploadMethod.TabIndex = 23
        '
        'txtCnnTimeout
        '
        Me.txtCnnTimeout.Location = New System.Drawing.Point(488, 131)
        Me.txtCnnTimeout.Name = "txtCnnTimeout"
        Me.txtCnnTimeout.Size = New System.Drawing.Size(122, 20)
        Me.txtCnnTimeout.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(485, 115)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Connection Timeout (ms):"
        '
        'txtFTPPort
        '
        Me.txtFTPPort.Location = New System.Drawing.Point(408, 131)
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.txtFTPPort.Size = New System.Drawing.Size(70, 20)
        Me.txtFTPPort.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(405, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "FTP Port:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Download Method:"
        '
        'chkWriteToLog
        '
        Me.chkWriteToLog.AutoSize = True
        Me.chkWriteToLog.Location = New System.Drawing.Point(507, 83)
        Me.chkWriteToLog.Name = "chkWriteToLog"
        Me.chkWriteToLog.Size = New System.Drawing.Size(103, 17)
        Me.chkWriteToLog.TabIndex = 11
        Me.chkWriteToLog.Text = "Write to Log File"
        Me.chkWriteToLog.UseVisualStyleBackColor = True
        '
        'cboDownloadMethod
        '
        Me.cboDownloadMethod.FormattingEnabled = True
        Me.cboDownloadMethod.Location = New System.Drawing.Point(6, 134)
        Me.cboDownloadMethod.Name = "cboDownloadMethod"
        Me.cboDownloadMethod.Size = New System.Drawing.Size(260, 21)
        Me.cboDownloadMethod.TabIndex = 12
        '
        'chkTestCnnOnStart
        '
        Me.chkTestCnnOnStart.AutoSize = True
        Me.chkTestCnnOnStart.Location = New System.Drawing.Point(357, 83)
        Me.chkTestCnnOnStart.Name = "chkTestCnnOnStart"
        Me.chkTestCnnOnStart.Size = New System.Drawing.Size(144, 17)
        Me.chkTestCnnOnStart.TabIndex = 10
        Me.chkTestCnnOnStart.Text = "Test Connection on Start"
        Me.chkTestCnnOnStart.UseVisualStyleBackColor = True
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.Location = New System.Drawing.Point(272, 84)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(82, 17)
        Me.chkEnableSSL.TabIndex = 9
        Me.chkEnableSSL.Text = "Enable SSL"
        Me.chkEnableSSL.UseVisualStyleBackColor = True
        '
        'chkKeepAlive
        '
        Me.chkKeepAlive.AutoSize = True
        Me.chkKeepAlive.Location = New System.Drawing.Point(181, 84)
        Me.chkKeepAlive.Name = "chkKeepAlive"
        Me.chkKeepAlive.Size = New System.Drawing.Size(77, 17)
        Me.chkKeepAlive.TabIndex = 8
        Me.chkKeepAlive.Text = "Keep Alive"
        Me.chkKeepAlive.UseVisualStyleBackColor = True
        '
        'chkUseBinary
        '
        Me.chkUseBinary.AutoSize = True
        Me.chkUseBinary.Checked = True
        Me.chkUseBinary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseBinary.Location = New System.Drawing.Point(97, 84)
        Me.chkUseBinary.Name = "chkUseBinary"
        Me.chkUseBinary.Size = New System.Drawing.Size(77, 17)
        Me.chkUseBinary.TabIndex = 7
        Me.chkUseBinary.Text = "Use Binary"
        Me.chkUseBinary.UseVisualStyleBackColor = True
        '
        'chkUsePassive
        '
        Me.chkUsePassive.AutoSize = True
        Me.chkUsePassive.Location = New System.Drawing.Point(6, 84)
        Me.chkUsePassive.Name = "chkUsePassive"
        Me.chkUsePassive.Size = New System.Drawing.Size(85, 17)
        Me.chkUsePassive.TabIndex = 6
        Me.chkUsePassive.Text = "Use Passive"
        Me.chkUsePassive.UseVisualStyleBackColor = True
        '
        'txtFTPSite
        '
        Me.txtFTPSite.Location = New System.Drawing.Point(507, 18)
        Me.txtFTPSite.Name = "txtFTPSite"
        Me.txtFTPSite.Size = New System.Drawing.Size(230, 20)
        Me.txtFTPSite.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(450, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "FTP Site:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "DAC Folder:"
        '
        'txtDACFolder
        '
        Me.txtDACFolder.Location = New System.Drawing.Point(578, 44)
        Me.txtDACFolder.Name = "txtDACFolder"
        Me.txtDACFolder.Size = New System.Drawing.Size(159, 20)
        Me.txtDACFolder.TabIndex = 3
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(634, 99)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(70, 20)
        Me.txtUsername.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(632, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Username:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(634, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(635, 151)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(69, 20)
        Me.txtPassword.TabIndex = 5
        '
        'grpImport
        '
        Me.grpImport.Controls.Add(Me.btnScanUpload)
        Me.grpImport.Controls.Add(Me.btnCustUpload)
        Me.grpImport.Controls.Add(Me.btnItemUpload)
        Me.grpImport.Controls.Add(Me.btnCreateScan)
        Me.grpImport.Controls.Add(Me.btnCreateCust)
        Me.grpImport.Controls.Add(Me.btnCreateItem)
        Me.grpImport.Controls.Add(Me.btnDevice)
        Me.grpImport.Controls.Add(Me.btnUsage)
        Me.grpImport.Controls.Add(Me.txtAppName)
        Me.grpImport.Controls.Add(Me.Label15)
        Me.grpImport.Controls.Add(Me.Label7)
        Me.grpImport.Controls.Add(Me.txtLocalExportPath)
        Me.grpImport.Controls.Add(Me.txtLocalSavePath)
        Me.grpImport.Controls.Add(Me.Label4)
        Me.grpImport.Controls.Add(Me.Label12)
        Me.grpImport.Controls.Add(Me.Label11)
        Me.grpImport.Controls.Add(Me.txtLocalImportPath)
        Me.grpImport.Controls.Add(Me.Label6)
        Me.grpImport.Controls.Add(Me.Label10)
        Me.grpImport.Controls.Add(Me.txtUPCFileExt)
        Me.grpImport.Controls.Add(Me.txtItemFile)
        Me.grpImport.Controls.Add(Me.txtUPCFile)
        Me.grpImport.Controls.Add(Me.Label8)
        Me.grpImport.Controls.Add(Me.txtCustFileExt)
        Me.grpImport.Controls.Add(Me.txtItemFileExt)
        Me.grpImport.Controls.Add(Me.Label9)
        Me.grpImport.Controls.Add(Me.txtCustFile)
        Me.grpImport.Enabled = False
        Me.grpImport.Location = New System.Drawing.Point(17, 243)
        Me.grpImport.Name = "grpImport"
        Me.grpImport.Size = New System.Drawing.Size(752, 148)
        Me.grpImport.TabIndex = 2
        Me.grpImport.TabStop = False
        Me.grpImport.Text = "Import / Export Settings"
        '
        'btnScanUpload
        '
        Me.btnScanUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScanUpload.Location = New System.Drawing.Point(634, 102)
        Me.btnScanUpload.Name = "btnScanUpload"
        Me.btnScanUpload.Size = New System.Drawing.Size(56, 20)
        Me.btnScanUpload.TabIndex = 33
        Me.btnScanUpload.Text = "Upload"
        Me.btnScanUpload.UseVisualStyleBackColor = True
        '
        'btnCustUpload
        '
        Me.btnCustUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustUpload.Location = New System.Drawing.Point(634, 79)
        Me.btnCustUpload.Name = "btnCustUpload"
        Me.btnCustUpload.Size = New System.Drawing.Size(56, 20)
        Me.btnCustUpload.TabIndex = 32
        Me.btnCustUpload.Text = "Upload"
        Me.btnCustUpload.UseVisualStyleBackColor = True
        '
        'btnItemUpload
        '
        Me.btnItemUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemUpload.Location = New System.Drawing.Point(634, 56)
        Me.btnItemUpload.Name = "btnItemUpload"
        Me.btnItemUpload.Size = New System.Drawing.Size(56, 20)
        Me.btnItemUpload.TabIndex = 31
        Me.btnItemUpload.Text = "Upload"
        Me.btnItemUpload.UseVisualStyleBackColor = True
        '
        'btnCreateScan
        '
        Me.btnCreateScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateScan.Location = New System.Drawing.Point(567, 102)
        Me.btnCreateScan.Name = "btnCreateScan"
        Me.btnCreateScan.Size = New System.Drawing.Size(56, 20)
        Me.btnCreateScan.TabIndex = 30
        Me.btnCreateScan.Text = "Create"
        Me.btnCreateScan.UseVisualStyleBackColor = True
        '
        'btnCreateCust
        '
        Me.btnCreateCust.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateCust.Location = New System.Drawing.Point(567, 79)
        Me.btnCreateCust.Name = "btnCreateCust"
        Me.btnCreateCust.Size = New System.Drawing.Size(56, 20)
        Me.btnCreateCust.TabIndex = 29
        Me.btnCreateCust.Text = "Create"
        Me.btnCreateCust.UseVisualStyleBackColor = True
        '
        'btnCreateItem
        '
        Me.btnCreateItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateItem.Location = New System.Drawing.Point(567, 56)
        Me.btnCreateItem.Name = "btnCreateItem"
        Me.btnCreateItem.Size = New System.Drawing.Size(56, 20)
        Me.btnCreateItem.TabIndex = 28
        Me.btnCreateItem.Text = "Create"
        Me.btnCreateItem.UseVisualStyleBackColor = True
        '
        'btnDevice
        '
        Me.btnDevice.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDevice.Location = New System.Drawing.Point(634, 19)
        Me.btnDevice.Name = "btnDevice"
        Me.btnDevice.Size = New System.Drawing.Size(61, 23)
        Me.btnDevice.TabIndex = 27
        Me.btnDevice.Text = "Devices"
        '
        'btnUsage
        '
        Me.btnUsage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUsage.Location = New System.Drawing.Point(567, 19)
        Me.btnUsage.Name = "btnUsage"
        Me.btnUsage.Size = New System.Drawing.Size(61, 23)
        Me.btnUsage.TabIndex = 26
        Me.btnUsage.Text = "Usage"
        '
        'txtAppName
        '
        Me.txtAppName.Location = New System.Drawing.Point(107, 31)
        Me.txtAppName.Name = "txtAppName"
        Me.txtAppName.Size = New System.Drawing.Size(229, 20)
        Me.txtAppName.TabIndex = 0
        Me.txtAppName.Text = "DAC Express"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Application Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Local Save Path:"
        '
        'txtLocalExportPath
        '
        Me.txtLocalExportPath.Location = New System.Drawing.Point(107, 80)
        Me.txtLocalExportPath.Name = "txtLocalExportPath"
        Me.txtLocalExportPath.Size = New System.Drawing.Size(229, 20)
        Me.txtLocalExportPath.TabIndex = 3
        '
        'txtLocalSavePath
        '
        Me.txtLocalSavePath.Location = New System.Drawing.Point(107, 103)
        Me.txtLocalSavePath.Name = "txtLocalSavePath"
        Me.txtLocalSavePath.Size = New System.Drawing.Size(229, 20)
        Me.txtLocalSavePath.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Local Export Path:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(515, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Ext"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(405, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Filename"
        '
        'txtLocalImportPath
        '
        Me.txtLocalImportPath.Location = New System.Drawing.Point(107, 57)
        Me.txtLocalImportPath.Name = "txtLocalImportPath"
        Me.txtLocalImportPath.Size = New System.Drawing.Size(229, 20)
        Me.txtLocalImportPath.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Local Import Path:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(362, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Item:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUPCFileExt
        '
        Me.txtUPCFileExt.Location = New System.Drawing.Point(518, 103)
        Me.txtUPCFileExt.Name = "txtUPCFileExt"
        Me.txtUPCFileExt.Size = New System.Drawing.Size(42, 20)
        Me.txtUPCFileExt.TabIndex = 10
        '
        'txtItemFile
        '
        Me.txtItemFile.Location = New System.Drawing.Point(400, 57)
        Me.txtItemFile.Name = "txtItemFile"
        Me.txtItemFile.Size = New System.Drawing.Size(112, 20)
        Me.txtItemFile.TabIndex = 5
        '
        'txtUPCFile
        '
        Me.txtUPCFile.Location = New System.Drawing.Point(400, 103)
        Me.txtUPCFile.Name = "txtUPCFile"
        Me.txtUPCFile.Size = New System.Drawing.Size(112, 20)
        Me.txtUPCFile.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(362, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "UPC:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCustFileExt
        '
        Me.txtCustFileExt.Location = New System.Drawing.Point(518, 80)
        Me.txtCustFileExt.Name = "txtCustFileExt"
        Me.txtCustFileExt.Size = New System.Drawing.Size(42, 20)
        Me.txtCustFileExt.TabIndex = 8
        '
        'txtItemFileExt
        '
        Me.txtItemFileExt.Location = New System.Drawing.Point(518, 57)
        Me.txtItemFileExt.Name = "txtItemFileExt"
        Me.txtItemFileExt.Size = New System.Drawing.Size(42, 20)
        Me.txtItemFileExt.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(340, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Customer:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCustFile
        '
        Me.txtCustFile.Location = New System.Drawing.Point(400, 80)
        Me.txtCustFile.Name = "txtCustFile"
        Me.txtCustFile.Size = New System.Drawing.Size(112, 20)
        Me.txtCustFile.TabIndex = 7
        '
        'chkTestAll
        '
        Me.chkTestAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTestAll.AutoSize = True
        Me.chkTestAll.Location = New System.Drawing.Point(23, 398)
        Me.chkTestAll.Name = "chkTestAll"
        Me.chkTestAll.Size = New System.Drawing.Size(98, 17)
        Me.chkTestAll.TabIndex = 26
        Me.chkTestAll.Text = "Test All Folders"
        Me.chkTestAll.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Location = New System.Drawing.Point(755, 419)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(18, 20)
        Me.btnHelp.TabIndex = 25
        Me.btnHelp.Text = "?"
        '
        'btnTestDL
        '
        Me.btnTestDL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTestDL.Location = New System.Drawing.Point(130, 419)
        Me.btnTestDL.Name = "btnTestDL"
        Me.btnTestDL.Size = New System.Drawing.Size(105, 20)
        Me.btnTestDL.TabIndex = 20
        Me.btnTestDL.Text = "&Test Download"
        Me.btnTestDL.UseVisualStyleBackColor = True
        '
        'btnIniAdd
        '
        Me.btnIniAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnIniAdd.Location = New System.Drawing.Point(241, 419)
        Me.btnIniAdd.Name = "btnIniAdd"
        Me.btnIniAdd.Size = New System.Drawing.Size(56, 20)
        Me.btnIniAdd.TabIndex = 21
        Me.btnIniAdd.Text = "&INI Add"
        Me.btnIniAdd.UseVisualStyleBackColor = True
        Me.btnIniAdd.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(584, 419)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(56, 20)
        Me.btnEdit.TabIndex = 22
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTest.Location = New System.Drawing.Point(23, 420)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(105, 20)
        Me.btnTest.TabIndex = 19
        Me.btnTest.Text = "&Test Upload"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(698, 419)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 20)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(641, 419)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 20)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'diaSLFTPSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 515)
        Me.Controls.Add(Me.chkTestAll)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnTestDL)
        Me.Controls.Add(Me.btnIniAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpImport)
        Me.Controls.Add(Me.grpDACServer)
        Me.Name = "diaSLFTPSettings"
        Me.Text = "WelvaZo - FTP Settings"
        Me.grpDACServer.ResumeLayout(False)
        Me.grpDACServer.PerformLayout()
        Me.grpImport.ResumeLayout(False)
        Me.grpImport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpDACServer As System.Windows.Forms.GroupBox
    Friend WithEvents chkUseNewMethod As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboUploadMethod As System.Windows.Forms.ComboBox
    Friend WithEvents txtCnnTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkWriteToLog As System.Windows.Forms.CheckBox
    Friend WithEvents cboDownloadMethod As System.Windows.Forms.ComboBox
    Friend WithEvents chkTestCnnOnStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkKeepAlive As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseBinary As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsePassive As System.Windows.Forms.CheckBox
    Friend WithEvents txtFTPSite As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDACFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents grpImport As System.Windows.Forms.GroupBox
    Friend WithEvents btnDevice As System.Windows.Forms.Button
    Friend WithEvents btnUsage As System.Windows.Forms.Button
    Friend WithEvents txtAppName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLocalExportPath As System.Windows.Forms.TextBox
    Friend WithEvents txtLocalSavePath As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLocalImportPath As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtUPCFileExt As System.Windows.Forms.TextBox
    Friend WithEvents txtItemFile As System.Windows.Forms.TextBox
    Friend WithEvents txtUPCFile As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCustFileExt As System.Windows.Forms.TextBox
    Friend WithEvents txtItemFileExt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCustFile As System.Windows.Forms.TextBox
    Friend WithEvents chkTestAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnTestDL As System.Windows.Forms.Button
    Friend WithEvents btnIniAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCreateScan As System.Windows.Forms.Button
    Friend WithEvents btnCreateCust As System.Windows.Forms.Button
    Friend WithEvents btnCreateItem As System.Windows.Forms.Button
    Friend WithEvents btnScanUpload As System.Windows.Forms.Button
    Friend WithEvents btnCustUpload As System.Windows.Forms.Button
    Friend WithEvents btnItemUpload As System.Windows.Forms.Button
End Class
