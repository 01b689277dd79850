' Stand-in for edtFTPnet's FTPConnection (EnterpriseDT.Net.Ftp), which no package serves. Only the
' members that the program calls are here; the transfers go through FluentFTP.
Imports FluentFTP

Namespace EnterpriseDT.Net.Ftp

    Public Class FTPConnection
        Private mclient As FtpClient

        Public Property ServerAddress As String = ""
        Public Property UserName As String = ""
        Public Property Password As String = ""
        Public Property ServerPort As Integer = 21
        ''' <summary>The remote folder that relative file names are taken from once connected.</summary>
        Public Property ServerDirectory As String = ""

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return mclient IsNot Nothing AndAlso mclient.IsConnected
            End Get
        End Property

        Public Sub Connect()
            Close()
            mclient = New FtpClient(ServerAddress, UserName, Password, ServerPort)
            mclient.Connect()
            If ServerDirectory <> "" Then mclient.SetWorkingDirectory(ServerDirectory)
        End Sub

        Public Sub UploadFile(ByVal localPath As String, ByVal remoteFile As String)
            If mclient.UploadFile(localPath, remoteFile, FtpRemoteExists.Overwrite) <> FtpStatus.Success Then Throw New Exception("Upload of " & remoteFile & " failed.")
        End Sub

        Public Sub DownloadFile(ByVal localPath As String, ByVal remoteFile As String)
            If mclient.DownloadFile(localPath, remoteFile, FtpLocalExists.Overwrite) <> FtpStatus.Success Then Throw New Exception("Download of " & remoteFile & " failed.")
        End Sub

        Public Sub Close()
            If mclient Is Nothing Then Return
            mclient.Disconnect()
            mclient.Dispose()
            mclient = Nothing
        End Sub
    End Class

End Namespace
