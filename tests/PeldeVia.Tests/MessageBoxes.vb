Imports System.Windows.Forms

''' <summary>
''' Answers the program's message boxes while a test runs: each one's text is kept and the box is
''' closed with its first button. A timer of the test's thread ticks inside the box's modal loop.
''' </summary>
Public Class MessageBoxes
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

''' <summary>
''' A form of the program for a test: made after the test company and remote-order tables are in
''' place, its message boxes answered, its handlers and functions run as its buttons run them.
''' </summary>
Public MustInherit Class FormTest(Of TForm As {Form, New})
    Implements IDisposable

    Protected ReadOnly mobjBoxes As MessageBoxes
    Protected ReadOnly mfrm As TForm

    Protected Sub New()
        DatabaseTests.UseRemoteOrderTables()
        ' The VELVEVO objects the forms make would otherwise finalize through the forms' message
        ' loop, which is gone when the test run ends.
        WindowsFormsSynchronizationContext.AutoInstall = False
        mobjBoxes = New MessageBoxes
        mfrm = New TForm
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mfrm.Close()
        mobjBoxes.Dispose()
    End Sub

    Protected Function Run(ByVal pstrMember As String, ParamArray pobjArgs() As Object) As Object
        Return FormMember.Run(mfrm, pstrMember, pobjArgs)
    End Function

End Class

Friend Module FormMember

    ''' <summary>
    ''' Runs a member of a form as its button or timer runs it; an event handler gets the form and
    ''' empty arguments.
    ''' </summary>
    Friend Function Run(ByVal pfrm As Form, ByVal pstrMember As String, ParamArray pobjArgs() As Object) As Object
        Dim objMethod As Reflection.MethodInfo = pfrm.GetType.GetMethod(pstrMember, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        If objMethod.GetParameters.Length = 2 AndAlso pobjArgs.Length = 0 Then pobjArgs = {pfrm, EventArgs.Empty}
        Return objMethod.Invoke(pfrm, pobjArgs)
    End Function

End Module

''' <summary>
''' The program's registry values (HKCU\SOFTWARE\SELTAVO\WELVAZO) as they stood when made; Dispose
''' puts them back, for a test that saves settings.
''' </summary>
Public Class RegistryValues
    Implements IDisposable

    Private Const mstrKey As String = "SOFTWARE\SELTAVO\WELVAZO"
    Private ReadOnly mdicValues As Dictionary(Of String, Object)

    Public Sub New()
        Using objKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(mstrKey)
            mdicValues = objKey.GetValueNames.ToDictionary(Function(n) n, Function(n) objKey.GetValue(n))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using objKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(mstrKey)
            For Each strName As String In objKey.GetValueNames.Except(mdicValues.Keys).ToList
                objKey.DeleteValue(strName)
            Next
            For Each kvValue As KeyValuePair(Of String, Object) In mdicValues
                objKey.SetValue(kvValue.Key, kvValue.Value)
            Next
        End Using
    End Sub

End Class
