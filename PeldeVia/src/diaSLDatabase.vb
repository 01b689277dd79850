''' <summary>
''' The program's own RemoteOrder tables and procedures in the company database (clsSLRODatabase):
''' pick one, see its status, create or delete it.
''' </summary>
Public Class diaSLDatabase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This one instance lasts for the dialog's lifetime. It holds the selected table and procedure
    ''' indexes, and each Create or Delete acts on the index last stored here.
    ''' </summary>
    Private mobjDatabase As New clsSLRODatabase

    Friend WithEvents lbxTables As New ListBox
    Friend WithEvents lbxSPs As New ListBox
    Friend WithEvents dgvInfo As New DataGridView
    Friend WithEvents btnCreateTable As New Button
    Friend WithEvents btnDeleteTable As New Button
    Friend WithEvents btnCreateSP As New Button
    Friend WithEvents btnDeleteSP As New Button
    Friend WithEvents btnClose As New Button
    Friend WithEvents lblStatus As New Label

    Public Sub New()
        Me.Text = "Database"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(620, 420)
        Me.Controls.Add(New Label With {.Text = "Tables", .Location = New Point(12, 9), .AutoSize = True})
        Me.Controls.Add(New Label With {.Text = "Stored procedures", .Location = New Point(12, 129), .AutoSize = True})
        lbxTables.SetBounds(12, 27, 200, 60)
        lbxSPs.SetBounds(12, 147, 200, 100)
        btnCreateTable.Text = "Create Table"
        btnCreateTable.SetBounds(12, 93, 97, 25)
        btnDeleteTable.Text = "Delete Table"
        btnDeleteTable.SetBounds(115, 93, 97, 25)
        btnCreateSP.Text = "Create SP"
        btnCreateSP.SetBounds(12, 253, 97, 25)
        btnDeleteSP.Text = "Delete SP"
        btnDeleteSP.SetBounds(115, 253, 97, 25)
        dgvInfo.SetBounds(225, 27, 383, 340)
        dgvInfo.ReadOnly = True
        dgvInfo.AllowUserToAddRows = False
        lblStatus.SetBounds(12, 380, 500, 30)
        btnClose.Text = "Close"
        btnClose.SetBounds(533, 383, 75, 25)
        btnClose.DialogResult = DialogResult.OK
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {lbxTables, lbxSPs, btnCreateTable, btnDeleteTable, btnCreateSP, btnDeleteSP, dgvInfo, lblStatus, btnClose})
        ' The lists are filled only once, here. Creating or deleting later does not reload them.
        mobjDatabase.LoadRemoteOrderTables(lbxTables)
        mobjDatabase.LoadRemoteOrderSPs(lbxSPs)
    End Sub

    ''' <summary>
    ''' Shows pstrDone when pblnDone is True. Otherwise it shows whatever mobjDatabase.strError
    ''' holds at that moment, which may be empty.
    ''' </summary>
    Private Sub ShowResult(ByVal pblnDone As Boolean, ByVal pstrDone As String)
        lblStatus.Text = If(pblnDone, pstrDone, mobjDatabase.strError)
    End Sub

    Private Sub lbxTables_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbxTables.SelectedIndexChanged
        ' The event can fire with -1 when the selection is cleared. Returning early leaves the
        ' previous index stored on mobjDatabase.
        If lbxTables.SelectedIndex < 0 Then Exit Sub
        ' intSelectedTable is set before objTable is read, so the grid gets data read after the
        ' new index is in place.
        mobjDatabase.intSelectedTable = lbxTables.SelectedIndex
        Dim dtTable As DataTable = mobjDatabase.objTable
        dgvInfo.DataSource = dtTable
        ' Success here means strError is empty after the read. A table with 0 rows still counts as
        ' success, for example "Orders: 0 rows".
        ShowResult(mobjDatabase.strError = "", lbxTables.Text & ": " & dtTable.Rows.Count & " rows")
    End Sub

    Private Sub lbxSPs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lbxSPs.SelectedIndexChanged
        If lbxSPs.SelectedIndex < 0 Then Exit Sub
        mobjDatabase.intSelectedSP = lbxSPs.SelectedIndex
        Dim dtSP As DataTable = mobjDatabase.objSP
        dgvInfo.DataSource = dtSP
        ' For a procedure, success is judged by row count rather than by strError. Any row shows
        ' "exists", and an empty result shows strError instead.
        ShowResult(dtSP.Rows.Count > 0, lbxSPs.Text & ": exists")
    End Sub

    Private Sub btnCreateTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreateTable.Click
        ' The message takes lbxTables.Text at click time, while CreateTable works from the index
        ' stored when the selection last changed.
        ShowResult(mobjDatabase.CreateTable(), lbxTables.Text & " created.")
    End Sub

    Private Sub btnDeleteTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteTable.Click
        ShowResult(mobjDatabase.DeleteTable(), lbxTables.Text & " deleted.")
    End Sub

    Private Sub btnCreateSP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreateSP.Click
        ' As with tables, CreateSP acts on the stored intSelectedSP, and the status text comes
        ' from the list's current text.
        ShowResult(mobjDatabase.CreateSP(), lbxSPs.Text & " created.")
    End Sub

    Private Sub btnDeleteSP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteSP.Click
        ShowResult(mobjDatabase.DeleteSP(), lbxSPs.Text & " deleted.")
    End Sub
End Class
