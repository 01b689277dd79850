Imports System.Windows.Forms

''' <summary>
''' Answers the program's message boxes while a test runs: each one's text is kept and the box is
''' closed with its first button. A timer of the test's thread ticks inside the box's modal loop.
''' </summary>
Friend Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private WithEvents mtmrAnswer As New Timer With {.Interval = 50}

    Public Sub New()
        mtmrAnswer.Start()
    End Sub

    Private Sub mtmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mtmrAnswer.Tick
        For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
            Texts.Add(CStr(frmBox.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmBox)))
            frmBox.DialogResult = DialogResult.OK
            frmBox.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mtmrAnswer.Stop()
        mtmrAnswer.Dispose()
    End Sub

End Class
