' A dialog that backs up a SQL Server database to a timestamped .bak file, zips that file, and
' hands the zip to objSettings.objHostServer for upload. Its three buttons are meant to be used in
' order (Backup, Zip, Publish), and each later step checks state left by the earlier one:
' txtBackupFile.Text, mstrDBZipPathFile and mblnZipped. Helper functions report failure by
' returning False with the reason in mstrError. The click handlers turn that into an exception
' whose message lands in lblMessage.
Imports System.IO

Public Class diaSLBackup
    ' Called Backup but does Create Backup and Zip of the Database, then Publishes the Zip to the HostServer.
    Private mstrError As String = ""
    ''' <summary>
    ''' Both path fields are fixed when the form is constructed; the load handler picks one of them
    ''' into mstrSLPath.
    ''' </summary>
    Private mstrSLPath64 As String = objSettings.strPath & "\Backup"
    Private mstrSLPath32 As String = "c:\Program Files\WelvaZo\Backup"
    Private mstrSLPath As String = ""
    Private mstrBackupFile As String = ""
    Private mstrBackupPathFile As String = ""
    Private mstrDBZipFile As String = ""
    Private mstrDBZipPathFile As String = ""
    Private mblnZipped As Boolean = False

    Private Sub diaSLBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtDatabase.Text = gclsSLSettings.strDatabaseName

            ' The folder under the settings path wins when it exists. Otherwise the fixed path is
            ' used, and if that is also missing the load stops with a message, leaving
            ' txtDBLocation empty.
            If Directory.Exists(mstrSLPath64) = True Then
                mstrSLPath = mstrSLPath64
            Else
                mstrSLPath = mstrSLPath32
            End If
            If Directory.Exists(mstrSLPath) = False Then
                Throw New Exception("WelvaZo is not set up on this computer.")
            End If
            txtDBLocation.Text = mstrSLPath
            ' This overwrites the name set at the top of the handler, so that earlier value only
            ' remains if the folder check throws first.
            txtDatabase.Text = objSettings.strDatabaseName

        Catch ex As Exception
            mstrError = ex.Message
            lblMessage.Text = mstrError
        End Try

    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click

        Try
            lblMessage.Text = ""
            ' The name is built before the confirmation so it shows in txtBackupFile. It is
            ' cleared on cancel or failure, which makes Zip and Publish refuse to run.
            If SetBackupName() = False Then
                Throw New Exception(mstrError)
            End If

            If MsgBox("BACKUP should only be done when everyone is OUT of WelvaZo.  Anyone using WelvaZo will be kicked out and lose their data. Are you sure you want to backup WelvaZo now?  Click OK to continue with the backup or Cancel to exit without backing up.", MsgBoxStyle.OkCancel, "BACKUP WelvaZo Database?") = MsgBoxResult.Ok Then
                If BackupDatabase() = False Then
                    txtBackupFile.Text = ""
                    Throw New Exception(mstrError)
                End If
                lblMessage.Text = "Backup complete: " & txtDBLocation.Text
            Else
                txtBackupFile.Text = ""
                lblMessage.Text = "Backup canceled: "
            End If
        Catch ex As Exception
            Beep()
            lblMessage.Text = ex.Message
        End Try


    End Sub

    Private Function SetBackupName() As Boolean
        Dim dtmNow As DateTime
        Dim strBak As String

        Try
            mstrBackupFile = txtDatabase.Text & ".bak"
            dtmNow = Now
            ' Builds yyyyMMddHHmm from the 24-hour clock, padding each part to two digits, so
            ' month 3 becomes "03" and minute 7 becomes "07".
            strBak = dtmNow.Year & dtmNow.Month.ToString.PadLeft(2, "0") & dtmNow.Day.ToString.PadLeft(2, "0") & dtmNow.Hour.ToString.PadLeft(2, "0") & dtmNow.Minute.ToString.PadLeft(2, "0")
            ' For database "Shop", "Shop.bak" becomes "Shop" plus the stamp plus ".bak", so
            ' backups made in different minutes do not overwrite each other.
            mstrBackupFile = mstrBackupFile.Replace(".bak", strBak & ".bak")
            mstrBackupPathFile = mstrSLPath & "\" & mstrBackupFile
            txtBackupFile.Text = mstrBackupFile
            Return True
        Catch ex As Exception
            mstrError = "Error: " & ex.Message
            Return False
        End Try
    End Function

    Private Function BackupDatabase() As Boolean
        Dim pstrSQL As String = ""
        Dim cnnSC As New SqlClient.SqlConnection
        Dim cmdSC As New SqlClient.SqlCommand

        'Open Database Connection
        Dim strError As String = ""

        ' An open failure returns False here, with its message in mstrError.
        Try
            'Make the connection
            cnnSC.ConnectionString = gstrMasterCnn
            ' The connection uses gstrMasterCnn rather than the target database, and the BACKUP
            ' writes to the path as the SQL Server service sees it.
            cnnSC.Open()

        Catch exO As OleDb.OleDbException
            mstrError = exO.Message
            Return False
        Catch exIE As InvalidExpressionException
            mstrError = exIE.Message
            Return False
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

        Try
            mstrError = ""

            pstrSQL = ""
            ' SQL Server accepts variables for both the database name and the disk target of
            ' BACKUP, so no text is concatenated into the statement.
            pstrSQL = pstrSQL & " BACKUP DATABASE @DatabaseName TO disk= @BackupPath "

            If pstrSQL.Trim.Length = 0 Then
                Throw New Exception("Problem with query.")
            End If

            cmdSC = New SqlClient.SqlCommand(pstrSQL, cnnSC)
            cmdSC.Parameters.AddWithValue("@DatabaseName", txtDatabase.Text)
            ' Uses txtDBLocation.Text, which the load handler set to the same folder as mstrSLPath
            ' used for mstrBackupPathFile.
            cmdSC.Parameters.AddWithValue("@BackupPath", txtDBLocation.Text & "\" & mstrBackupFile)
            ' Allows 300 seconds, because a backup of a large database can exceed the default
            ' command timeout.
            cmdSC.CommandTimeout = 300

            ' BACKUP returns no rows, so the value is not used; success means only that no
            ' exception was raised.
            Dim iResults As Integer = cmdSC.ExecuteScalar

        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Error: " & mstrError)
            ' The connection is released here because this path returns before the cleanup block
            ' below.
            cnnSC.Dispose()
            Return False        ' *** EXIT POINT
        End Try

        ' Release objects to free memory
        Try
            cnnSC.Close()    ' close the DB connection 
            cnnSC.Dispose()
            cnnSC = Nothing

            ' ***
            ' *** OK
            ' ***

            Return True

        Catch exNotOK As Exception
            mstrError = "Error: " & exNotOK.Message
            Return False        ' *** EXIT POINT
        End Try

    End Function

    Private Sub btnZip_Click(sender As Object, e As EventArgs) Handles btnZip.Click

        Try
            lblMessage.Text = ""
            ' A non-empty backup name is the only evidence checked that the Backup step ran.
            If txtBackupFile.Text.Length = 0 Then
                Throw New Exception("Create a backup file first")
            End If

            If ZipBackup() = False Then
                Throw New Exception(mstrError)
            End If
            lblMessage.Text = "File zipped."
        Catch ex As Exception
            Beep()
            lblMessage.Text = ex.Message
        End Try

    End Sub

    Private Function ZipBackup() As Boolean
        Try
            ' The zip takes the backup's name with .zip in place of .bak and goes in the same
            ' folder.
            mstrDBZipFile = mstrBackupFile.Replace(".bak", ".zip")
            mstrDBZipPathFile = mstrSLPath & "\" & mstrDBZipFile

            If zipFile(mstrDBZipPathFile, mstrSLPath, mstrBackupFile) = True Then
                mblnZipped = True
            Else
                Throw New Exception("*** Could not zip file.")
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Sub btnPublish_Click(sender As Object, e As EventArgs) Handles btnPublish.Click

        Try
            lblMessage.Text = ""
            If txtBackupFile.Text.Length = 0 Then
                Throw New Exception("Create a backup file first")
            End If
            ' mstrDBZipPathFile is filled at the start of ZipBackup even when zipping then fails,
            ' so the real guard against sending an unzipped file is mblnZipped in PublishZip.
            If mstrDBZipPathFile.Length = 0 Then
                Throw New Exception("Zip the backup file before sending")
            End If

            If PublishZip() = False Then
                Throw New Exception(mstrError)
            End If
            lblMessage.Text = "File published."
        Catch ex As Exception
            Beep()
            lblMessage.Text = ex.Message
        End Try

    End Sub

    Private Function PublishZip() As Boolean
        Try
            If mblnZipped Then
                ' The zip is uploaded under its bare file name, and a False result is turned into
                ' the error shown by the click handler.
                If objSettings.objHostServer.PublishFileInUserFolder(mstrDBZipPathFile, mstrDBZipFile) = False Then
                    mstrError = "Could not publish zipped backup file. " & vbCrLf
                    Return False
                End If
            Else
                mstrError = "Zip the backup file before sending"
                Return False
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

End Class
