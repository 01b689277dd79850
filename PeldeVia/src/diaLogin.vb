''' <summary>
''' Asks for the support (administrator) login. OK only when both match the program's
''' administrator login; a blank administrator login never matches.
''' </summary>
Public Class diaLogin
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtUsername As New TextBox
    Friend WithEvents txtPassword As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    ''' <summary>
    ''' Builds the whole form in code. The Cancel button closes the dialog through its own
    ''' DialogResult, but OK has none, so whether the dialog closes after OK depends entirely on
    ''' btnOK_Click.
    ''' </summary>
    Public Sub New()
        Me.Text = "Support Login"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(260, 120)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Dim lblUsername As New Label With {.Text = "Username", .Location = New Point(12, 15), .AutoSize = True}
        Dim lblPassword As New Label With {.Text = "Password", .Location = New Point(12, 45), .AutoSize = True}
        txtUsername.SetBounds(90, 12, 155, 20)
        txtPassword.SetBounds(90, 42, 155, 20)
        txtPassword.UseSystemPasswordChar = True
        btnOK.Text = "OK"
        btnOK.SetBounds(90, 80, 75, 25)
        btnCancel.Text = "Cancel"
        btnCancel.SetBounds(170, 80, 75, 25)
        btnCancel.DialogResult = DialogResult.Cancel
        ' With AcceptButton set, Enter raises btnOK.Click and runs the same check. Escape maps to
        ' btnCancel.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblUsername, lblPassword, txtUsername, txtPassword, btnOK, btnCancel})
    End Sub

    ''' <summary>
    ''' This is Shared, so credentials can be checked without showing the form. The blank test trims
    ''' the stored name, but the comparison uses the values untrimmed, so "admin " does not match
    ''' "admin".
    ''' </summary>
    Public Shared Function IsAdminLogin(ByVal pstrUsername As String, ByVal pstrPassword As String) As Boolean
        If gstrAdminUsername.Trim = "" Then Return False
        Return pstrUsername = gstrAdminUsername AndAlso pstrPassword = gstrAdminPassword
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' The global flag is overwritten on every OK press, so a failed attempt after a successful
        ' one sets it back to False.
        gblnAdminLoggedIn = IsAdminLogin(txtUsername.Text, txtPassword.Text)
        ' Either result closes the modal dialog, so a wrong login closes with Cancel and gives no
        ' second try.
        Me.DialogResult = If(gblnAdminLoggedIn, DialogResult.OK, DialogResult.Cancel)
    End Sub
End Class
