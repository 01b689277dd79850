<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the same assembly, and WithEvents lets
    ''' methods of this class attach to it through Handles clauses; assigning another control to a
    ''' field detaches those handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lblOSFileSize As System.Windows.Forms.Label
    Friend WithEvents lblOSDate As System.Windows.Forms.Label
    Friend WithEvents btnImportOS As System.Windows.Forms.Button
    Friend WithEvents grpOHclear As System.Windows.Forms.GroupBox
    Friend WithEvents cboSR As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtOSExt As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboOSDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboOSNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboOSMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtOSFile As System.Windows.Forms.TextBox
    Friend WithEvents btnClearOS As System.Windows.Forms.Button
    ''' <summary>
    ''' While one of these fields is still Nothing, no Handles-bound method runs for it, so event
    ''' code for a control only fires once its field holds a control.
    ''' </summary>
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnLicense As System.Windows.Forms.Button
    Friend WithEvents txtDBPass As System.Windows.Forms.TextBox
    Friend WithEvents txtDBUser As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnUpdatePrices As System.Windows.Forms.Button
    Friend WithEvents lblPriceChanges As System.Windows.Forms.Label
    Friend WithEvents chk13Wks As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkPublishAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblActiveMessage As System.Windows.Forms.Label
    Friend WithEvents btnCancelUpdate As System.Windows.Forms.Button
    Friend WithEvents lbxLog As System.Windows.Forms.ListBox

    ''' <summary>
    ''' None of the model objects or tables below has an initializer, so each stays Nothing until
    ''' the form's code assigns it. Any member that reads one must run after that assignment, or it
    ''' fails with a null reference.
    ''' </summary>
    Dim mobjScans As clsSLScancodes

    ''' <summary>
    ''' Dim at class level declares a Private field, so these fields have the same access as the
    ''' ones marked Private further down.
    ''' </summary>
    Dim mobjCusts As clsSLCustomers

    Dim mobjItems As clsSLItems
    Dim mobjCategories As clsSLCategories
    Dim mobjClasses As clsSLClasses
    Dim mobjBrands As clsSLBrands
    Dim mobjMnfrs As clsSLMnfrs

    'Users
    Private mblnLoading As Boolean

    ''' <summary>
    ''' This field is declared without WithEvents, so any event that clsSLRemoteOrders may raise
    ''' cannot reach a Handles clause through it; AddHandler would be needed to handle such an
    ''' event.
    ''' </summary>
    Private mobjROrders As clsSLRemoteOrders

    'Order Sheets
    Private mobjOrderSheet As clsDEOrderSheet

End Class
