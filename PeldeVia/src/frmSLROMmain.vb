' Part of a Windows Forms form class: a Dispose override that releases the designer's component
' container, WithEvents control fields that the class's event handlers attach to, and private
' form-level fields for helper objects, upload dates and selected identifiers. Option Strict Off
' allows late binding and implicit narrowing conversions throughout this partial class.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSLROMmain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is still disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched; components stays Nothing if no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in other parts of this partial class use Handles clauses on these
    ''' controls; each field is Nothing until assigned.
    ''' </summary>
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkUpdateClasses As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents ImportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMisplacedOrders As System.Windows.Forms.Button
    Friend WithEvents btnRefreshCurrent As System.Windows.Forms.Button
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkCreateFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreateBKUp As System.Windows.Forms.CheckBox
    Friend WithEvents chkProcessROs As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdatePrices As System.Windows.Forms.CheckBox
    Friend WithEvents lblBackup As System.Windows.Forms.Label
    Friend WithEvents nudBackup As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents nudFiles As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSendUsage As System.Windows.Forms.Button
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents nudMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRemoteLog As System.Windows.Forms.Button
    Friend WithEvents chkUseV2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcludePriceFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpdateHistory As System.Windows.Forms.CheckBox
    Friend WithEvents btnCreateHistory As System.Windows.Forms.Button
    Friend WithEvents btnPriceFiles As System.Windows.Forms.Button

#Region "Declarations"

    'objects
    Private mobjDACServer As clsSLROHostServer
    Private mobjDatabase As clsSLRODatabase
    Private mobjRemoteOrders As clsSLRemoteOrders

    'properties
    Private mdteLastUpload As Date
    ''' <summary>
    ''' Until assigned, Date fields hold Date.MinValue, which sorts before any real timestamp.
    ''' </summary>
    Private mdteFirstUpload As Date


    'form-level variables

    Private mstrSelectedROoid As String
    Private mstrSelectedROHoid As String

    Private mdtCusts As DataTable


    ''' <summary>
    ''' A second field of the same type as mobjRemoteOrders; the two can reference different
    ''' instances.
    ''' </summary>
    Private mobjROs As clsSLRemoteOrders

#End Region
End Class
