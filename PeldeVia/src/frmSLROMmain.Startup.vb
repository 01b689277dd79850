' Sets up the main form. The constructor copies the default processing flags into their checkboxes
' and creates the price object. The Load handler then runs the general, remote and SL server
' settings loaders in order, copies two pricing flags to checkboxes, and starts the timer. Any
' step that returns False ends the chain by throwing its mstrError text, which is written to the
' log file at level 2 and to the log box. StartTimer and StopTimer switch tmrRemote on and off,
' and report failure through mstrError and a False return.
Partial Public Class frmSLROMmain
    Inherits System.Windows.Forms.Form

    Private mblnPerformBackup As Boolean = False
    Private mblnProcessROs As Boolean = True
    Private mblnProcessBackups As Boolean = True
    Private mblnCreateFiles As Boolean = True
    Private WithEvents mobjPrice As clsSLPrice
    Private mblnProcessing As Boolean = False

    Private mstrError As String = ""
    ''' <summary>
    ''' Milliseconds; 60000 holds only until StartTimer replaces it with the value from the
    ''' settings.
    ''' </summary>
    Private mintTimerInterval As Integer = 60000
    Private mintRefreshGridCount As Integer = 0
    Private mintROSelectedRow As Integer = -1
    Private mintROHSelectedRow As Integer = -1

    ''' <summary>
    ''' Field initializers run before the body of New, so objSettings must already exist when the
    ''' form is constructed.
    ''' </summary>
    Private mstrSLPath64 As String = objSettings.strPath & "\Backup"
    Private mstrSLPath32 As String = "c:\Program Files\WelvaZo\Backup"
    Private mstrSLPath As String = ""
    Private mstrBackupFile As String = ""
    Private mstrBackupPathFile As String = ""

    Private mstrDBZipFile As String = ""
    Private mstrDBZipPathFile As String = ""
    Private mblnZipped As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        chkProcessROs.Checked = mblnProcessROs
        chkCreateBKUp.Checked = mblnProcessBackups
        chkCreateFiles.Checked = mblnCreateFiles
        If mobjPrice Is Nothing Then
            mobjPrice = New clsSLPrice
        End If

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property
    Private Sub DisplayMessage(ByVal pintLevel As Integer, ByVal pstrMessage As String)
        Try
            ' The file write comes first; if it throws, the original message never reaches the log
            ' box, only the error text does.
            objSettings.WriteToLogFile(pintLevel, pstrMessage)
            rtbLog.Text &= pstrMessage & vbNewLine
        Catch ex As Exception
            rtbLog.Text &= "***Error: " & "Display Message: " & ex.Message & vbNewLine
        End Try
    End Sub
    Private Sub btnLogClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearLog()
    End Sub
    Private Sub ClearLog()
        Try
            rtbLog.Clear()
        Catch ex As Exception
            rtbLog.Text &= "***Error: " & "Clear Log: " & ex.Message & vbNewLine
        End Try
    End Sub

    Private Sub frmSLROMmain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rtbLog.Clear()
            'get SLROM general settings
            If LoadGeneralInfo() = False Then
                ' The loaders leave their reason in mstrError; rethrowing it sends control to the
                ' single Catch, so the later loaders and the timer start are skipped.
                Throw New Exception(mstrError)
            End If
            'get remote server info
            If LoadRemoteInfo() = False Then
                Throw New Exception(mstrError)
            End If
            'get sl server info
            If LoadSLServerInfo() = False Then
                Throw New Exception(mstrError)
            End If
            chkUseV2.Checked = gblnUsePriceMethodV2
            chkExcludePriceFile.Checked = gblnExcludePriceFile
            If StartTimer() = False Then
                Throw New Exception(mstrError)
            End If
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
        End Try
    End Sub
    Private Function StartTimer() As Boolean
        Try
            ' The setting is in seconds, so 30 gives 30000 ms. A value of zero or less makes the
            ' Interval assignment throw, and the Catch then returns False.
            mintTimerInterval = objSettings.intTMInventoryPostSeconds * 1000
            rtbLog.Text &= "Start Timer: " & Now().ToString & vbNewLine
            ' The / operator yields a Double, so 30000 / 1000 is shown as 30.
            rtbLog.Text &= "...interval is " & (mintTimerInterval / 1000) & " seconds." & vbNewLine
            tmrRemote.Interval = mintTimerInterval
            tmrRemote.Enabled = True
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function
    Private Function StopTimer() As Boolean
        Try
            rtbLog.Text &= "Stop Timer: " & Now().ToString & vbNewLine
            ' Only disables the timer and keeps its interval; StartTimer rereads the setting on
            ' restart.
            tmrRemote.Enabled = False
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            DisplayMessage(2, mstrError)
            Return False
        End Try
    End Function
End Class
