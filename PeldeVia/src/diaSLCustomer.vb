Imports Microsoft.VisualBasic
Imports System
Imports PeldeVia.clsLOG

Public Class diaSLCustomer
    ''' <summary>
    ''' Holds the remote order passed to DialogLoad, so the rest of the dialog works on the caller's
    ''' object.
    ''' </summary>
    Private mobjRO As clsSLRemoteOrder
    ''' <summary>
    ''' Keeps the last exception message from DialogLoad or LoadUI, which callers read through
    ''' strError after a False return.
    ''' </summary>
    Private mstrError As String = ""

#Region "Properties"
    Public Property strError() As String
        Get
            strError = mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Stores the order, prepares the controls, then shows the form modally; it returns True once
    ''' the dialog closes, whichever button closed it, and False only when an exception is raised on
    ''' the way.
    ''' </summary>
    Public Function DialogLoad(ByRef pobjRO As clsSLRemoteOrder) As Boolean
        'Shows dialog used for adding customers to SL
        Try
            If mobjRO Is Nothing Then mobjRO = New clsSLRemoteOrder

            mobjRO = pobjRO

            Call LoadUI()

            ' ShowDialog blocks until the form closes, so the Return below runs only after the
            ' user is done.
            Me.ShowDialog()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function LoadUI() As Boolean
        'Sets the UI based on data passed into the dialog
        Try
            Return True
        Catch ex as exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function SaveToClass() As Boolean
        Try
            Dim strErr As String = ""
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel becomes the result that ShowDialog hands back inside DialogLoad.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            ' Ship-to values overwrite whatever the bill-to fields already held, so any earlier
            ' bill-to entry is lost.
            txtBillToAddr1.Text = txtShipToAddr1.Text
            txtBillToAddr2.Text = txtShipToAddr2.Text
            txtBillToCity.Text = txtShipToCity.Text
            cboBillToState.SelectedItem = cboShipToState.SelectedItem
            txtBillToZip.Text = txtShipToZip.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub diaSLCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
