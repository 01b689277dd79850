<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSLImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaSLImport))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDelROI = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.clbProblemItems = New System.Windows.Forms.CheckedListBox
        Me.clbProblemCusts = New System.Windows.Forms.CheckedListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkImportWithO = New System.Windows.Forms.CheckBox
        Me.btnROClearAll = New System.Windows.Forms.Button
        Me.btnROSelectAll = New System.Windows.Forms.Button
        Me.btnRODelete = New System.Windows.Forms.Button
        Me.btnROImport = New System.Windows.Forms.Button
        Me.clbROs = New System.Windows.Forms.CheckedListBox
        Me.grpSalesLive = New System.Windows.Forms.GroupBox
        Me.btnSalesRefresh = New System.Windows.Forms.Button
        Me.btnSalesDelete = New System.Windows.Forms.Button
        Me.clbSalesImport = New System.Windows.Forms.CheckedListBox
        Me.btnSalesImport = New System.Windows.Forms.Button
        Me.rtbSales = New System.Windows.Forms.RichTextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnRetDelProbItems = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.clbProbRetItems = New System.Windows.Forms.CheckedListBox
        Me.clbProbRetCusts = New System.Windows.Forms.CheckedListBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkImportAsR = New System.Windows.Forms.CheckBox
        Me.btnRetClearAll = New System.Windows.Forms.Button
        Me.btnRetSelAll = New System.Windows.Forms.Button
        Me.btnRetDelRemoteReturn = New System.Windows.Forms.Button
        Me.btnRetImportToSL = New System.Windows.Forms.Button
        Me.clbRemoteReturns = New System.Windows.Forms.CheckedListBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnReturnsRefresh = New System.Windows.Forms.Button
        Me.btnRetDelFile = New System.Windows.Forms.Button
        Me.clbReturnsFile = New System.Windows.Forms.CheckedListBox
        Me.btnRetImportToROM = New System.Windows.Forms.Button
        Me.rtbReturns = New System.Windows.Forms.RichTextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnOPClearAll = New System.Windows.Forms.Button
        Me.btnOPSelAll = New System.Windows.Forms.Button
        Me.btnOPPost = New System.Windows.Forms.Button
        Me.btnOPInvoice = New System.Windows.Forms.Button
        Me.btnOPPick = New System.Windows.Forms.Button
        Me.btnOPPlace = New System.Windows.Forms.Button
        Me.btnOPReprice = New System.Windows.Forms.Button
        Me.cboOPAction = New System.Windows.Forms.ComboBox
        Me.dgOP = New System.Windows.Forms.DataGridView
        Me.rtbOP = New System.Windows.Forms.RichTextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnCreateInvBatch = New System.Windows.Forms.Button
        Me.dgInvBatch = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnInvRefresh = New System.Windows.Forms.Button
        Me.btnDeleteInvFile = New System.Windows.Forms.Button
        Me.clbInvFiles = New System.Windows.Forms.CheckedListBox
        Me.btnImportInvFile = New System.Windows.Forms.Button
        Me.rtbInv = New System.Windows.Forms.RichTextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.cboSnap = New System.Windows.Forms.ComboBox
        Me.clbSnap = New System.Windows.Forms.CheckedListBox
        Me.btnCreateSnaps = New System.Windows.Forms.Button
        Me.dgSnap = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnClearLog = New System.Windows.Forms.Button
        Me.rtbLog = New System.Windows.Forms.RichTextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpSalesLive.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgInvBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgSnap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(825, 527)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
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
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(959, 509)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.grpSalesLive)
        Me.TabPage1.Controls.Add(Me.rtbSales)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(951, 483)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sales Import"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnDelROI)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.clbProblemItems)
        Me.GroupBox2.Controls.Add(Me.clbProblemCusts)
        Me.GroupBox2.Location = New System.Drawing.Point(505, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 471)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Problems"
        '
        'btnDelROI
        '
        Me.btnDelROI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelROI.Location = New System.Drawing.Point(6, 411)
        Me.btnDelROI.Name = "btnDelROI"
        Me.btnDelROI.Size = New System.Drawing.Size(188, 23)
        Me.btnDelROI.TabIndex = 14
        Me.btnDelROI.Text = "Delete Items from RO"
        Me.btnDelROI.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Add Items To WelvaZo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Add Customers To WelvaZo"
        '
        'clbProblemItems
        '
        Me.clbProblemItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbProblemItems.CheckOnClick = True
        Me.clbProblemItems.FormattingEnabled = True
        Me.clbProblemItems.Location = New System.Drawing.Point(6, 232)
        Me.clbProblemItems.Name = "clbProblemItems"
        Me.clbProblemItems.Size = New System.Drawing.Size(188, 139)
        Me.clbProblemItems.TabIndex = 11
        '
        'clbProblemCusts
        '
        Me.clbProblemCusts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbProblemCusts.CheckOnClick = True
        Me.clbProblemCusts.FormattingEnabled = True
        Me.clbProblemCusts.Location = New System.Drawing.Point(6, 52)
        Me.clbProblemCusts.Name = "clbProblemCusts"
        Me.clbProblemCusts.Size = New System.Drawing.Size(188, 139)
        Me.clbProblemCusts.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkImportWithO)
        Me.GroupBox1.Controls.Add(Me.btnROClearAll)
        Me.GroupBox1.Controls.Add(Me.btnROSelectAll)
        Me.GroupBox1.Controls.Add(Me.btnRODelete)
        Me.GroupBox1.Controls.Add(Me.btnROImport)
        Me.GroupBox1.Controls.Add(Me.clbROs)
        Me.GroupBox1.Location = New System.Drawing.Point(711, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 471)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remote Orders"
        '
        'chkImportWithO
        '
        Me.chkImportWithO.AutoSize = True
        Me.chkImportWithO.Location = New System.Drawing.Point(6, 354)
        Me.chkImportWithO.Name = "chkImportWithO"
        Me.chkImportWithO.Size = New System.Drawing.Size(143, 17)
        Me.chkImportWithO.TabIndex = 15
        Me.chkImportWithO.Text = "Import as Ordered Status"
        Me.chkImportWithO.UseVisualStyleBackColor = True
        '
        'btnROClearAll
        '
        Me.btnROClearAll.Location = New System.Drawing.Point(88, 377)
        Me.btnROClearAll.Name = "btnROClearAll"
        Me.btnROClearAll.Size = New System.Drawing.Size(67, 23)
        Me.btnROClearAll.TabIndex = 12
        Me.btnROClearAll.Text = "Clear All"
        Me.btnROClearAll.UseVisualStyleBackColor = True
        '
        'btnROSelectAll
        '
        Me.btnROSelectAll.Location = New System.Drawing.Point(6, 377)
        Me.btnROSelectAll.Name = "btnROSelectAll"
        Me.btnROSelectAll.Size = New System.Drawing.Size(67, 23)
        Me.btnROSelectAll.TabIndex = 11
        Me.btnROSelectAll.Text = "Select All"
        Me.btnROSelectAll.UseVisualStyleBackColor = True
        '
        'btnRODelete
        '
        Me.btnRODelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRODelete.Location = New System.Drawing.Point(6, 440)
        Me.btnRODelete.Name = "btnRODelete"
        Me.btnRODelete.Size = New System.Drawing.Size(149, 23)
        Me.btnRODelete.TabIndex = 10
        Me.btnRODelete.Text = "Delete without Importing"
        Me.btnRODelete.UseVisualStyleBackColor = True
        '
        'btnROImport
        '
        Me.btnROImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnROImport.Location = New System.Drawing.Point(6, 411)
        Me.btnROImport.Name = "btnROImport"
        Me.btnROImport.Size = New System.Drawing.Size(149, 23)
        Me.btnROImport.TabIndex = 9
        Me.btnROImport.Text = "Import into SL"
        Me.btnROImport.UseVisualStyleBackColor = True
        '
        'clbROs
        '
        Me.clbROs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbROs.CheckOnClick = True
        Me.clbROs.FormattingEnabled = True
        Me.clbROs.Location = New System.Drawing.Point(6, 22)
        Me.clbROs.Name = "clbROs"
        Me.clbROs.Size = New System.Drawing.Size(149, 319)
        Me.clbROs.TabIndex = 8
        '
        'grpSalesLive
        '
        Me.grpSalesLive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSalesLive.Controls.Add(Me.btnSalesRefresh)
        Me.grpSalesLive.Controls.Add(Me.btnSalesDelete)
        Me.grpSalesLive.Controls.Add(Me.clbSalesImport)
        Me.grpSalesLive.Controls.Add(Me.btnSalesImport)
        Me.grpSalesLive.Location = New System.Drawing.Point(341, 4)
        Me.grpSalesLive.Name = "grpSalesLive"
        Me.grpSalesLive.Size = New System.Drawing.Size(158, 471)
        Me.grpSalesLive.TabIndex = 5
        Me.grpSalesLive.TabStop = False
        Me.grpSalesLive.Text = "Live Sales Files"
        '
        'btnSalesRefresh
        '
        Me.btnSalesRefresh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesRefresh.Location = New System.Drawing.Point(6, 382)
        Me.btnSalesRefresh.Name = "btnSalesRefresh"
        Me.btnSalesRefresh.Size = New System.Drawing.Size(146, 23)
        Me.btnSalesRefresh.TabIndex = 9
        Me.btnSalesRefresh.Text = "Refresh Screen"
        Me.btnSalesRefresh.UseVisualStyleBackColor = True
        '
        'btnSalesDelete
        '
        Me.btnSalesDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesDelete.Location = New System.Drawing.Point(6, 440)
        Me.btnSalesDelete.Name = "btnSalesDelete"
        Me.btnSalesDelete.Size = New System.Drawing.Size(146, 23)
        Me.btnSalesDelete.TabIndex = 8
        Me.btnSalesDelete.Text = "Delete without Importing"
        Me.btnSalesDelete.UseVisualStyleBackColor = True
        '
        'clbSalesImport
        '
        Me.clbSalesImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbSalesImport.CheckOnClick = True
        Me.clbSalesImport.FormattingEnabled = True
        Me.clbSalesImport.Location = New System.Drawing.Point(6, 22)
        Me.clbSalesImport.Name = "clbSalesImport"
        Me.clbSalesImport.Size = New System.Drawing.Size(146, 349)
        Me.clbSalesImport.TabIndex = 7
        '
        'btnSalesImport
        '
        Me.btnSalesImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesImport.Location = New System.Drawing.Point(6, 411)
        Me.btnSalesImport.Name = "btnSalesImport"
        Me.btnSalesImport.Size = New System.Drawing.Size(146, 23)
        Me.btnSalesImport.TabIndex = 6
        Me.btnSalesImport.Text = "Import into ROM"
        Me.btnSalesImport.UseVisualStyleBackColor = True
        '
        'rtbSales
        '
        Me.rtbSales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rtbSales.Enabled = False
        Me.rtbSales.Location = New System.Drawing.Point(6, 6)
        Me.rtbSales.Name = "rtbSales"
        Me.rtbSales.ReadOnly = True
        Me.rtbSales.Size = New System.Drawing.Size(329, 471)
        Me.rtbSales.TabIndex = 1
        Me.rtbSales.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.rtbReturns)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(951, 483)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Returns Import"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnRetDelProbItems)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.clbProbRetItems)
        Me.GroupBox3.Controls.Add(Me.clbProbRetCusts)
        Me.GroupBox3.Location = New System.Drawing.Point(504, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 471)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Problems"
        '
        'btnRetDelProbItems
        '
        Me.btnRetDelProbItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetDelProbItems.Location = New System.Drawing.Point(6, 411)
        Me.btnRetDelProbItems.Name = "btnRetDelProbItems"
        Me.btnRetDelProbItems.Size = New System.Drawing.Size(188, 23)
        Me.btnRetDelProbItems.TabIndex = 14
        Me.btnRetDelProbItems.Text = "Delete Items from RO"
        Me.btnRetDelProbItems.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Add Items To WelvaZo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Add Customers To WelvaZo"
        '
        'clbProbRetItems
        '
        Me.clbProbRetItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbProbRetItems.CheckOnClick = True
        Me.clbProbRetItems.FormattingEnabled = True
        Me.clbProbRetItems.Location = New System.Drawing.Point(6, 232)
        Me.clbProbRetItems.Name = "clbProbRetItems"
        Me.clbProbRetItems.Size = New System.Drawing.Size(188, 139)
        Me.clbProbRetItems.TabIndex = 11
        '
        'clbProbRetCusts
        '
        Me.clbProbRetCusts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbProbRetCusts.CheckOnClick = True
        Me.clbProbRetCusts.FormattingEnabled = True
        Me.clbProbRetCusts.Location = New System.Drawing.Point(6, 52)
        Me.clbProbRetCusts.Name = "clbProbRetCusts"
        Me.clbProbRetCusts.Size = New System.Drawing.Size(188, 139)
        Me.clbProbRetCusts.TabIndex = 10
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkImportAsR)
        Me.GroupBox5.Controls.Add(Me.btnRetClearAll)
        Me.GroupBox5.Controls.Add(Me.btnRetSelAll)
        Me.GroupBox5.Controls.Add(Me.btnRetDelRemoteReturn)
        Me.GroupBox5.Controls.Add(Me.btnRetImportToSL)
        Me.GroupBox5.Controls.Add(Me.clbRemoteReturns)
        Me.GroupBox5.Location = New System.Drawing.Point(710, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(168, 471)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Remote Returns"
        '
        'chkImportAsR
        '
        Me.chkImportAsR.AutoSize = True
        Me.chkImportAsR.Location = New System.Drawing.Point(6, 354)
        Me.chkImportAsR.Name = "chkImportAsR"
        Me.chkImportAsR.Size = New System.Drawing.Size(149, 17)
        Me.chkImportAsR.TabIndex = 16
        Me.chkImportAsR.Text = "Import as Returned Status"
        Me.chkImportAsR.UseVisualStyleBackColor = True
        '
        'btnRetClearAll
        '
        Me.btnRetClearAll.Location = New System.Drawing.Point(88, 377)
        Me.btnRetClearAll.Name = "btnRetClearAll"
        Me.btnRetClearAll.Size = New System.Drawing.Size(67, 23)
        Me.btnRetClearAll.TabIndex = 12
        Me.btnRetClearAll.Text = "Clear All"
        Me.btnRetClearAll.UseVisualStyleBackColor = True
        '
        'btnRetSelAll
        '
        Me.btnRetSelAll.Location = New System.Drawing.Point(6, 377)
        Me.btnRetSelAll.Name = "btnRetSelAll"
        Me.btnRetSelAll.Size = New System.Drawing.Size(67, 23)
        Me.btnRetSelAll.TabIndex = 11
        Me.btnRetSelAll.Text = "Select All"
        Me.btnRetSelAll.UseVisualStyleBackColor = True
        '
        'btnRetDelRemoteReturn
        '
        Me.btnRetDelRemoteReturn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetDelRemoteReturn.Location = New System.Drawing.Point(6, 440)
        Me.btnRetDelRemoteReturn.Name = "btnRetDelRemoteReturn"
        Me.btnRetDelRemoteReturn.Size = New System.Drawing.Size(149, 23)
        Me.btnRetDelRemoteReturn.TabIndex = 10
        Me.btnRetDelRemoteReturn.Text = "Delete without Importing"
        Me.btnRetDelRemoteReturn.UseVisualStyleBackColor = True
        '
        'btnRetImportToSL
        '
        Me.btnRetImportToSL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetImportToSL.Location = New System.Drawing.Point(6, 411)
        Me.btnRetImportToSL.Name = "btnRetImportToSL"
        Me.btnRetImportToSL.Size = New System.Drawing.Size(149, 23)
        Me.btnRetImportToSL.TabIndex = 9
        Me.btnRetImportToSL.Text = "Import into SL"
        Me.btnRetImportToSL.UseVisualStyleBackColor = True
        '
        'clbRemoteReturns
        '
        Me.clbRemoteReturns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbRemoteReturns.CheckOnClick = True
        Me.clbRemoteReturns.FormattingEnabled = True
        Me.clbRemoteReturns.Location = New System.Drawing.Point(6, 22)
        Me.clbRemoteReturns.Name = "clbRemoteReturns"
        Me.clbRemoteReturns.Size = New System.Drawing.Size(149, 319)
        Me.clbRemoteReturns.TabIndex = 8
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnReturnsRefresh)
        Me.GroupBox6.Controls.Add(Me.btnRetDelFile)
        Me.GroupBox6.Controls.Add(Me.clbReturnsFile)
        Me.GroupBox6.Controls.Add(Me.btnRetImportToROM)
        Me.GroupBox6.Location = New System.Drawing.Point(340, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(158, 471)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Live Returns Files"
        '
        'btnReturnsRefresh
        '
        Me.btnReturnsRefresh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReturnsRefresh.Location = New System.Drawing.Point(6, 382)
        Me.btnReturnsRefresh.Name = "btnReturnsRefresh"
        Me.btnReturnsRefresh.Size = New System.Drawing.Size(146, 23)
        Me.btnReturnsRefresh.TabIndex = 10
        Me.btnReturnsRefresh.Text = "Refresh Screen"
        Me.btnReturnsRefresh.UseVisualStyleBackColor = True
        '
        'btnRetDelFile
        '
        Me.btnRetDelFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetDelFile.Location = New System.Drawing.Point(6, 440)
        Me.btnRetDelFile.Name = "btnRetDelFile"
        Me.btnRetDelFile.Size = New System.Drawing.Size(146, 23)
        Me.btnRetDelFile.TabIndex = 8
        Me.btnRetDelFile.Text = "Delete without Importing"
        Me.btnRetDelFile.UseVisualStyleBackColor = True
        '
        'clbReturnsFile
        '
        Me.clbReturnsFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbReturnsFile.CheckOnClick = True
        Me.clbReturnsFile.FormattingEnabled = True
        Me.clbReturnsFile.Location = New System.Drawing.Point(6, 22)
        Me.clbReturnsFile.Name = "clbReturnsFile"
        Me.clbReturnsFile.Size = New System.Drawing.Size(146, 349)
        Me.clbReturnsFile.TabIndex = 7
        '
        'btnRetImportToROM
        '
        Me.btnRetImportToROM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRetImportToROM.Location = New System.Drawing.Point(6, 411)
        Me.btnRetImportToROM.Name = "btnRetImportToROM"
        Me.btnRetImportToROM.Size = New System.Drawing.Size(146, 23)
        Me.btnRetImportToROM.TabIndex = 6
        Me.btnRetImportToROM.Text = "Import into ROM"
        Me.btnRetImportToROM.UseVisualStyleBackColor = True
        '
        'rtbReturns
        '
        Me.rtbReturns.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbReturns.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rtbReturns.Enabled = False
        Me.rtbReturns.Location = New System.Drawing.Point(5, 6)
        Me.rtbReturns.Name = "rtbReturns"
        Me.rtbReturns.ReadOnly = True
        Me.rtbReturns.Size = New System.Drawing.Size(329, 471)
        Me.rtbReturns.TabIndex = 12
        Me.rtbReturns.Text = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnOPClearAll)
        Me.TabPage5.Controls.Add(Me.btnOPSelAll)
        Me.TabPage5.Controls.Add(Me.btnOPPost)
        Me.TabPage5.Controls.Add(Me.btnOPInvoice)
        Me.TabPage5.Controls.Add(Me.btnOPPick)
        Me.TabPage5.Controls.Add(Me.btnOPPlace)
        Me.TabPage5.Controls.Add(Me.btnOPReprice)
        Me.TabPage5.Controls.Add(Me.cboOPAction)
        Me.TabPage5.Controls.Add(Me.dgOP)
        Me.TabPage5.Controls.Add(Me.rtbOP)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(951, 483)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Order Processing"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnOPClearAll
        '
        Me.btnOPClearAll.Location = New System.Drawing.Point(582, 10)
        Me.btnOPClearAll.Name = "btnOPClearAll"
        Me.btnOPClearAll.Size = New System.Drawing.Size(75, 23)
        Me.btnOPClearAll.TabIndex = 24
        Me.btnOPClearAll.Text = "Clear All"
        Me.btnOPClearAll.UseVisualStyleBackColor = True
        '
        'btnOPSelAll
        '
        Me.btnOPSelAll.Location = New System.Drawing.Point(501, 10)
        Me.btnOPSelAll.Name = "btnOPSelAll"
        Me.btnOPSelAll.Size = New System.Drawing.Size(75, 23)
        Me.btnOPSelAll.TabIndex = 23
        Me.btnOPSelAll.Text = "Select All"
        Me.btnOPSelAll.UseVisualStyleBackColor = True
        '
        'btnOPPost
        '
        Me.btnOPPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPPost.Location = New System.Drawing.Point(870, 448)
        Me.btnOPPost.Name = "btnOPPost"
        Me.btnOPPost.Size = New System.Drawing.Size(75, 23)
        Me.btnOPPost.TabIndex = 22
        Me.btnOPPost.Text = "Post"
        Me.btnOPPost.UseVisualStyleBackColor = True
        '
        'btnOPInvoice
        '
        Me.btnOPInvoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPInvoice.Location = New System.Drawing.Point(789, 448)
        Me.btnOPInvoice.Name = "btnOPInvoice"
        Me.btnOPInvoice.Size = New System.Drawing.Size(75, 23)
        Me.btnOPInvoice.TabIndex = 21
        Me.btnOPInvoice.Text = "Invoice"
        Me.btnOPInvoice.UseVisualStyleBackColor = True
        '
        'btnOPPick
        '
        Me.btnOPPick.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPPick.Location = New System.Drawing.Point(708, 448)
        Me.btnOPPick.Name = "btnOPPick"
        Me.btnOPPick.Size = New System.Drawing.Size(75, 23)
        Me.btnOPPick.TabIndex = 20
        Me.btnOPPick.Text = "Pick"
        Me.btnOPPick.UseVisualStyleBackColor = True
        '
        'btnOPPlace
        '
        Me.btnOPPlace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPPlace.Location = New System.Drawing.Point(627, 448)
        Me.btnOPPlace.Name = "btnOPPlace"
        Me.btnOPPlace.Size = New System.Drawing.Size(75, 23)
        Me.btnOPPlace.TabIndex = 19
        Me.btnOPPlace.Text = "Place"
        Me.btnOPPlace.UseVisualStyleBackColor = True
        '
        'btnOPReprice
        '
        Me.btnOPReprice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOPReprice.Location = New System.Drawing.Point(546, 448)
        Me.btnOPReprice.Name = "btnOPReprice"
        Me.btnOPReprice.Size = New System.Drawing.Size(75, 23)
        Me.btnOPReprice.TabIndex = 18
        Me.btnOPReprice.Text = "Reprice"
        Me.btnOPReprice.UseVisualStyleBackColor = True
        '
        'cboOPAction
        '
        Me.cboOPAction.FormattingEnabled = True
        Me.cboOPAction.Location = New System.Drawing.Point(341, 10)
        Me.cboOPAction.Name = "cboOPAction"
        Me.cboOPAction.Size = New System.Drawing.Size(154, 21)
        Me.cboOPAction.TabIndex = 17
        '
        'dgOP
        '
        Me.dgOP.AllowUserToAddRows = False
        Me.dgOP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgOP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOP.Location = New System.Drawing.Point(341, 37)
        Me.dgOP.Name = "dgOP"
        Me.dgOP.Size = New System.Drawing.Size(604, 405)
        Me.dgOP.TabIndex = 16
        '
        'rtbOP
        '
        Me.rtbOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbOP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rtbOP.Enabled = False
        Me.rtbOP.Location = New System.Drawing.Point(6, 6)
        Me.rtbOP.Name = "rtbOP"
        Me.rtbOP.ReadOnly = True
        Me.rtbOP.Size = New System.Drawing.Size(329, 471)
        Me.rtbOP.TabIndex = 13
        Me.rtbOP.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnCreateInvBatch)
        Me.TabPage3.Controls.Add(Me.dgInvBatch)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.rtbInv)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(951, 483)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Inventory Import"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnCreateInvBatch
        '
        Me.btnCreateInvBatch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateInvBatch.Location = New System.Drawing.Point(505, 415)
        Me.btnCreateInvBatch.Name = "btnCreateInvBatch"
        Me.btnCreateInvBatch.Size = New System.Drawing.Size(146, 23)
        Me.btnCreateInvBatch.TabIndex = 16
        Me.btnCreateInvBatch.Text = "Create Inv Batch"
        Me.btnCreateInvBatch.UseVisualStyleBackColor = True
        '
        'dgInvBatch
        '
        Me.dgInvBatch.AllowUserToAddRows = False
        Me.dgInvBatch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInvBatch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgInvBatch.Location = New System.Drawing.Point(505, 6)
        Me.dgInvBatch.Name = "dgInvBatch"
        Me.dgInvBatch.Size = New System.Drawing.Size(429, 369)
        Me.dgInvBatch.TabIndex = 15
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnInvRefresh)
        Me.GroupBox4.Controls.Add(Me.btnDeleteInvFile)
        Me.GroupBox4.Controls.Add(Me.clbInvFiles)
        Me.GroupBox4.Controls.Add(Me.btnImportInvFile)
        Me.GroupBox4.Location = New System.Drawing.Point(341, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(158, 471)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Live Inventory Files"
        '
        'btnInvRefresh
        '
        Me.btnInvRefresh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInvRefresh.Location = New System.Drawing.Point(6, 382)
        Me.btnInvRefresh.Name = "btnInvRefresh"
        Me.btnInvRefresh.Size = New System.Drawing.Size(146, 23)
        Me.btnInvRefresh.TabIndex = 11
        Me.btnInvRefresh.Text = "Refresh Screen"
        Me.btnInvRefresh.UseVisualStyleBackColor = True
        '
        'btnDeleteInvFile
        '
        Me.btnDeleteInvFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteInvFile.Location = New System.Drawing.Point(6, 440)
        Me.btnDeleteInvFile.Name = "btnDeleteInvFile"
        Me.btnDeleteInvFile.Size = New System.Drawing.Size(146, 23)
        Me.btnDeleteInvFile.TabIndex = 8
        Me.btnDeleteInvFile.Text = "Delete without Importing"
        Me.btnDeleteInvFile.UseVisualStyleBackColor = True
        '
        'clbInvFiles
        '
        Me.clbInvFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbInvFiles.CheckOnClick = True
        Me.clbInvFiles.FormattingEnabled = True
        Me.clbInvFiles.Location = New System.Drawing.Point(6, 22)
        Me.clbInvFiles.Name = "clbInvFiles"
        Me.clbInvFiles.Size = New System.Drawing.Size(146, 349)
        Me.clbInvFiles.TabIndex = 7
        '
        'btnImportInvFile
        '
        Me.btnImportInvFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportInvFile.Location = New System.Drawing.Point(6, 411)
        Me.btnImportInvFile.Name = "btnImportInvFile"
        Me.btnImportInvFile.Size = New System.Drawing.Size(146, 23)
        Me.btnImportInvFile.TabIndex = 6
        Me.btnImportInvFile.Text = "Import into ROM"
        Me.btnImportInvFile.UseVisualStyleBackColor = True
        '
        'rtbInv
        '
        Me.rtbInv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbInv.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rtbInv.Enabled = False
        Me.rtbInv.Location = New System.Drawing.Point(6, 6)
        Me.rtbInv.Name = "rtbInv"
        Me.rtbInv.ReadOnly = True
        Me.rtbInv.Size = New System.Drawing.Size(329, 471)
        Me.rtbInv.TabIndex = 12
        Me.rtbInv.Text = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.cboSnap)
        Me.TabPage6.Controls.Add(Me.clbSnap)
        Me.TabPage6.Controls.Add(Me.btnCreateSnaps)
        Me.TabPage6.Controls.Add(Me.dgSnap)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(951, 483)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Snapshot"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'cboSnap
        '
        Me.cboSnap.FormattingEnabled = True
        Me.cboSnap.Location = New System.Drawing.Point(3, 20)
        Me.cboSnap.Name = "cboSnap"
        Me.cboSnap.Size = New System.Drawing.Size(425, 21)
        Me.cboSnap.TabIndex = 19
        '
        'clbSnap
        '
        Me.clbSnap.FormattingEnabled = True
        Me.clbSnap.Location = New System.Drawing.Point(3, 47)
        Me.clbSnap.Name = "clbSnap"
        Me.clbSnap.Size = New System.Drawing.Size(205, 424)
        Me.clbSnap.TabIndex = 18
        '
        'btnCreateSnaps
        '
        Me.btnCreateSnaps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateSnaps.Location = New System.Drawing.Point(793, 18)
        Me.btnCreateSnaps.Name = "btnCreateSnaps"
        Me.btnCreateSnaps.Size = New System.Drawing.Size(146, 23)
        Me.btnCreateSnaps.TabIndex = 17
        Me.btnCreateSnaps.Text = "Create Inv Batches"
        Me.btnCreateSnaps.UseVisualStyleBackColor = True
        '
        'dgSnap
        '
        Me.dgSnap.AllowUserToAddRows = False
        Me.dgSnap.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSnap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSnap.Location = New System.Drawing.Point(214, 47)
        Me.dgSnap.Name = "dgSnap"
        Me.dgSnap.Size = New System.Drawing.Size(734, 424)
        Me.dgSnap.TabIndex = 16
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnClearLog)
        Me.TabPage2.Controls.Add(Me.rtbLog)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(951, 483)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Log"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnClearLog
        '
        Me.btnClearLog.Location = New System.Drawing.Point(6, 452)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(75, 23)
        Me.btnClearLog.TabIndex = 2
        Me.btnClearLog.Text = "Clear Log"
        Me.btnClearLog.UseVisualStyleBackColor = True
        '
        'rtbLog
        '
        Me.rtbLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbLog.Location = New System.Drawing.Point(6, 6)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(939, 440)
        Me.rtbLog.TabIndex = 0
        Me.rtbLog.Text = ""
        '
        'diaSLImport
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(983, 568)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "diaSLImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WelvaZo ROM - Import"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpSalesLive.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgInvBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgSnap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents rtbSales As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grpSalesLive As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalesDelete As System.Windows.Forms.Button
    Friend WithEvents clbSalesImport As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnSalesImport As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents clbROs As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clbProblemItems As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbProblemCusts As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnRODelete As System.Windows.Forms.Button
    Friend WithEvents btnROImport As System.Windows.Forms.Button
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents btnDelROI As System.Windows.Forms.Button
    Friend WithEvents btnROClearAll As System.Windows.Forms.Button
    Friend WithEvents btnROSelectAll As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteInvFile As System.Windows.Forms.Button
    Friend WithEvents clbInvFiles As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnImportInvFile As System.Windows.Forms.Button
    Friend WithEvents rtbInv As System.Windows.Forms.RichTextBox
    Friend WithEvents dgInvBatch As System.Windows.Forms.DataGridView
    Friend WithEvents btnCreateInvBatch As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRetDelProbItems As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents clbProbRetItems As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbProbRetCusts As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRetClearAll As System.Windows.Forms.Button
    Friend WithEvents btnRetSelAll As System.Windows.Forms.Button
    Friend WithEvents btnRetDelRemoteReturn As System.Windows.Forms.Button
    Friend WithEvents btnRetImportToSL As System.Windows.Forms.Button
    Friend WithEvents clbRemoteReturns As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRetDelFile As System.Windows.Forms.Button
    Friend WithEvents clbReturnsFile As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnRetImportToROM As System.Windows.Forms.Button
    Friend WithEvents rtbReturns As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSalesRefresh As System.Windows.Forms.Button
    Friend WithEvents btnReturnsRefresh As System.Windows.Forms.Button
    Friend WithEvents btnInvRefresh As System.Windows.Forms.Button
    Friend WithEvents chkImportWithO As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearLog As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnOPClearAll As System.Windows.Forms.Button
    Friend WithEvents btnOPSelAll As System.Windows.Forms.Button
    Friend WithEvents btnOPPost As System.Windows.Forms.Button
    Friend WithEvents btnOPInvoice As System.Windows.Forms.Button
    Friend WithEvents btnOPPick As System.Windows.Forms.Button
    Friend WithEvents btnOPPlace As System.Windows.Forms.Button
    Friend WithEvents btnOPReprice As System.Windows.Forms.Button
    Friend WithEvents cboOPAction As System.Windows.Forms.ComboBox
    Friend WithEvents dgOP As System.Windows.Forms.DataGridView
    Friend WithEvents rtbOP As System.Windows.Forms.RichTextBox
    Friend WithEvents chkImportAsR As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents cboSnap As System.Windows.Forms.ComboBox
    Friend WithEvents clbSnap As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnCreateSnaps As System.Windows.Forms.Button
    Friend WithEvents dgSnap As System.Windows.Forms.DataGridView

End Class
