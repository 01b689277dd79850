Option Strict Off

''' <summary>
''' Each transfer appends progress text to pstrLog, reuses the shared connection if it is already
''' open, and closes that connection afterwards, so a later call normally connects again from
''' scratch.
''' </summary>
Public Class clsFTPUploadV4
    '======================
    'Class to Return Data
    '======================
    Private mstrFTPMethod As String = "Contoso's FTP Control"          'Stores the FTP method name
    ''' <summary>
    ''' Connection shared by Upload and Download. Its address, credentials and ServerDirectory stay
    ''' as last set, and they are not reapplied while it remains connected.
    ''' </summary>
    Private ftps As New EnterpriseDT.Net.Ftp.FTPConnection
    Private mstrError As String = ""         'Stores error description
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Private mstrMessage As String = ""         'Stores message text
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property
    '======================
    'Methods
    '======================
    Public Function Upload(ByVal pstrPathFile As String, ByVal pstrFile As String, ByRef pstrError As String, ByRef pstrLog As String, Optional ByVal pblnDebug As Boolean = False) As Boolean
        'PURPOSE: Upload to FTP and return result and update
        Try
            pstrLog &= "FTP Method: " & mstrFTPMethod & vbNewLine
            ' Read before any setup. When true, the settings from the earlier connect stay in
            ' force, including its ServerDirectory.
            Dim blnConnected As Boolean = ftps.IsConnected
            Dim strFolder As String = ""

            'Testing Upload
            If pstrFile.ToUpper = "TEST.DAT" Then
                ' Now.Millisecond is 0 to 999, so this gives a name such as "test417.dat" that
                ' varies between calls but can repeat.
                pstrFile = "test" & Now.Millisecond & ".dat"
                pstrPathFile = objSettings.strLocalExportPath & "\" & pstrFile
                strFolder = objSettings.strHostDACFolder
            ElseIf pstrFile.ToUpper.IndexOf("CUSTS.DAT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf("SCANS.DAT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf("ITEMS.DAT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf("CUSTS.TXT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf("SCANS.TXT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf("ITEMS.TXT") = 0 Then
                strFolder = objSettings.strHostDACFolder & "/OUT"
            ElseIf pstrFile.ToUpper.IndexOf(".DAT") >= 0 Then
                strFolder = objSettings.strHostDACFolder & "/DEVICES"
            Else
                strFolder = objSettings.strHostDACFolder & "/IN"
            End If
            pstrLog &= "Upload to to Server: " & pstrPathFile & vbNewLine

            'Check file
            If System.IO.File.Exists(pstrPathFile) = False AndAlso strFolder = objSettings.strHostDACFolder Then System.IO.File.WriteAllText(pstrPathFile, "test on " & Now)

            'Upload File
            If blnConnected Then
                pstrLog &= "Currently connected to " & ftps.ServerAddress & ". "
            Else
                'Setup connection
                ftps.ServerAddress = objSettings.strHostFTPSite
                ftps.UserName = objSettings.strHostUsername
                ftps.Password = objSettings.strHostPassword
                ftps.ServerDirectory = strFolder
                ' Val returns 0 for empty or non-numeric text, so the port falls back to 21.
                ' Otherwise the string is converted implicitly, which Option Strict Off permits.
                If Val(objSettings.strHostFTPPort) = 0 Then
                    ftps.ServerPort = 21
                Else
                    ftps.ServerPort = objSettings.strHostFTPPort
                End If
                pstrLog &= "Attempting to connect to " & ftps.ServerAddress & ". "
                ftps.Connect()
                pstrLog &= "Connection established (" & ftps.ServerAddress & "). "
            End If

            pstrLog &= "Uploading file..."
            ' The remote path is the folder plus "/" plus the file name. For example, DAC folder
            ' "/data" and "ITEMS.DAT" give "/data/OUT/ITEMS.DAT".
            ftps.UploadFile(pstrPathFile, strFolder & "/" & pstrFile)

            pstrLog &= "Attempting to close connection to " & ftps.ServerAddress & ". "
            ' Because the connection is closed here, the already-connected branch above only runs
            ' if an earlier call left it open.
            ftps.Close()
            pstrLog &= "Connection opened and closed successfully. "

            Return True
        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = exServer.Message
            ' The exception message is kept in strError and is also returned through pstrError and
            ' the log. A False result marks the failure.
            pstrError = mstrError
            pstrLog &= mstrError
            ' Closing sits in its own Try so that an error while closing cannot replace the
            ' original failure result.
            Try
                If ftps.IsConnected Then ftps.Close()
            Catch
            End Try
            Return False
        End Try
    End Function

    Public Function Download(ByVal pstrURI As String, ByVal pstrPathFile As String, ByVal pstrFile As String, ByRef pstrError As String, ByRef pstrLog As String, Optional ByVal pblnDebug As Boolean = False) As Boolean
        'PURPOSE: Download from FTP and return result and update
        Try
            pstrLog &= "FTP Method: " & mstrFTPMethod & vbNewLine
            pstrLog &= "Download to to Server: " & pstrPathFile & vbNewLine
            Dim blnConnected As Boolean = ftps.IsConnected
            Dim strFolder As String = "/OUT/"
            If pstrURI.ToUpper.LastIndexOf("/DEVICES/") > 0 Then strFolder = "/DEVICES/"

            If blnConnected Then
                pstrLog &= "Currently connected to " & ftps.ServerAddress & ". "
            Else
                'Setup connection
                ftps.ServerAddress = objSettings.strHostFTPSite
                ftps.UserName = objSettings.strHostUsername
                ftps.Password = objSettings.strHostPassword
                ' Unlike Upload, the base directory here is the DAC folder itself, and the
                ' subfolder is added to the remote path below.
                ftps.ServerDirectory = objSettings.strHostDACFolder
                If Val(objSettings.strHostFTPPort) = 0 Then
                    ftps.ServerPort = 21
                Else
                    ftps.ServerPort = objSettings.strHostFTPPort
                End If
                pstrLog &= "Attempting to connect to " & ftps.ServerAddress & ". "
                ftps.Connect()
                pstrLog &= "Connection established (" & ftps.ServerAddress & "). "
            End If

            ' The remote path uses the current ServerDirectory. On a reused connection that is
            ' whatever the earlier connect set, for example "/data" + "/OUT/" + file name.
            ftps.DownloadFile(pstrPathFile, ftps.ServerDirectory & strFolder & pstrFile)

            pstrLog &= "Attempting to close connection to " & ftps.ServerAddress & ". "
            ftps.Close()
            pstrLog &= "Connection opened and closed successfully. "

            Return True
        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = exServer.Message
            ' The failure message is kept in strError and appended to the log.
            pstrLog &= mstrError
            Try
                If ftps.IsConnected Then ftps.Close()
            Catch
            End Try
            Return False
        End Try
    End Function

End Class
