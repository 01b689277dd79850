Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Packs files into a zip archive for the host: the price, history, usage and backup files.
''' </summary>
Module modZipping

    ''' <summary>
    ''' Writes pstrZipPathFile anew with every file of pstrSourcePath that matches pstrFileMask
    ''' (for example "*.PRC"), each stored under its own name. The archive itself is never packed
    ''' into itself. Returns False, with the reason in gstrError, when nothing could be written.
    ''' </summary>
    Public Function zipFile(ByVal pstrZipPathFile As String, ByVal pstrSourcePath As String, ByVal pstrFileMask As String) As Boolean
        Try
            If File.Exists(pstrZipPathFile) Then File.Delete(pstrZipPathFile)
            Using objZip As ZipArchive = System.IO.Compression.ZipFile.Open(pstrZipPathFile, ZipArchiveMode.Create)
                For Each strPathFile As String In Directory.GetFiles(pstrSourcePath, pstrFileMask)
                    If Path.GetFullPath(strPathFile) = Path.GetFullPath(pstrZipPathFile) Then Continue For
                    objZip.CreateEntryFromFile(strPathFile, Path.GetFileName(strPathFile))
                Next
            End Using
            Return True
        Catch ex As Exception
            gstrError = ex.Message
            Return False
        End Try
    End Function

End Module
