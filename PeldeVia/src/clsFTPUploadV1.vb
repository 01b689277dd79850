Option Strict Off

''' <summary>
''' Upload method 1: the framework's FtpWebRequest. pstrURI is the host folder URL ending in "/";
''' the host login comes from the settings.
''' </summary>
Public Class clsFTPUploadV1
    ''' <summary>
    ''' Only written to the log, to record which upload method ran.
    ''' </summary>
    Private mstrFTPMethod As String = "FtpWebRequest"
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
    ''' Returns True once the server has answered the upload. Any failure is caught: in the request,
    ''' the local read, the transfer or the reply. Its text then goes to strError, pstrError and
    ''' pstrLog, and the function returns False. pstrLog is only ever appended to, so one log can be
    ''' passed through several calls.
    ''' </summary>
    Public Function Upload(ByVal pstrURI As String, ByVal pstrPathFile As String, ByVal pstrFile As String, ByRef pstrError As String, ByRef pstrLog As String, Optional ByVal pblnDebug As Boolean = False) As Boolean
        Try
            pstrLog &= "FTP Method: " & mstrFTPMethod & vbNewLine
            ' The remote name is plain concatenation, so pstrURI must end in a slash. Without it,
            ' the last folder name and the file name run together.
            Dim objRequest As System.Net.FtpWebRequest = System.Net.WebRequest.Create(pstrURI & pstrFile)
            objRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            objRequest.Credentials = New System.Net.NetworkCredential(objSettings.strHostUsername, objSettings.strHostPassword)
            objRequest.UsePassive = objSettings.blnHostUsePassive
            objRequest.UseBinary = objSettings.blnHostUseBinary
            objRequest.KeepAlive = objSettings.blnHostKeepAlive
            objRequest.EnableSsl = objSettings.blnHostEnableSSL
            ' The whole local file is read into memory before any network write, so a missing or
            ' locked file fails before the request stream opens.
            Dim bytFile() As Byte = System.IO.File.ReadAllBytes(pstrPathFile)
            Using objStream As System.IO.Stream = objRequest.GetRequestStream()
                objStream.Write(bytFile, 0, bytFile.Length)
            End Using
            ' The Using block above closes the request stream before GetResponse runs, so the
            ' server's final reply to the stored file is read only after the data is complete.
            Using objResponse As System.Net.FtpWebResponse = objRequest.GetResponse()
                pstrLog &= "Upload of " & pstrFile & ": " & objResponse.StatusDescription & vbNewLine
            End Using
            Return True
        Catch exServer As Exception
            mstrError = exServer.Message
            pstrError = mstrError
            pstrLog &= mstrError & vbNewLine
            Return False
        End Try
    End Function
End Class
