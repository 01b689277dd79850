''' <summary>
''' Shows the program's log (clsSLSettings.strLogFile) and clears it.
''' </summary>
Public Class diaSLLogFile
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtLog As New TextBox
    Friend WithEvents btnClear As New Button
    Friend WithEvents btnClose As New Button

    ''' <summary>
    ''' The log text is read only once, during construction. Later writes to the log are not shown
    ''' until Clear is pressed or the dialog is reopened.
    ''' </summary>
    Public Sub New()
        Me.Text = "Log File"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(560, 400)
        txtLog.Multiline = True
        txtLog.ReadOnly = True
        txtLog.ScrollBars = ScrollBars.Both
        txtLog.SetBounds(12, 12, 536, 340)
        ' Anchored on all four sides, so the text box grows with the form while the two buttons
        ' stay at the bottom right.
        txtLog.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnClear.Text = "Clear"
        btnClear.SetBounds(392, 362, 75, 25)
        btnClose.Text = "Close"
        btnClose.SetBounds(473, 362, 75, 25)
        btnClose.DialogResult = DialogResult.OK
        btnClear.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {txtLog, btnClear, btnClose})
        txtLog.Text = objSettings.strLogFile
    End Sub

    ''' <summary>
    ''' The box is refilled from strLogFile after clearing rather than simply blanked, so it shows
    ''' what the settings object reports.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        objSettings.ClearLogFile()
        txtLog.Text = objSettings.strLogFile
    End Sub
End Class
