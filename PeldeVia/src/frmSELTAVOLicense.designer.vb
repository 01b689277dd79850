<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSELTAVOLicense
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSELTAVOLicense))
        Me.btnEmail = New System.Windows.Forms.Button
        Me.txtDistAccout = New System.Windows.Forms.TextBox
        Me.txtDeviceKey = New System.Windows.Forms.TextBox
        Me.btnActivate = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.grpModule = New System.Windows.Forms.GroupBox
        Me.lblModuleVersion = New System.Windows.Forms.Label
        Me.lblModuleName = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSystemVersion = New System.Windows.Forms.Label
        Me.lblSystemPlatform = New System.Windows.Forms.Label
        Me.lblSystemName = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblDeviceName = New System.Windows.Forms.Label
        Me.grpSELTAVOSupport = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpModule.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpSELTAVOSupport.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(193, 81)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnEmail.TabIndex = 0
        Me.btnEmail.Text = "Email"
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'txtDistAccout
        '
        Me.txtDistAccout.Location = New System.Drawing.Point(116, 29)
        Me.txtDistAccout.Name = "txtDistAccout"
        Me.txtDistAccout.Size = New System.Drawing.Size(115, 20)
        Me.txtDistAccout.TabIndex = 1
        '
        'txtDeviceKey
        '
        Me.txtDeviceKey.Location = New System.Drawing.Point(116, 55)
        Me.txtDeviceKey.Name = "txtDeviceKey"
        Me.txtDeviceKey.Size = New System.Drawing.Size(233, 20)
        Me.txtDeviceKey.TabIndex = 2
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(274, 26)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(75, 23)
        Me.btnActivate.TabIndex = 3
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(274, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Login"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'grpModule
        '
        Me.grpModule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpModule.Controls.Add(Me.lblModuleVersion)
        Me.grpModule.Controls.Add(Me.lblModuleName)
        Me.grpModule.Location = New System.Drawing.Point(12, 12)
        Me.grpModule.Name = "grpModule"
        Me.grpModule.Size = New System.Drawing.Size(355, 63)
        Me.grpModule.TabIndex = 5
        Me.grpModule.TabStop = False
        Me.grpModule.Text = "SELTAVO Module"
        '
        'lblModuleVersion
        '
        Me.lblModuleVersion.AutoSize = True
        Me.lblModuleVersion.Location = New System.Drawing.Point(35, 38)
        Me.lblModuleVersion.Name = "lblModuleVersion"
        Me.lblModuleVersion.Size = New System.Drawing.Size(39, 13)
        Me.lblModuleVersion.TabIndex = 1
        Me.lblModuleVersion.Text = "Label1"
        '
        'lblModuleName
        '
        Me.lblModuleName.AutoSize = True
        Me.lblModuleName.Location = New System.Drawing.Point(35, 25)
        Me.lblModuleName.Name = "lblModuleName"
        Me.lblModuleName.Size = New System.Drawing.Size(39, 13)
        Me.lblModuleName.TabIndex = 0
        Me.lblModuleName.Text = "Label1"
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(23, 310)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(16, 13)
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblDeviceName)
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Controls.Add(Me.lblSystemVersion)
        Me.GroupBox1.Controls.Add(Me.lblSystemPlatform)
        Me.GroupBox1.Controls.Add(Me.lblSystemName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 81)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 89)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System Information"
        '
        'lblSystemVersion
        '
        Me.lblSystemVersion.AutoSize = True
        Me.lblSystemVersion.Location = New System.Drawing.Point(35, 51)
        Me.lblSystemVersion.Name = "lblSystemVersion"
        Me.lblSystemVersion.Size = New System.Drawing.Size(39, 13)
        Me.lblSystemVersion.TabIndex = 2
        Me.lblSystemVersion.Text = "Label1"
        '
        'lblSystemPlatform
        '
        Me.lblSystemPlatform.AutoSize = True
        Me.lblSystemPlatform.Location = New System.Drawing.Point(35, 38)
        Me.lblSystemPlatform.Name = "lblSystemPlatform"
        Me.lblSystemPlatform.Size = New System.Drawing.Size(39, 13)
        Me.lblSystemPlatform.TabIndex = 1
        Me.lblSystemPlatform.Text = "Label1"
        '
        'lblSystemName
        '
        Me.lblSystemName.AutoSize = True
        Me.lblSystemName.Location = New System.Drawing.Point(35, 25)
        Me.lblSystemName.Name = "lblSystemName"
        Me.lblSystemName.Size = New System.Drawing.Size(39, 13)
        Me.lblSystemName.TabIndex = 0
        Me.lblSystemName.Text = "Label1"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(274, 54)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 8
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lblDeviceName
        '
        Me.lblDeviceName.AutoSize = True
        Me.lblDeviceName.Location = New System.Drawing.Point(35, 64)
        Me.lblDeviceName.Name = "lblDeviceName"
        Me.lblDeviceName.Size = New System.Drawing.Size(39, 13)
        Me.lblDeviceName.TabIndex = 3
        Me.lblDeviceName.Text = "Label1"
        '
        'grpSELTAVOSupport
        '
        Me.grpSELTAVOSupport.Controls.Add(Me.Label2)
        Me.grpSELTAVOSupport.Controls.Add(Me.Label1)
        Me.grpSELTAVOSupport.Controls.Add(Me.txtDistAccout)
        Me.grpSELTAVOSupport.Controls.Add(Me.btnActivate)
        Me.grpSELTAVOSupport.Controls.Add(Me.Button1)
        Me.grpSELTAVOSupport.Controls.Add(Me.btnEmail)
        Me.grpSELTAVOSupport.Controls.Add(Me.txtDeviceKey)
        Me.grpSELTAVOSupport.Location = New System.Drawing.Point(12, 176)
        Me.grpSELTAVOSupport.Name = "grpSELTAVOSupport"
        Me.grpSELTAVOSupport.Size = New System.Drawing.Size(355, 120)
        Me.grpSELTAVOSupport.TabIndex = 9
        Me.grpSELTAVOSupport.TabStop = False
        Me.grpSELTAVOSupport.Text = "SELTAVO Support - 555.010.0199 x100"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Account:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Device Key:"
        '
        'frmSELTAVOLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 342)
        Me.Controls.Add(Me.grpSELTAVOSupport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.grpModule)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSELTAVOLicense"
        Me.Text = "WelvaZo ROM - License Information"
        Me.grpModule.ResumeLayout(False)
        Me.grpModule.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpSELTAVOSupport.ResumeLayout(False)
        Me.grpSELTAVOSupport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents txtDistAccout As System.Windows.Forms.TextBox
    Friend WithEvents txtDeviceKey As System.Windows.Forms.TextBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grpModule As System.Windows.Forms.GroupBox
    Friend WithEvents lblModuleVersion As System.Windows.Forms.Label
    Friend WithEvents lblModuleName As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemVersion As System.Windows.Forms.Label
    Friend WithEvents lblSystemPlatform As System.Windows.Forms.Label
    Friend WithEvents lblSystemName As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblDeviceName As System.Windows.Forms.Label
    Friend WithEvents grpSELTAVOSupport As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
