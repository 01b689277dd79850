' Declares the form's state fields and its construction and disposal: the constructor builds the
' designer controls, and Dispose releases the designer component list before the base form cleans
' up.
Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mstrDialog As String = "DEMaintenance"
    ''' <summary>
    ''' Each DataTable field starts as an empty table rather than Nothing, so reading it before it
    ''' is filled gives zero rows, not a null reference.
    ''' </summary>
    Private mdtScans As DataTable = New DataTable
    Private mdtCusts As DataTable = New DataTable
    Private mdtItems As DataTable = New DataTable
    Private mblnBeta As Boolean = False
    Private mobjCompany As New VELVEVO.clsSELTAVOCompany
    Private tdtUsers As DataTable = New DataTable
    Private tdtOrders As DataTable = New DataTable
    Private tdtSettings As DataTable = New DataTable
    Private mdtSummary As DataTable = New DataTable
    Private mstrError As String = ""
    Private mdtOS As DataTable = New DataTable
    Private mstrSR As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
