''' <summary>
''' Shows and changes the program's global registry settings: the database server and name, the
''' connection type, the licence key and lock manager, and the timer intervals.
''' </summary>
Public Class diaSLRegistry
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDBServerName As New TextBox
    Friend WithEvents txtDatabaseName As New TextBox
    Friend WithEvents chkTrustedCnn As New CheckBox
    Friend WithEvents txtLockManagerName As New TextBox
    Friend WithEvents txtLicenseKey As New TextBox
    Friend WithEvents nudInventoryPostSeconds As New NumericUpDown
    Friend WithEvents nudDailyPostMinutes As New NumericUpDown
    Friend WithEvents btnSave As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        Me.Text = "Registry Settings"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(380, 255)
        ' intTop moves down 28 pixels per row. The seven rows end at 12 + 7 × 28 = 208, which puts
        ' the buttons at 218, inside the 255-pixel client height.
        Dim intTop As Integer = 12
        ' Each row pairs a label text with its control. The CType calls below need the second
        ' element of every row to be a Control.
        For Each objRow As Object() In New Object()() { _
                New Object() {"Database server", txtDBServerName}, New Object() {"Database name", txtDatabaseName}, _
                New Object() {"Trusted connection", chkTrustedCnn}, New Object() {"Lock manager", txtLockManagerName}, _
                New Object() {"Licence key", txtLicenseKey}, New Object() {"Inventory post (s)", nudInventoryPostSeconds}, _
                New Object() {"Daily post (min)", nudDailyPostMinutes}}
            Me.Controls.Add(New Label With {.Text = CStr(objRow(0)), .Location = New Point(12, intTop + 3), .AutoSize = True})
            CType(objRow(1), Control).SetBounds(140, intTop, 225, 20)
            Me.Controls.Add(CType(objRow(1), Control))
            intTop += 28
        Next
        ' These maximums must be set before Value is assigned below. NumericUpDown throws when
        ' Value goes above Maximum, which defaults to 100, while Minimum defaults to 0.
        nudInventoryPostSeconds.Maximum = 3600
        nudDailyPostMinutes.Maximum = 1440
        btnSave.Text = "Save"
        btnSave.SetBounds(209, intTop + 10, 75, 25)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(290, intTop + 10, 75, 25)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {btnSave, btnCancel})

        ' Values are reloaded from the registry each time the dialog is built, so the form shows
        ' what is stored rather than any unsaved values in memory.
        objSettings.LoadGlobalRegistrySettings()
        txtDBServerName.Text = objSettings.strDBServerName
        txtDatabaseName.Text = objSettings.strDatabaseName
        chkTrustedCnn.Checked = objSettings.blnTrustedCnn
        txtLockManagerName.Text = objSettings.strLockManagerName
        txtLicenseKey.Text = objSettings.strLicenseKey
        ' Clamping keeps a stored value outside the control's range from throwing. A stored 5000
        ' shows as 3600 and is saved as 3600 if the user presses Save.
        nudInventoryPostSeconds.Value = Math.Min(Math.Max(objSettings.intTMInventoryPostSeconds, 0), 3600)
        nudDailyPostMinutes.Value = Math.Min(Math.Max(objSettings.intTMDailyPostMinutes, 0), 1440)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Every field is copied into objSettings before saving. If the save fails, those in-memory
        ' values stay changed while the dialog remains open.
        objSettings.strDBServerName = txtDBServerName.Text.Trim
        objSettings.strDatabaseName = txtDatabaseName.Text.Trim
        objSettings.blnTrustedCnn = chkTrustedCnn.Checked
        objSettings.strLockManagerName = txtLockManagerName.Text.Trim
        objSettings.strLicenseKey = txtLicenseKey.Text.Trim
        ' Value is a Decimal and is converted implicitly when assigned. With the default of zero
        ' decimal places, the controls hold only whole numbers.
        objSettings.intTMInventoryPostSeconds = nudInventoryPostSeconds.Value
        objSettings.intTMDailyPostMinutes = nudDailyPostMinutes.Value
        If Not objSettings.SaveGlobalRegistrySettings() Then
            MsgBox(objSettings.strError)
            Exit Sub
        End If
        ' OK is set only after a successful save, and setting it closes the dialog. On failure,
        ' the message box shows strError and the form stays open for another try.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
