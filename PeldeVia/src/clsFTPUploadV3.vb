Option Strict Off

''' <summary>
''' Transfer method 3: a whole-file transfer through the framework's WebClient. pstrURI is the host
''' folder URL ending in "/"; the host login comes from the settings.
''' </summary>
Public Class clsFTPUploadV3
    ''' <summary>
    ''' Only written to the log.
    ''' </summary>
    Private mstrFTPMethod As String = "WebClient"
    Private mstrError As String = ""
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    ''' <summary>
    ''' Both transfers build their client here, so the host login from the settings is applied in
    ''' one place; each call gets a new client that its Using block disposes.
    ''' </summary>
    Private Function NewClient() As System.Net.WebClient
        Dim objClient As New System.Net.WebClient
        objClient.Credentials = New System.Net.NetworkCredential(objSettings.strHostUsername, objSettings.strHostPassword)
        Return objClient
    End Function

    ''' <summary>
    ''' Sends pstrPathFile to pstrURI &amp; pstrFile in one call. Returns True, or False with the
    ''' exception text in strError, pstrError and the log.
    ''' </summary>
    Public Function Upload(ByVal pstrURI As String, ByVal pstrPathFile As String, ByVal pstrFile As String, ByRef pstrError As String, ByRef pstrLog As String, Optional ByVal pblnDebug As Boolean = False) As Boolean
        Try
            pstrLog &= "FTP Method: " & mstrFTPMethod & vbNewLine
            Using objClient As System.Net.WebClient = NewClient()
                objClient.UploadFile(pstrURI & pstrFile, pstrPathFile)
            End Using
            pstrLog &= "Uploaded " & pstrPathFile & " to " & pstrURI & pstrFile & vbNewLine
            Return True
        Catch exServer As Exception
            mstrError = exServer.Message
            pstrError = mstrError
            pstrLog &= mstrError & vbNewLine
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Upload: fetches pstrURI &amp; pstrFile into the local path pstrPathFile, replacing
    ''' a local file of that name. The names are simply joined, so pstrURI must end in a slash.
    ''' </summary>
    Public Function Download(ByVal pstrURI As String, ByVal pstrPathFile As String, ByVal pstrFile As String, ByRef pstrError As String, ByRef pstrLog As String, Optional ByVal pblnDebug As Boolean = False) As Boolean
        Try
            pstrLog &= "FTP Method: " & mstrFTPMethod & vbNewLine
            Using objClient As System.Net.WebClient = NewClient()
                objClient.DownloadFile(pstrURI & pstrFile, pstrPathFile)
            End Using
            pstrLog &= "Downloaded " & pstrURI & pstrFile & " to " & pstrPathFile & vbNewLine
            Return True
        Catch exServer As Exception
            mstrError = exServer.Message
            pstrError = mstrError
            pstrLog &= mstrError & vbNewLine
            Return False
        End Try
    End Function
End Class
