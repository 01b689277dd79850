<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSLImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSLImport))
        Me.cboCategories = New System.Windows.Forms.ComboBox()
        Me.btnCatLoad = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnLoadCustomers = New System.Windows.Forms.Button()
        Me.txtItemNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.dgItems = New System.Windows.Forms.DataGridView()
        Me.txtUPC = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpItem.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboCategories
        '
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Location = New System.Drawing.Point(14, 209)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(323, 21)
        Me.cboCategories.TabIndex = 0
        '
        'btnCatLoad
        '
        Me.btnCatLoad.Location = New System.Drawing.Point(343, 207)
        Me.btnCatLoad.Name = "btnCatLoad"
        Me.btnCatLoad.Size = New System.Drawing.Size(28, 23)
        Me.btnCatLoad.TabIndex = 1
        Me.btnCatLoad.Text = "<"
        Me.btnCatLoad.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 236)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(862, 418)
        Me.DataGridView1.TabIndex = 2
        '
        'btnLoadCustomers
        '
        Me.btnLoadCustomers.Location = New System.Drawing.Point(880, 236)
        Me.btnLoadCustomers.Name = "btnLoadCustomers"
        Me.btnLoadCustomers.Size = New System.Drawing.Size(28, 23)
        Me.btnLoadCustomers.TabIndex = 3
        Me.btnLoadCustomers.Text = "<"
        Me.btnLoadCustomers.UseVisualStyleBackColor = True
        '
        'txtItemNo
        '
        Me.txtItemNo.Location = New System.Drawing.Point(69, 12)
        Me.txtItemNo.Name = "txtItemNo"
        Me.txtItemNo.Size = New System.Drawing.Size(237, 20)
        Me.txtItemNo.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "UPC"
        '
        'grpItem
        '
        Me.grpItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpItem.Controls.Add(Me.dgItems)
        Me.grpItem.Location = New System.Drawing.Point(14, 50)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(894, 151)
        Me.grpItem.TabIndex = 6
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Item Details"
        '
        'dgItems
        '
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.Location = New System.Drawing.Point(6, 19)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.Size = New System.Drawing.Size(882, 126)
        Me.dgItems.TabIndex = 0
        '
        'txtUPC
        '
        Me.txtUPC.Location = New System.Drawing.Point(69, 12)
        Me.txtUPC.Name = "txtUPC"
        Me.txtUPC.Size = New System.Drawing.Size(237, 20)
        Me.txtUPC.TabIndex = 4
        '
        'frmSLImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 666)
        Me.Controls.Add(Me.grpItem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtItemNo)
        Me.Controls.Add(Me.btnLoadCustomers)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnCatLoad)
        Me.Controls.Add(Me.cboCategories)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSLImport"
        Me.Text = "WelvaZo - Import"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpItem.ResumeLayout(False)
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents btnCatLoad As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnLoadCustomers As System.Windows.Forms.Button
    Friend WithEvents txtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpItem As System.Windows.Forms.GroupBox
    Friend WithEvents dgItems As System.Windows.Forms.DataGridView
    Friend WithEvents txtUPC As System.Windows.Forms.TextBox
End Class
