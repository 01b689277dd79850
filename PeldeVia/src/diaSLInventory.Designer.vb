<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSLInventory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaSLInventory))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.dg = New System.Windows.Forms.DataGridView
        Me.btnLoadClear = New System.Windows.Forms.Button
        Me.btnCreateClear = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.grpSalesLive = New System.Windows.Forms.GroupBox
        Me.btnSalesDelete = New System.Windows.Forms.Button
        Me.clbSalesImport = New System.Windows.Forms.CheckedListBox
        Me.btnSalesImport = New System.Windows.Forms.Button
        Me.grpSalesExample = New System.Windows.Forms.GroupBox
        Me.btnSalesCreate = New System.Windows.Forms.Button
        Me.btnSalesClear = New System.Windows.Forms.Button
        Me.btnSalesSelect = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.clbSalesOrders = New System.Windows.Forms.CheckedListBox
        Me.cboSalesCusts = New System.Windows.Forms.ComboBox
        Me.rtbSales = New System.Windows.Forms.RichTextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboInv = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnCreateBatch = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.cboFiles = New System.Windows.Forms.ComboBox
        Me.dg2 = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpSalesLive.SuspendLayout()
        Me.grpSalesExample.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(682, 390)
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
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Location = New System.Drawing.Point(6, 33)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(796, 307)
        Me.dg.TabIndex = 1
        '
        'btnLoadClear
        '
        Me.btnLoadClear.Location = New System.Drawing.Point(433, 6)
        Me.btnLoadClear.Name = "btnLoadClear"
        Me.btnLoadClear.Size = New System.Drawing.Size(86, 21)
        Me.btnLoadClear.TabIndex = 3
        Me.btnLoadClear.Text = "Load Grid"
        Me.btnLoadClear.UseVisualStyleBackColor = True
        '
        'btnCreateClear
        '
        Me.btnCreateClear.Location = New System.Drawing.Point(617, 6)
        Me.btnCreateClear.Name = "btnCreateClear"
        Me.btnCreateClear.Size = New System.Drawing.Size(86, 21)
        Me.btnCreateClear.TabIndex = 5
        Me.btnCreateClear.Text = "Create Batch"
        Me.btnCreateClear.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(525, 6)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 21)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(816, 372)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpSalesLive)
        Me.TabPage3.Controls.Add(Me.grpSalesExample)
        Me.TabPage3.Controls.Add(Me.rtbSales)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(808, 346)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Import Sales"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpSalesLive
        '
        Me.grpSalesLive.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSalesLive.Controls.Add(Me.btnSalesDelete)
        Me.grpSalesLive.Controls.Add(Me.clbSalesImport)
        Me.grpSalesLive.Controls.Add(Me.btnSalesImport)
        Me.grpSalesLive.Location = New System.Drawing.Point(636, 3)
        Me.grpSalesLive.Name = "grpSalesLive"
        Me.grpSalesLive.Size = New System.Drawing.Size(158, 340)
        Me.grpSalesLive.TabIndex = 4
        Me.grpSalesLive.TabStop = False
        Me.grpSalesLive.Text = "Live Sales Files"
        '
        'btnSalesDelete
        '
        Me.btnSalesDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesDelete.Location = New System.Drawing.Point(6, 294)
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
        Me.clbSalesImport.Size = New System.Drawing.Size(146, 229)
        Me.clbSalesImport.TabIndex = 7
        '
        'btnSalesImport
        '
        Me.btnSalesImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesImport.Location = New System.Drawing.Point(6, 265)
        Me.btnSalesImport.Name = "btnSalesImport"
        Me.btnSalesImport.Size = New System.Drawing.Size(146, 23)
        Me.btnSalesImport.TabIndex = 6
        Me.btnSalesImport.Text = "Import To WelvaZo"
        Me.btnSalesImport.UseVisualStyleBackColor = True
        '
        'grpSalesExample
        '
        Me.grpSalesExample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSalesExample.Controls.Add(Me.btnSalesCreate)
        Me.grpSalesExample.Controls.Add(Me.btnSalesClear)
        Me.grpSalesExample.Controls.Add(Me.btnSalesSelect)
        Me.grpSalesExample.Controls.Add(Me.Label3)
        Me.grpSalesExample.Controls.Add(Me.Label2)
        Me.grpSalesExample.Controls.Add(Me.clbSalesOrders)
        Me.grpSalesExample.Controls.Add(Me.cboSalesCusts)
        Me.grpSalesExample.Location = New System.Drawing.Point(338, 3)
        Me.grpSalesExample.Name = "grpSalesExample"
        Me.grpSalesExample.Size = New System.Drawing.Size(292, 340)
        Me.grpSalesExample.TabIndex = 3
        Me.grpSalesExample.TabStop = False
        Me.grpSalesExample.Text = "Create a Sample File"
        '
        'btnSalesCreate
        '
        Me.btnSalesCreate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalesCreate.Location = New System.Drawing.Point(107, 294)
        Me.btnSalesCreate.Name = "btnSalesCreate"
        Me.btnSalesCreate.Size = New System.Drawing.Size(179, 23)
        Me.btnSalesCreate.TabIndex = 9
        Me.btnSalesCreate.Text = "Create Sample File"
        Me.btnSalesCreate.UseVisualStyleBackColor = True
        '
        'btnSalesClear
        '
        Me.btnSalesClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSalesClear.Location = New System.Drawing.Point(26, 294)
        Me.btnSalesClear.Name = "btnSalesClear"
        Me.btnSalesClear.Size = New System.Drawing.Size(75, 23)
        Me.btnSalesClear.TabIndex = 6
        Me.btnSalesClear.Text = "Clear All"
        Me.btnSalesClear.UseVisualStyleBackColor = True
        '
        'btnSalesSelect
        '
        Me.btnSalesSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSalesSelect.Location = New System.Drawing.Point(26, 265)
        Me.btnSalesSelect.Name = "btnSalesSelect"
        Me.btnSalesSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSalesSelect.TabIndex = 5
        Me.btnSalesSelect.Text = "Select All"
        Me.btnSalesSelect.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Sales Orders"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Customer"
        '
        'clbSalesOrders
        '
        Me.clbSalesOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbSalesOrders.CheckOnClick = True
        Me.clbSalesOrders.FormattingEnabled = True
        Me.clbSalesOrders.Location = New System.Drawing.Point(107, 46)
        Me.clbSalesOrders.Name = "clbSalesOrders"
        Me.clbSalesOrders.Size = New System.Drawing.Size(179, 244)
        Me.clbSalesOrders.TabIndex = 1
        '
        'cboSalesCusts
        '
        Me.cboSalesCusts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalesCusts.FormattingEnabled = True
        Me.cboSalesCusts.Location = New System.Drawing.Point(107, 19)
        Me.cboSalesCusts.Name = "cboSalesCusts"
        Me.cboSalesCusts.Size = New System.Drawing.Size(179, 21)
        Me.cboSalesCusts.TabIndex = 2
        '
        'rtbSales
        '
        Me.rtbSales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtbSales.Enabled = False
        Me.rtbSales.Location = New System.Drawing.Point(3, 3)
        Me.rtbSales.Name = "rtbSales"
        Me.rtbSales.ReadOnly = True
        Me.rtbSales.Size = New System.Drawing.Size(329, 340)
        Me.rtbSales.TabIndex = 0
        Me.rtbSales.Text = ""
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.dg)
        Me.TabPage1.Controls.Add(Me.btnCreateClear)
        Me.TabPage1.Controls.Add(Me.cboInv)
        Me.TabPage1.Controls.Add(Me.btnLoadClear)
        Me.TabPage1.Controls.Add(Me.btnUpdate)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(808, 346)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Clear Inventory"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Step 1 : Clear Inventory"
        '
        'cboInv
        '
        Me.cboInv.FormattingEnabled = True
        Me.cboInv.Items.AddRange(New Object() {"0-Entire Inventory"})
        Me.cboInv.Location = New System.Drawing.Point(222, 7)
        Me.cboInv.Name = "cboInv"
        Me.cboInv.Size = New System.Drawing.Size(188, 21)
        Me.cboInv.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCreateBatch)
        Me.TabPage2.Controls.Add(Me.btnLoad)
        Me.TabPage2.Controls.Add(Me.cboFiles)
        Me.TabPage2.Controls.Add(Me.dg2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(808, 346)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Review Remote File"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCreateBatch
        '
        Me.btnCreateBatch.Location = New System.Drawing.Point(373, 6)
        Me.btnCreateBatch.Name = "btnCreateBatch"
        Me.btnCreateBatch.Size = New System.Drawing.Size(86, 21)
        Me.btnCreateBatch.TabIndex = 3
        Me.btnCreateBatch.Text = "Create Batch"
        Me.btnCreateBatch.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(292, 6)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 21)
        Me.btnLoad.TabIndex = 2
        Me.btnLoad.Text = "Refresh"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'cboFiles
        '
        Me.cboFiles.FormattingEnabled = True
        Me.cboFiles.Location = New System.Drawing.Point(6, 6)
        Me.cboFiles.Name = "cboFiles"
        Me.cboFiles.Size = New System.Drawing.Size(269, 21)
        Me.cboFiles.TabIndex = 1
        '
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Location = New System.Drawing.Point(6, 32)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        Me.dg2.Size = New System.Drawing.Size(796, 308)
        Me.dg2.TabIndex = 0
        '
        'diaSLInventory
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(840, 431)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "diaSLInventory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "diaSLInventory"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.grpSalesLive.ResumeLayout(False)
        Me.grpSalesExample.ResumeLayout(False)
        Me.grpSalesExample.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents btnLoadClear As System.Windows.Forms.Button
    Friend WithEvents btnCreateClear As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cboInv As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents cboFiles As System.Windows.Forms.ComboBox
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnCreateBatch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents rtbSales As System.Windows.Forms.RichTextBox
    Friend WithEvents grpSalesLive As System.Windows.Forms.GroupBox
    Friend WithEvents grpSalesExample As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalesClear As System.Windows.Forms.Button
    Friend WithEvents btnSalesSelect As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clbSalesOrders As System.Windows.Forms.CheckedListBox
    Friend WithEvents cboSalesCusts As System.Windows.Forms.ComboBox
    Friend WithEvents clbSalesImport As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnSalesImport As System.Windows.Forms.Button
    Friend WithEvents btnSalesDelete As System.Windows.Forms.Button
    Friend WithEvents btnSalesCreate As System.Windows.Forms.Button
End Class
