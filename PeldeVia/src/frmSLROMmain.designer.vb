Partial Class frmSLROMmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSLROMmain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rtbLog = New System.Windows.Forms.RichTextBox
        Me.btnLogClear = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.lblTimer = New System.Windows.Forms.Label
        Me.lblDB = New System.Windows.Forms.Label
        Me.LblLM = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkDBProcExists = New System.Windows.Forms.CheckBox
        Me.chkDBTablesExist = New System.Windows.Forms.CheckBox
        Me.picDBoff = New System.Windows.Forms.PictureBox
        Me.picDBon = New System.Windows.Forms.PictureBox
        Me.lblDBname = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.lblKey = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.lblHostExpiration = New System.Windows.Forms.Label
        Me.lblROMExpiration = New System.Windows.Forms.Label
        Me.btnSendUsage = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnAuth = New System.Windows.Forms.Button
        Me.picAuthOff = New System.Windows.Forms.PictureBox
        Me.picAuthOn = New System.Windows.Forms.PictureBox
        Me.lblAuthCompany = New System.Windows.Forms.Label
        Me.lblAuthAccount = New System.Windows.Forms.Label
        Me.lblROMPath = New System.Windows.Forms.Label
        Me.lblROMVersion = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkExcludePriceFile = New System.Windows.Forms.CheckBox
        Me.chkUseV2 = New System.Windows.Forms.CheckBox
        Me.nudMinute = New System.Windows.Forms.NumericUpDown
        Me.lblFiles = New System.Windows.Forms.Label
        Me.nudFiles = New System.Windows.Forms.NumericUpDown
        Me.lblBackup = New System.Windows.Forms.Label
        Me.nudBackup = New System.Windows.Forms.NumericUpDown
        Me.chkCreateFiles = New System.Windows.Forms.CheckBox
        Me.chkCreateBKUp = New System.Windows.Forms.CheckBox
        Me.chkProcessROs = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblHostAccount = New System.Windows.Forms.Label
        Me.btnActivate = New System.Windows.Forms.Button
        Me.picHostOff = New System.Windows.Forms.PictureBox
        Me.picHostOn = New System.Windows.Forms.PictureBox
        Me.lblHostSite = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpRemoteLog = New System.Windows.Forms.GroupBox
        Me.btnRemoteLog = New System.Windows.Forms.Button
        Me.lblProgress = New System.Windows.Forms.Label
        Me.lblLastUpload = New System.Windows.Forms.Label
        Me.btnClearLog = New System.Windows.Forms.Button
        Me.rtbRemoteLog = New System.Windows.Forms.RichTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnMisplacedOrders = New System.Windows.Forms.Button
        Me.btnRefreshOrders = New System.Windows.Forms.Button
        Me.btnClearOrders = New System.Windows.Forms.Button
        Me.lblDACOrders = New System.Windows.Forms.Label
        Me.dgRemoteOrders = New System.Windows.Forms.DataGridView
        Me.rtbRemoteOrders = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCreateHistory = New System.Windows.Forms.Button
        Me.chkUpdateHistory = New System.Windows.Forms.CheckBox
        Me.chkUpdatePrices = New System.Windows.Forms.CheckBox
        Me.chkUpdateClasses = New System.Windows.Forms.CheckBox
        Me.chkUpdateScans = New System.Windows.Forms.CheckBox
        Me.chkUpdateItems = New System.Windows.Forms.CheckBox
        Me.chkUpdateCusts = New System.Windows.Forms.CheckBox
        Me.btnClearFiles = New System.Windows.Forms.Button
        Me.lblDACFiles = New System.Windows.Forms.Label
        Me.btnRefreshFiles = New System.Windows.Forms.Button
        Me.rtbRemoteFiles = New System.Windows.Forms.RichTextBox
        Me.dgRemoteFiles = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.btnClearLocalLog = New System.Windows.Forms.Button
        Me.rtbLocalLog = New System.Windows.Forms.RichTextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnLocalOrderLoad = New System.Windows.Forms.Button
        Me.btnLocalOrderClear = New System.Windows.Forms.Button
        Me.lblLocalOrders = New System.Windows.Forms.Label
        Me.dgLocalOrders = New System.Windows.Forms.DataGridView
        Me.rtbLocalOrders = New System.Windows.Forms.RichTextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnRefreshCurrent = New System.Windows.Forms.Button
        Me.dgRO = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.dgROHist = New System.Windows.Forms.DataGridView
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.btnClearSLLog = New System.Windows.Forms.Button
        Me.rtbSLLog = New System.Windows.Forms.RichTextBox
        Me.tmrRemote = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrySettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTPSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectionDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPriceFiles = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.picDBoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDBon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.picAuthOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.picHostOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHostOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.grpRemoteLog.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgRemoteOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgRemoteFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgLocalOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgRO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgROHist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(921, 505)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(913, 479)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General Information"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.rtbLog)
        Me.GroupBox10.Controls.Add(Me.btnLogClear)
        Me.GroupBox10.Location = New System.Drawing.Point(621, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 473)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Log File"
        '
        'rtbLog
        '
        Me.rtbLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbLog.Location = New System.Drawing.Point(6, 48)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(188, 419)
        Me.rtbLog.TabIndex = 7
        Me.rtbLog.Text = ""
        '
        'btnLogClear
        '
        Me.btnLogClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogClear.Location = New System.Drawing.Point(119, 19)
        Me.btnLogClear.Name = "btnLogClear"
        Me.btnLogClear.Size = New System.Drawing.Size(75, 23)
        Me.btnLogClear.TabIndex = 6
        Me.btnLogClear.Text = "Clear"
        Me.btnLogClear.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.lblTimer)
        Me.GroupBox9.Controls.Add(Me.lblDB)
        Me.GroupBox9.Controls.Add(Me.LblLM)
        Me.GroupBox9.Controls.Add(Me.GroupBox8)
        Me.GroupBox9.Location = New System.Drawing.Point(415, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(200, 467)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "WelvaZo Server"
        '
        'lblTimer
        '
        Me.lblTimer.AutoSize = True
        Me.lblTimer.Location = New System.Drawing.Point(12, 67)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(36, 13)
        Me.lblTimer.TabIndex = 23
        Me.lblTimer.Text = "Timer:"
        '
        'lblDB
        '
        Me.lblDB.AutoSize = True
        Me.lblDB.Location = New System.Drawing.Point(12, 48)
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Size = New System.Drawing.Size(25, 13)
        Me.lblDB.TabIndex = 22
        Me.lblDB.Text = "DB:"
        '
        'LblLM
        '
        Me.LblLM.AutoSize = True
        Me.LblLM.Location = New System.Drawing.Point(12, 29)
        Me.LblLM.Name = "LblLM"
        Me.LblLM.Size = New System.Drawing.Size(25, 13)
        Me.LblLM.TabIndex = 21
        Me.LblLM.Text = "LM:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.chkDBProcExists)
        Me.GroupBox8.Controls.Add(Me.chkDBTablesExist)
        Me.GroupBox8.Controls.Add(Me.picDBoff)
        Me.GroupBox8.Controls.Add(Me.picDBon)
        Me.GroupBox8.Controls.Add(Me.lblDBname)
        Me.GroupBox8.Location = New System.Drawing.Point(15, 99)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(179, 145)
        Me.GroupBox8.TabIndex = 20
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Database"
        '
        'chkDBProcExists
        '
        Me.chkDBProcExists.AutoSize = True
        Me.chkDBProcExists.Enabled = False
        Me.chkDBProcExists.Location = New System.Drawing.Point(9, 85)
        Me.chkDBProcExists.Name = "chkDBProcExists"
        Me.chkDBProcExists.Size = New System.Drawing.Size(105, 17)
        Me.chkDBProcExists.TabIndex = 25
        Me.chkDBProcExists.Text = "Procedures Exist"
        Me.chkDBProcExists.UseVisualStyleBackColor = True
        '
        'chkDBTablesExist
        '
        Me.chkDBTablesExist.AutoSize = True
        Me.chkDBTablesExist.Enabled = False
        Me.chkDBTablesExist.Location = New System.Drawing.Point(9, 66)
        Me.chkDBTablesExist.Name = "chkDBTablesExist"
        Me.chkDBTablesExist.Size = New System.Drawing.Size(83, 17)
        Me.chkDBTablesExist.TabIndex = 24
        Me.chkDBTablesExist.Text = "Tables Exist"
        Me.chkDBTablesExist.UseVisualStyleBackColor = True
        '
        'picDBoff
        '
        Me.picDBoff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picDBoff.Image = CType(resources.GetObject("picDBoff.Image"), System.Drawing.Image)
        Me.picDBoff.Location = New System.Drawing.Point(9, 19)
        Me.picDBoff.Name = "picDBoff"
        Me.picDBoff.Size = New System.Drawing.Size(17, 17)
        Me.picDBoff.TabIndex = 22
        Me.picDBoff.TabStop = False
        Me.picDBoff.Visible = False
        '
        'picDBon
        '
        Me.picDBon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picDBon.Image = CType(resources.GetObject("picDBon.Image"), System.Drawing.Image)
        Me.picDBon.Location = New System.Drawing.Point(9, 20)
        Me.picDBon.Name = "picDBon"
        Me.picDBon.Size = New System.Drawing.Size(17, 17)
        Me.picDBon.TabIndex = 23
        Me.picDBon.TabStop = False
        Me.picDBon.Visible = False
        '
        'lblDBname
        '
        Me.lblDBname.AutoSize = True
        Me.lblDBname.Location = New System.Drawing.Point(6, 50)
        Me.lblDBname.Name = "lblDBname"
        Me.lblDBname.Size = New System.Drawing.Size(38, 13)
        Me.lblDBname.TabIndex = 11
        Me.lblDBname.Text = "Name:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.GroupBox13)
        Me.GroupBox4.Controls.Add(Me.lblROMExpiration)
        Me.GroupBox4.Controls.Add(Me.btnSendUsage)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.lblROMPath)
        Me.GroupBox4.Controls.Add(Me.lblROMVersion)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 464)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Remote Order Module"
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.lblKey)
        Me.GroupBox13.Controls.Add(Me.btnRegister)
        Me.GroupBox13.Controls.Add(Me.lblHostExpiration)
        Me.GroupBox13.Location = New System.Drawing.Point(20, 247)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(174, 110)
        Me.GroupBox13.TabIndex = 18
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "License"
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.Location = New System.Drawing.Point(10, 27)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(25, 13)
        Me.lblKey.TabIndex = 28
        Me.lblKey.Text = "Key"
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(9, 77)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(95, 23)
        Me.btnRegister.TabIndex = 26
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'lblHostExpiration
        '
        Me.lblHostExpiration.AutoSize = True
        Me.lblHostExpiration.Location = New System.Drawing.Point(10, 51)
        Me.lblHostExpiration.Name = "lblHostExpiration"
        Me.lblHostExpiration.Size = New System.Drawing.Size(59, 13)
        Me.lblHostExpiration.TabIndex = 12
        Me.lblHostExpiration.Text = "Expiration: "
        '
        'lblROMExpiration
        '
        Me.lblROMExpiration.AutoSize = True
        Me.lblROMExpiration.Location = New System.Drawing.Point(17, 64)
        Me.lblROMExpiration.Name = "lblROMExpiration"
        Me.lblROMExpiration.Size = New System.Drawing.Size(56, 13)
        Me.lblROMExpiration.TabIndex = 17
        Me.lblROMExpiration.Text = "Expiration:"
        '
        'btnSendUsage
        '
        Me.btnSendUsage.Location = New System.Drawing.Point(29, 371)
        Me.btnSendUsage.Name = "btnSendUsage"
        Me.btnSendUsage.Size = New System.Drawing.Size(95, 23)
        Me.btnSendUsage.TabIndex = 27
        Me.btnSendUsage.Text = "Send Usage"
        Me.btnSendUsage.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnAuth)
        Me.GroupBox6.Controls.Add(Me.picAuthOff)
        Me.GroupBox6.Controls.Add(Me.picAuthOn)
        Me.GroupBox6.Controls.Add(Me.lblAuthCompany)
        Me.GroupBox6.Controls.Add(Me.lblAuthAccount)
        Me.GroupBox6.Location = New System.Drawing.Point(20, 96)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(174, 145)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Authentication"
        '
        'btnAuth
        '
        Me.btnAuth.Location = New System.Drawing.Point(9, 116)
        Me.btnAuth.Name = "btnAuth"
        Me.btnAuth.Size = New System.Drawing.Size(95, 23)
        Me.btnAuth.TabIndex = 25
        Me.btnAuth.Text = "Authenticate"
        Me.btnAuth.UseVisualStyleBackColor = True
        '
        'picAuthOff
        '
        Me.picAuthOff.Image = CType(resources.GetObject("picAuthOff.Image"), System.Drawing.Image)
        Me.picAuthOff.Location = New System.Drawing.Point(13, 18)
        Me.picAuthOff.Name = "picAuthOff"
        Me.picAuthOff.Size = New System.Drawing.Size(17, 17)
        Me.picAuthOff.TabIndex = 24
        Me.picAuthOff.TabStop = False
        Me.picAuthOff.Visible = False
        '
        'picAuthOn
        '
        Me.picAuthOn.Image = CType(resources.GetObject("picAuthOn.Image"), System.Drawing.Image)
        Me.picAuthOn.Location = New System.Drawing.Point(13, 18)
        Me.picAuthOn.Name = "picAuthOn"
        Me.picAuthOn.Size = New System.Drawing.Size(17, 17)
        Me.picAuthOn.TabIndex = 23
        Me.picAuthOn.TabStop = False
        Me.picAuthOn.Visible = False
        '
        'lblAuthCompany
        '
        Me.lblAuthCompany.AutoSize = True
        Me.lblAuthCompany.Location = New System.Drawing.Point(6, 71)
        Me.lblAuthCompany.Name = "lblAuthCompany"
        Me.lblAuthCompany.Size = New System.Drawing.Size(51, 13)
        Me.lblAuthCompany.TabIndex = 12
        Me.lblAuthCompany.Text = "Company"
        '
        'lblAuthAccount
        '
        Me.lblAuthAccount.AutoSize = True
        Me.lblAuthAccount.Location = New System.Drawing.Point(6, 49)
        Me.lblAuthAccount.Name = "lblAuthAccount"
        Me.lblAuthAccount.Size = New System.Drawing.Size(47, 13)
        Me.lblAuthAccount.TabIndex = 11
        Me.lblAuthAccount.Text = "Account"
        '
        'lblROMPath
        '
        Me.lblROMPath.AutoSize = True
        Me.lblROMPath.Location = New System.Drawing.Point(17, 45)
        Me.lblROMPath.Name = "lblROMPath"
        Me.lblROMPath.Size = New System.Drawing.Size(32, 13)
        Me.lblROMPath.TabIndex = 1
        Me.lblROMPath.Text = "Path:"
        '
        'lblROMVersion
        '
        Me.lblROMVersion.AutoSize = True
        Me.lblROMVersion.Location = New System.Drawing.Point(17, 26)
        Me.lblROMVersion.Name = "lblROMVersion"
        Me.lblROMVersion.Size = New System.Drawing.Size(48, 13)
        Me.lblROMVersion.TabIndex = 0
        Me.lblROMVersion.Text = "Version: "
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkExcludePriceFile)
        Me.GroupBox3.Controls.Add(Me.chkUseV2)
        Me.GroupBox3.Controls.Add(Me.nudMinute)
        Me.GroupBox3.Controls.Add(Me.lblFiles)
        Me.GroupBox3.Controls.Add(Me.nudFiles)
        Me.GroupBox3.Controls.Add(Me.lblBackup)
        Me.GroupBox3.Controls.Add(Me.nudBackup)
        Me.GroupBox3.Controls.Add(Me.chkCreateFiles)
        Me.GroupBox3.Controls.Add(Me.chkCreateBKUp)
        Me.GroupBox3.Controls.Add(Me.chkProcessROs)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Location = New System.Drawing.Point(209, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 464)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Remote Server"
        '
        'chkExcludePriceFile
        '
        Me.chkExcludePriceFile.AutoSize = True
        Me.chkExcludePriceFile.Location = New System.Drawing.Point(72, 428)
        Me.chkExcludePriceFile.Name = "chkExcludePriceFile"
        Me.chkExcludePriceFile.Size = New System.Drawing.Size(110, 17)
        Me.chkExcludePriceFile.TabIndex = 24
        Me.chkExcludePriceFile.Text = "Exclude Price File"
        Me.chkExcludePriceFile.UseVisualStyleBackColor = True
        '
        'chkUseV2
        '
        Me.chkUseV2.AutoSize = True
        Me.chkUseV2.Location = New System.Drawing.Point(72, 405)
        Me.chkUseV2.Name = "chkUseV2"
        Me.chkUseV2.Size = New System.Drawing.Size(61, 17)
        Me.chkUseV2.TabIndex = 29
        Me.chkUseV2.Text = "Use V2"
        Me.chkUseV2.UseVisualStyleBackColor = True
        '
        'nudMinute
        '
        Me.nudMinute.Location = New System.Drawing.Point(26, 405)
        Me.nudMinute.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMinute.Name = "nudMinute"
        Me.nudMinute.Size = New System.Drawing.Size(40, 20)
        Me.nudMinute.TabIndex = 28
        '
        'lblFiles
        '
        Me.lblFiles.AutoSize = True
        Me.lblFiles.Location = New System.Drawing.Point(72, 381)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(96, 13)
        Me.lblFiles.TabIndex = 24
        Me.lblFiles.Text = "Create Files (1 AM)"
        '
        'nudFiles
        '
        Me.nudFiles.Location = New System.Drawing.Point(26, 379)
        Me.nudFiles.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudFiles.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFiles.Name = "nudFiles"
        Me.nudFiles.Size = New System.Drawing.Size(40, 20)
        Me.nudFiles.TabIndex = 23
        Me.nudFiles.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblBackup
        '
        Me.lblBackup.AutoSize = True
        Me.lblBackup.Location = New System.Drawing.Point(72, 323)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(84, 13)
        Me.lblBackup.TabIndex = 22
        Me.lblBackup.Text = "Backup (11 PM)"
        '
        'nudBackup
        '
        Me.nudBackup.Location = New System.Drawing.Point(26, 321)
        Me.nudBackup.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudBackup.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBackup.Name = "nudBackup"
        Me.nudBackup.Size = New System.Drawing.Size(40, 20)
        Me.nudBackup.TabIndex = 21
        Me.nudBackup.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'chkCreateFiles
        '
        Me.chkCreateFiles.AutoSize = True
        Me.chkCreateFiles.Checked = True
        Me.chkCreateFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateFiles.Location = New System.Drawing.Point(26, 356)
        Me.chkCreateFiles.Name = "chkCreateFiles"
        Me.chkCreateFiles.Size = New System.Drawing.Size(99, 17)
        Me.chkCreateFiles.TabIndex = 20
        Me.chkCreateFiles.Text = "Create DE Files"
        Me.chkCreateFiles.UseVisualStyleBackColor = True
        '
        'chkCreateBKUp
        '
        Me.chkCreateBKUp.AutoSize = True
        Me.chkCreateBKUp.Checked = True
        Me.chkCreateBKUp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateBKUp.Location = New System.Drawing.Point(26, 298)
        Me.chkCreateBKUp.Name = "chkCreateBKUp"
        Me.chkCreateBKUp.Size = New System.Drawing.Size(115, 17)
        Me.chkCreateBKUp.TabIndex = 19
        Me.chkCreateBKUp.Text = "Create DB Backup"
        Me.chkCreateBKUp.UseVisualStyleBackColor = True
        '
        'chkProcessROs
        '
        Me.chkProcessROs.AutoSize = True
        Me.chkProcessROs.Checked = True
        Me.chkProcessROs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProcessROs.Location = New System.Drawing.Point(26, 270)
        Me.chkProcessROs.Name = "chkProcessROs"
        Me.chkProcessROs.Size = New System.Drawing.Size(138, 17)
        Me.chkProcessROs.TabIndex = 18
        Me.chkProcessROs.Text = "Process Remote Orders"
        Me.chkProcessROs.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.lblHostAccount)
        Me.GroupBox5.Controls.Add(Me.btnActivate)
        Me.GroupBox5.Controls.Add(Me.picHostOff)
        Me.GroupBox5.Controls.Add(Me.picHostOn)
        Me.GroupBox5.Controls.Add(Me.lblHostSite)
        Me.GroupBox5.Location = New System.Drawing.Point(17, 96)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(177, 145)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Host "
        '
        'lblHostAccount
        '
        Me.lblHostAccount.AutoSize = True
        Me.lblHostAccount.Location = New System.Drawing.Point(6, 71)
        Me.lblHostAccount.Name = "lblHostAccount"
        Me.lblHostAccount.Size = New System.Drawing.Size(50, 13)
        Me.lblHostAccount.TabIndex = 27
        Me.lblHostAccount.Text = "Account:"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(9, 116)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(95, 23)
        Me.btnActivate.TabIndex = 26
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'picHostOff
        '
        Me.picHostOff.Image = CType(resources.GetObject("picHostOff.Image"), System.Drawing.Image)
        Me.picHostOff.Location = New System.Drawing.Point(9, 20)
        Me.picHostOff.Name = "picHostOff"
        Me.picHostOff.Size = New System.Drawing.Size(17, 17)
        Me.picHostOff.TabIndex = 22
        Me.picHostOff.TabStop = False
        Me.picHostOff.Visible = False
        '
        'picHostOn
        '
        Me.picHostOn.Image = CType(resources.GetObject("picHostOn.Image"), System.Drawing.Image)
        Me.picHostOn.Location = New System.Drawing.Point(9, 20)
        Me.picHostOn.Name = "picHostOn"
        Me.picHostOn.Size = New System.Drawing.Size(17, 17)
        Me.picHostOn.TabIndex = 23
        Me.picHostOn.TabStop = False
        Me.picHostOn.Visible = False
        '
        'lblHostSite
        '
        Me.lblHostSite.AutoSize = True
        Me.lblHostSite.Location = New System.Drawing.Point(6, 49)
        Me.lblHostSite.Name = "lblHostSite"
        Me.lblHostSite.Size = New System.Drawing.Size(53, 13)
        Me.lblHostSite.TabIndex = 11
        Me.lblHostSite.Text = "Host Site:"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpRemoteLog)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(913, 479)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Remote Server"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpRemoteLog
        '
        Me.grpRemoteLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRemoteLog.Controls.Add(Me.btnRemoteLog)
        Me.grpRemoteLog.Controls.Add(Me.lblProgress)
        Me.grpRemoteLog.Controls.Add(Me.lblLastUpload)
        Me.grpRemoteLog.Controls.Add(Me.btnClearLog)
        Me.grpRemoteLog.Controls.Add(Me.rtbRemoteLog)
        Me.grpRemoteLog.Location = New System.Drawing.Point(6, 337)
        Me.grpRemoteLog.Name = "grpRemoteLog"
        Me.grpRemoteLog.Size = New System.Drawing.Size(901, 136)
        Me.grpRemoteLog.TabIndex = 36
        Me.grpRemoteLog.TabStop = False
        Me.grpRemoteLog.Text = "Remote Log"
        '
        'btnRemoteLog
        '
        Me.btnRemoteLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoteLog.Location = New System.Drawing.Point(739, 11)
        Me.btnRemoteLog.Name = "btnRemoteLog"
        Me.btnRemoteLog.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoteLog.TabIndex = 39
        Me.btnRemoteLog.Text = "Log File"
        Me.btnRemoteLog.UseVisualStyleBackColor = True
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(305, 16)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(16, 13)
        Me.lblProgress.TabIndex = 38
        Me.lblProgress.Text = "..."
        '
        'lblLastUpload
        '
        Me.lblLastUpload.AutoSize = True
        Me.lblLastUpload.Location = New System.Drawing.Point(17, 16)
        Me.lblLastUpload.Name = "lblLastUpload"
        Me.lblLastUpload.Size = New System.Drawing.Size(99, 13)
        Me.lblLastUpload.TabIndex = 37
        Me.lblLastUpload.Text = "Last Upload: Never"
        '
        'btnClearLog
        '
        Me.btnClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearLog.Location = New System.Drawing.Point(820, 11)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(75, 23)
        Me.btnClearLog.TabIndex = 36
        Me.btnClearLog.Text = "Clear"
        Me.btnClearLog.UseVisualStyleBackColor = True
        '
        'rtbRemoteLog
        '
        Me.rtbRemoteLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbRemoteLog.Location = New System.Drawing.Point(6, 37)
        Me.rtbRemoteLog.Name = "rtbRemoteLog"
        Me.rtbRemoteLog.ReadOnly = True
        Me.rtbRemoteLog.Size = New System.Drawing.Size(889, 93)
        Me.rtbRemoteLog.TabIndex = 35
        Me.rtbRemoteLog.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnMisplacedOrders)
        Me.GroupBox2.Controls.Add(Me.btnRefreshOrders)
        Me.GroupBox2.Controls.Add(Me.btnClearOrders)
        Me.GroupBox2.Controls.Add(Me.lblDACOrders)
        Me.GroupBox2.Controls.Add(Me.dgRemoteOrders)
        Me.GroupBox2.Controls.Add(Me.rtbRemoteOrders)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(901, 166)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Remote Orders"
        '
        'btnMisplacedOrders
        '
        Me.btnMisplacedOrders.Location = New System.Drawing.Point(404, 118)
        Me.btnMisplacedOrders.Name = "btnMisplacedOrders"
        Me.btnMisplacedOrders.Size = New System.Drawing.Size(116, 23)
        Me.btnMisplacedOrders.TabIndex = 39
        Me.btnMisplacedOrders.Text = "Misplaced Orders "
        Me.btnMisplacedOrders.UseVisualStyleBackColor = True
        '
        'btnRefreshOrders
        '
        Me.btnRefreshOrders.Location = New System.Drawing.Point(404, 89)
        Me.btnRefreshOrders.Name = "btnRefreshOrders"
        Me.btnRefreshOrders.Size = New System.Drawing.Size(116, 23)
        Me.btnRefreshOrders.TabIndex = 38
        Me.btnRefreshOrders.Text = "Review Host Orders"
        Me.btnRefreshOrders.UseVisualStyleBackColor = True
        '
        'btnClearOrders
        '
        Me.btnClearOrders.Location = New System.Drawing.Point(404, 60)
        Me.btnClearOrders.Name = "btnClearOrders"
        Me.btnClearOrders.Size = New System.Drawing.Size(116, 23)
        Me.btnClearOrders.TabIndex = 37
        Me.btnClearOrders.Text = "Clear Grid"
        Me.btnClearOrders.UseVisualStyleBackColor = True
        '
        'lblDACOrders
        '
        Me.lblDACOrders.AutoSize = True
        Me.lblDACOrders.Location = New System.Drawing.Point(401, 22)
        Me.lblDACOrders.Name = "lblDACOrders"
        Me.lblDACOrders.Size = New System.Drawing.Size(84, 13)
        Me.lblDACOrders.TabIndex = 36
        Me.lblDACOrders.Text = "Remote Orders: "
        '
        'dgRemoteOrders
        '
        Me.dgRemoteOrders.AllowUserToAddRows = False
        Me.dgRemoteOrders.AllowUserToDeleteRows = False
        Me.dgRemoteOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRemoteOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRemoteOrders.Location = New System.Drawing.Point(526, 19)
        Me.dgRemoteOrders.Name = "dgRemoteOrders"
        Me.dgRemoteOrders.ReadOnly = True
        Me.dgRemoteOrders.Size = New System.Drawing.Size(369, 141)
        Me.dgRemoteOrders.TabIndex = 35
        '
        'rtbRemoteOrders
        '
        Me.rtbRemoteOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbRemoteOrders.Enabled = False
        Me.rtbRemoteOrders.Location = New System.Drawing.Point(6, 19)
        Me.rtbRemoteOrders.Name = "rtbRemoteOrders"
        Me.rtbRemoteOrders.Size = New System.Drawing.Size(292, 134)
        Me.rtbRemoteOrders.TabIndex = 34
        Me.rtbRemoteOrders.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnPriceFiles)
        Me.GroupBox1.Controls.Add(Me.btnCreateHistory)
        Me.GroupBox1.Controls.Add(Me.chkUpdateHistory)
        Me.GroupBox1.Controls.Add(Me.chkUpdatePrices)
        Me.GroupBox1.Controls.Add(Me.chkUpdateClasses)
        Me.GroupBox1.Controls.Add(Me.chkUpdateScans)
        Me.GroupBox1.Controls.Add(Me.chkUpdateItems)
        Me.GroupBox1.Controls.Add(Me.chkUpdateCusts)
        Me.GroupBox1.Controls.Add(Me.btnClearFiles)
        Me.GroupBox1.Controls.Add(Me.lblDACFiles)
        Me.GroupBox1.Controls.Add(Me.btnRefreshFiles)
        Me.GroupBox1.Controls.Add(Me.rtbRemoteFiles)
        Me.GroupBox1.Controls.Add(Me.dgRemoteFiles)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(901, 153)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remote Files"
        '
        'btnCreateHistory
        '
        Me.btnCreateHistory.Location = New System.Drawing.Point(404, 97)
        Me.btnCreateHistory.Name = "btnCreateHistory"
        Me.btnCreateHistory.Size = New System.Drawing.Size(116, 23)
        Me.btnCreateHistory.TabIndex = 43
        Me.btnCreateHistory.Text = "Create History"
        Me.btnCreateHistory.UseVisualStyleBackColor = True
        '
        'chkUpdateHistory
        '
        Me.chkUpdateHistory.AutoSize = True
        Me.chkUpdateHistory.Location = New System.Drawing.Point(308, 96)
        Me.chkUpdateHistory.Name = "chkUpdateHistory"
        Me.chkUpdateHistory.Size = New System.Drawing.Size(96, 17)
        Me.chkUpdateHistory.TabIndex = 42
        Me.chkUpdateHistory.Text = "Update History"
        Me.chkUpdateHistory.UseVisualStyleBackColor = True
        '
        'chkUpdatePrices
        '
        Me.chkUpdatePrices.AutoSize = True
        Me.chkUpdatePrices.Location = New System.Drawing.Point(308, 72)
        Me.chkUpdatePrices.Name = "chkUpdatePrices"
        Me.chkUpdatePrices.Size = New System.Drawing.Size(93, 17)
        Me.chkUpdatePrices.TabIndex = 41
        Me.chkUpdatePrices.Text = "Update Prices"
        Me.chkUpdatePrices.UseVisualStyleBackColor = True
        '
        'chkUpdateClasses
        '
        Me.chkUpdateClasses.AutoSize = True
        Me.chkUpdateClasses.Location = New System.Drawing.Point(308, 124)
        Me.chkUpdateClasses.Name = "chkUpdateClasses"
        Me.chkUpdateClasses.Size = New System.Drawing.Size(100, 17)
        Me.chkUpdateClasses.TabIndex = 40
        Me.chkUpdateClasses.Text = "Update Classes"
        Me.chkUpdateClasses.UseVisualStyleBackColor = True
        '
        'chkUpdateScans
        '
        Me.chkUpdateScans.AutoSize = True
        Me.chkUpdateScans.Location = New System.Drawing.Point(208, 124)
        Me.chkUpdateScans.Name = "chkUpdateScans"
        Me.chkUpdateScans.Size = New System.Drawing.Size(94, 17)
        Me.chkUpdateScans.TabIndex = 39
        Me.chkUpdateScans.Text = "Update Scans"
        Me.chkUpdateScans.UseVisualStyleBackColor = True
        '
        'chkUpdateItems
        '
        Me.chkUpdateItems.AutoSize = True
        Me.chkUpdateItems.Location = New System.Drawing.Point(102, 124)
        Me.chkUpdateItems.Name = "chkUpdateItems"
        Me.chkUpdateItems.Size = New System.Drawing.Size(89, 17)
        Me.chkUpdateItems.TabIndex = 38
        Me.chkUpdateItems.Text = "Update Items"
        Me.chkUpdateItems.UseVisualStyleBackColor = True
        '
        'chkUpdateCusts
        '
        Me.chkUpdateCusts.AutoSize = True
        Me.chkUpdateCusts.Location = New System.Drawing.Point(6, 124)
        Me.chkUpdateCusts.Name = "chkUpdateCusts"
        Me.chkUpdateCusts.Size = New System.Drawing.Size(90, 17)
        Me.chkUpdateCusts.TabIndex = 37
        Me.chkUpdateCusts.Text = "Update Custs"
        Me.chkUpdateCusts.UseVisualStyleBackColor = True
        '
        'btnClearFiles
        '
        Me.btnClearFiles.Location = New System.Drawing.Point(404, 39)
        Me.btnClearFiles.Name = "btnClearFiles"
        Me.btnClearFiles.Size = New System.Drawing.Size(116, 23)
        Me.btnClearFiles.TabIndex = 36
        Me.btnClearFiles.Text = "Clear Grid"
        Me.btnClearFiles.UseVisualStyleBackColor = True
        '
        'lblDACFiles
        '
        Me.lblDACFiles.AutoSize = True
        Me.lblDACFiles.Location = New System.Drawing.Point(401, 23)
        Me.lblDACFiles.Name = "lblDACFiles"
        Me.lblDACFiles.Size = New System.Drawing.Size(71, 13)
        Me.lblDACFiles.TabIndex = 35
        Me.lblDACFiles.Text = "Remote Files:"
        '
        'btnRefreshFiles
        '
        Me.btnRefreshFiles.Location = New System.Drawing.Point(404, 68)
        Me.btnRefreshFiles.Name = "btnRefreshFiles"
        Me.btnRefreshFiles.Size = New System.Drawing.Size(116, 23)
        Me.btnRefreshFiles.TabIndex = 34
        Me.btnRefreshFiles.Text = "Review Host Files"
        Me.btnRefreshFiles.UseVisualStyleBackColor = True
        '
        'rtbRemoteFiles
        '
        Me.rtbRemoteFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbRemoteFiles.Enabled = False
        Me.rtbRemoteFiles.Location = New System.Drawing.Point(6, 19)
        Me.rtbRemoteFiles.Name = "rtbRemoteFiles"
        Me.rtbRemoteFiles.Size = New System.Drawing.Size(292, 94)
        Me.rtbRemoteFiles.TabIndex = 33
        Me.rtbRemoteFiles.Text = ""
        '
        'dgRemoteFiles
        '
        Me.dgRemoteFiles.AllowUserToAddRows = False
        Me.dgRemoteFiles.AllowUserToDeleteRows = False
        Me.dgRemoteFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRemoteFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRemoteFiles.Location = New System.Drawing.Point(526, 19)
        Me.dgRemoteFiles.Name = "dgRemoteFiles"
        Me.dgRemoteFiles.ReadOnly = True
        Me.dgRemoteFiles.Size = New System.Drawing.Size(369, 122)
        Me.dgRemoteFiles.TabIndex = 32
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(913, 479)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Local Server"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.btnClearLocalLog)
        Me.GroupBox11.Controls.Add(Me.rtbLocalLog)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(901, 298)
        Me.GroupBox11.TabIndex = 37
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Local Log"
        '
        'btnClearLocalLog
        '
        Me.btnClearLocalLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearLocalLog.Location = New System.Drawing.Point(820, 11)
        Me.btnClearLocalLog.Name = "btnClearLocalLog"
        Me.btnClearLocalLog.Size = New System.Drawing.Size(75, 23)
        Me.btnClearLocalLog.TabIndex = 36
        Me.btnClearLocalLog.Text = "Clear"
        Me.btnClearLocalLog.UseVisualStyleBackColor = True
        '
        'rtbLocalLog
        '
        Me.rtbLocalLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbLocalLog.Location = New System.Drawing.Point(6, 37)
        Me.rtbLocalLog.Name = "rtbLocalLog"
        Me.rtbLocalLog.ReadOnly = True
        Me.rtbLocalLog.Size = New System.Drawing.Size(889, 255)
        Me.rtbLocalLog.TabIndex = 35
        Me.rtbLocalLog.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.btnLocalOrderLoad)
        Me.GroupBox7.Controls.Add(Me.btnLocalOrderClear)
        Me.GroupBox7.Controls.Add(Me.lblLocalOrders)
        Me.GroupBox7.Controls.Add(Me.dgLocalOrders)
        Me.GroupBox7.Controls.Add(Me.rtbLocalOrders)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(901, 166)
        Me.GroupBox7.TabIndex = 36
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Local Orders"
        '
        'btnLocalOrderLoad
        '
        Me.btnLocalOrderLoad.Location = New System.Drawing.Point(304, 89)
        Me.btnLocalOrderLoad.Name = "btnLocalOrderLoad"
        Me.btnLocalOrderLoad.Size = New System.Drawing.Size(116, 23)
        Me.btnLocalOrderLoad.TabIndex = 38
        Me.btnLocalOrderLoad.Text = "Review Local Orders"
        Me.btnLocalOrderLoad.UseVisualStyleBackColor = True
        '
        'btnLocalOrderClear
        '
        Me.btnLocalOrderClear.Location = New System.Drawing.Point(304, 60)
        Me.btnLocalOrderClear.Name = "btnLocalOrderClear"
        Me.btnLocalOrderClear.Size = New System.Drawing.Size(116, 23)
        Me.btnLocalOrderClear.TabIndex = 37
        Me.btnLocalOrderClear.Text = "Clear Grid"
        Me.btnLocalOrderClear.UseVisualStyleBackColor = True
        '
        'lblLocalOrders
        '
        Me.lblLocalOrders.AutoSize = True
        Me.lblLocalOrders.Location = New System.Drawing.Point(301, 22)
        Me.lblLocalOrders.Name = "lblLocalOrders"
        Me.lblLocalOrders.Size = New System.Drawing.Size(73, 13)
        Me.lblLocalOrders.TabIndex = 36
        Me.lblLocalOrders.Text = "Local Orders: "
        '
        'dgLocalOrders
        '
        Me.dgLocalOrders.AllowUserToAddRows = False
        Me.dgLocalOrders.AllowUserToDeleteRows = False
        Me.dgLocalOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLocalOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLocalOrders.Location = New System.Drawing.Point(426, 19)
        Me.dgLocalOrders.Name = "dgLocalOrders"
        Me.dgLocalOrders.ReadOnly = True
        Me.dgLocalOrders.Size = New System.Drawing.Size(469, 141)
        Me.dgLocalOrders.TabIndex = 35
        '
        'rtbLocalOrders
        '
        Me.rtbLocalOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbLocalOrders.Enabled = False
        Me.rtbLocalOrders.Location = New System.Drawing.Point(6, 19)
        Me.rtbLocalOrders.Name = "rtbLocalOrders"
        Me.rtbLocalOrders.Size = New System.Drawing.Size(292, 134)
        Me.rtbLocalOrders.TabIndex = 34
        Me.rtbLocalOrders.Text = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox12)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(913, 479)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "WelvaZo Server"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.TabControl2)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(901, 470)
        Me.GroupBox12.TabIndex = 39
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "WelvaZo Remote Orders"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(6, 19)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(889, 412)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnRefreshCurrent)
        Me.TabPage2.Controls.Add(Me.dgRO)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(881, 386)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Current"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnRefreshCurrent
        '
        Me.btnRefreshCurrent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshCurrent.Location = New System.Drawing.Point(800, 7)
        Me.btnRefreshCurrent.Name = "btnRefreshCurrent"
        Me.btnRefreshCurrent.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshCurrent.TabIndex = 26
        Me.btnRefreshCurrent.Text = "Refresh"
        Me.btnRefreshCurrent.UseVisualStyleBackColor = True
        '
        'dgRO
        '
        Me.dgRO.AllowUserToAddRows = False
        Me.dgRO.AllowUserToDeleteRows = False
        Me.dgRO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRO.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgRO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRO.Location = New System.Drawing.Point(6, 36)
        Me.dgRO.Name = "dgRO"
        Me.dgRO.ReadOnly = True
        Me.dgRO.Size = New System.Drawing.Size(869, 344)
        Me.dgRO.TabIndex = 25
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgROHist)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(881, 386)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "History"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgROHist
        '
        Me.dgROHist.AllowUserToAddRows = False
        Me.dgROHist.AllowUserToDeleteRows = False
        Me.dgROHist.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgROHist.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgROHist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgROHist.Location = New System.Drawing.Point(6, 6)
        Me.dgROHist.Name = "dgROHist"
        Me.dgROHist.ReadOnly = True
        Me.dgROHist.Size = New System.Drawing.Size(869, 380)
        Me.dgROHist.TabIndex = 26
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnClearSLLog)
        Me.TabPage7.Controls.Add(Me.rtbSLLog)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(881, 386)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Log"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'btnClearSLLog
        '
        Me.btnClearSLLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearSLLog.Location = New System.Drawing.Point(801, 7)
        Me.btnClearSLLog.Name = "btnClearSLLog"
        Me.btnClearSLLog.Size = New System.Drawing.Size(75, 23)
        Me.btnClearSLLog.TabIndex = 38
        Me.btnClearSLLog.Text = "Clear"
        Me.btnClearSLLog.UseVisualStyleBackColor = True
        '
        'rtbSLLog
        '
        Me.rtbSLLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbSLLog.Location = New System.Drawing.Point(8, 36)
        Me.rtbSLLog.Name = "rtbSLLog"
        Me.rtbSLLog.ReadOnly = True
        Me.rtbSLLog.Size = New System.Drawing.Size(868, 347)
        Me.rtbSLLog.TabIndex = 37
        Me.rtbSLLog.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransactionsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.AutoProcessingToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(945, 24)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TransactionsToolStripMenuItem
        '
        Me.TransactionsToolStripMenuItem.Name = "TransactionsToolStripMenuItem"
        Me.TransactionsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.TransactionsToolStripMenuItem.Text = "Main"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrySettingsToolStripMenuItem, Me.FTPSettingsToolStripMenuItem, Me.ViewLogFileToolStripMenuItem, Me.CollectionDeviceToolStripMenuItem, Me.DatabaseToolStripMenuItem, Me.ImportDataToolStripMenuItem, Me.InventoryToolStripMenuItem, Me.BackupToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'RegistrySettingsToolStripMenuItem
        '
        Me.RegistrySettingsToolStripMenuItem.Name = "RegistrySettingsToolStripMenuItem"
        Me.RegistrySettingsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RegistrySettingsToolStripMenuItem.Text = "Registry Settings"
        '
        'FTPSettingsToolStripMenuItem
        '
        Me.FTPSettingsToolStripMenuItem.Name = "FTPSettingsToolStripMenuItem"
        Me.FTPSettingsToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FTPSettingsToolStripMenuItem.Text = "Host Settings"
        '
        'ViewLogFileToolStripMenuItem
        '
        Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
        Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ViewLogFileToolStripMenuItem.Text = "View Log File"
        '
        'CollectionDeviceToolStripMenuItem
        '
        Me.CollectionDeviceToolStripMenuItem.Name = "CollectionDeviceToolStripMenuItem"
        Me.CollectionDeviceToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CollectionDeviceToolStripMenuItem.Text = "Collection Device"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        '
        'ImportDataToolStripMenuItem
        '
        Me.ImportDataToolStripMenuItem.Name = "ImportDataToolStripMenuItem"
        Me.ImportDataToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ImportDataToolStripMenuItem.Text = "Import Data"
        '
        'InventoryToolStripMenuItem
        '
        Me.InventoryToolStripMenuItem.Name = "InventoryToolStripMenuItem"
        Me.InventoryToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.InventoryToolStripMenuItem.Text = "Inventory"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BackupToolStripMenuItem.Text = "Backup"
        '
        'AutoProcessingToolStripMenuItem
        '
        Me.AutoProcessingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.StopToolStripMenuItem})
        Me.AutoProcessingToolStripMenuItem.Name = "AutoProcessingToolStripMenuItem"
        Me.AutoProcessingToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.AutoProcessingToolStripMenuItem.Text = "Auto Processing"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'btnPriceFiles
        '
        Me.btnPriceFiles.Location = New System.Drawing.Point(404, 124)
        Me.btnPriceFiles.Name = "btnPriceFiles"
        Me.btnPriceFiles.Size = New System.Drawing.Size(116, 23)
        Me.btnPriceFiles.TabIndex = 44
        Me.btnPriceFiles.Text = "Create Price Files"
        Me.btnPriceFiles.UseVisualStyleBackColor = True
        '
        'frmSLROMmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 544)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSLROMmain"
        Me.Text = "WelvaZo Remote Order Module"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.picDBoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDBon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.picAuthOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.picHostOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHostOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.grpRemoteLog.ResumeLayout(False)
        Me.grpRemoteLog.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgRemoteOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgRemoteFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.dgLocalOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgRO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgROHist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
