' Stand-in for Chilkat's FTP component (ChilkatDotNet2.dll, class Chilkat.Ftp2), which no package
' serves. Only the members that the program calls are here; each does the real transfer through
' FluentFTP. The stand-in carries no licence of its own, so UnlockComponent has nothing to unlock.
Imports System.IO
Imports System.Text.RegularExpressions
Imports FluentFTP

Namespace Chilkat

    Public Class Ftp2
        Private mclient As FtpClient
        Private mlistItems As New List(Of FtpListItem)

        Public Property Hostname As String = ""
        Public Property Username As String = ""
        Public Property Password As String = ""
        Public Property Port As Integer = 21
        Public Property Passive As Boolean = True
        ''' <summary>
        ''' Stored but never read in this stub. In Chilkat, setting it True makes passive data
        ''' connections use the control connection's host address instead of the address the server
        ''' sends back.
        ''' </summary>
        Public Property PassiveUseHostAddr As Boolean
        ''' <summary>
        ''' Stored but never read, so this stub keeps no session log. Chilkat records the session
        ''' log when this is True.
        ''' </summary>
        Public Property KeepSessionLog As Boolean
        ''' <summary>Seconds, as the component counts them.</summary>
        Public Property ConnectTimeout As Integer = 30
        Public Property AuthTls As Boolean
        Public Property Ssl As Boolean
        Public Property LastErrorText As String = ""

        Public Property ListPattern As String = "*"

        ''' <summary>
        ''' This stub ignores the unlock code and always returns True. Chilkat's UnlockComponent
        ''' checks the code and can return False.
        ''' </summary>
        Public Function UnlockComponent(ByVal unlockCode As String) As Boolean
            Return True
        End Function

        Public Function Connect() As Boolean
            Return Run(Function()
                           Disconnect()
                           Dim host As String = Regex.Replace(Hostname, "^ftp://", "", RegexOptions.IgnoreCase).TrimEnd("/"c)
                           mclient = New FtpClient(host, Username, Password, Port)
                           mclient.Config.ConnectTimeout = Math.Max(ConnectTimeout, 1) * 1000
                           mclient.Config.DataConnectionType = If(Passive, FtpDataConnectionType.PASV, FtpDataConnectionType.PORT)
                           If Ssl Then
                               mclient.Config.EncryptionMode = FtpEncryptionMode.Implicit
                           ElseIf AuthTls Then
                               mclient.Config.EncryptionMode = FtpEncryptionMode.Explicit
                           End If
                           mclient.Connect()
                           Return True
                       End Function)
        End Function

        Public Function Disconnect() As Boolean
            If mclient Is Nothing Then Return True
            Try
                mclient.Disconnect()
            Catch ex As Exception
            End Try
            mclient.Dispose()
            mclient = Nothing
            Return True
        End Function

        Public Function ChangeRemoteDir(ByVal dir As String) As Boolean
            Return Run(Function()
                           Client.SetWorkingDirectory(dir)
                           Return True
                       End Function)
        End Function

        Public Function GetCurrentRemoteDir() As String
            Dim dir As String = Nothing
            Run(Function()
                    dir = Client.GetWorkingDirectory()
                    Return True
                End Function)
            Return dir
        End Function

        Public Function CreateRemoteDir(ByVal dir As String) As Boolean
            Return Run(Function() Client.CreateDirectory(dir))
        End Function

        Public Function RemoveRemoteDir(ByVal dir As String) As Boolean
            Return Run(Function()
                           Client.DeleteDirectory(dir)
                           Return True
                       End Function)
        End Function

        ''' <summary>Deletes every file and folder below the current remote folder.</summary>
        Public Function DeleteTree() As Boolean
            Return Run(Function()
                           For Each item As FtpListItem In Client.GetListing(Client.GetWorkingDirectory())
                               If item.Type = FtpObjectType.Directory Then
                                   Client.DeleteDirectory(item.FullName)
                               Else
                                   Client.DeleteFile(item.FullName)
                               End If
                           Next
                           Return True
                       End Function)
        End Function

        Public Function DeleteRemoteFile(ByVal remoteFile As String) As Boolean
            Return Run(Function()
                           Client.DeleteFile(remoteFile)
                           Return True
                       End Function)
        End Function

        ''' <summary>Deletes the files of the current remote folder that match; -1 on failure.</summary>
        Public Function DeleteMatching(ByVal pattern As String) As Integer
            Dim count As Integer = -1
            Run(Function()
                    count = 0
                    For Each item As FtpListItem In Matching(pattern)
                        Client.DeleteFile(item.FullName)
                        count += 1
                    Next
                    Return True
                End Function)
            Return count
        End Function

        Public Function GetFile(ByVal remoteFile As String, ByVal localFile As String) As Boolean
            Return Run(Function() Client.DownloadFile(localFile, remoteFile, FtpLocalExists.Overwrite) = FtpStatus.Success)
        End Function

        Public Function PutFile(ByVal localFile As String, ByVal remoteFile As String) As Boolean
            Return Run(Function()
                           Return Client.UploadFile(localFile, remoteFile, FtpRemoteExists.Overwrite) = FtpStatus.Success
                       End Function)
        End Function

        ''' <summary>Downloads the matching files of the current remote folder; the count, or -1.</summary>
        Public Function MGetFiles(ByVal pattern As String, ByVal localDir As String) As Integer
            Dim count As Integer = -1
            Run(Function()
                    count = 0
                    For Each item As FtpListItem In Matching(pattern)
                        If Client.DownloadFile(Path.Combine(localDir, item.Name), item.FullName, FtpLocalExists.Overwrite) = FtpStatus.Success Then count += 1
                    Next
                    Return True
                End Function)
            Return count
        End Function

        ''' <summary>Uploads the local files that match (a path with a file mask); the count, or -1.</summary>
        Public Function MPutFiles(ByVal localPattern As String) As Integer
            Dim count As Integer = -1
            Run(Function()
                    count = 0
                    Dim dir As String = Path.GetDirectoryName(localPattern)
                    For Each localFile As String In Directory.GetFiles(If(dir = "", ".", dir), Path.GetFileName(localPattern))
                        If Client.UploadFile(localFile, Path.GetFileName(localFile), FtpRemoteExists.Overwrite) = FtpStatus.Success Then count += 1
                    Next
                    Return True
                End Function)
            Return count
        End Function

        ''' <summary>
        ''' Lists the files and folders of the current remote folder that match ListPattern; -1 on
        ''' failure. GetFilename and the other Get functions read that listing by index.
        ''' </summary>
        Public ReadOnly Property NumFilesAndDirs As Integer
            Get
                If Not Run(Function()
                               mlistItems = Matching(ListPattern)
                               Return True
                           End Function) Then Return -1
                Return mlistItems.Count
            End Get
        End Property

        Public Function GetFilename(ByVal index As Integer) As String
            Return mlistItems(index).Name
        End Function

        Public Function GetIsDirectory(ByVal index As Integer) As Boolean
            Return mlistItems(index).Type = FtpObjectType.Directory
        End Function

        Public Function GetLastModifiedTime(ByVal index As Integer) As Date
            Return mlistItems(index).Modified
        End Function

        Public Function GetCreateTime(ByVal index As Integer) As Date
            Dim item As FtpListItem = mlistItems(index)
            Return If(item.Created = Date.MinValue, item.Modified, item.Created)
        End Function

        Private ReadOnly Property Client As FtpClient
            Get
                If mclient Is Nothing OrElse Not mclient.IsConnected Then Throw New InvalidOperationException("Not connected to an FTP server.")
                Return mclient
            End Get
        End Property

        Private Function Matching(ByVal pattern As String) As List(Of FtpListItem)
            Dim mask As New Regex("^" & Regex.Escape(pattern).Replace("\*", ".*").Replace("\?", ".") & "$", RegexOptions.IgnoreCase)
            Return Client.GetListing(Client.GetWorkingDirectory()).Where(Function(item) mask.IsMatch(item.Name)).ToList()
        End Function

        Private Function Run(ByVal action As Func(Of Boolean)) As Boolean
            Try
                LastErrorText = ""
                Return action()
            Catch ex As Exception
                LastErrorText = ex.Message & If(ex.InnerException Is Nothing, "", " " & ex.InnerException.Message)
                Return False
            End Try
        End Function
    End Class

End Namespace
