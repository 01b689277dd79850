' Shows the running application's name and version and the host OS and device name in labels, and
' checks an account name and device key against a licensing web endpoint. Form load and the
' refresh button both call LoadUI, which rebuilds the module labels and then the system labels,
' and shows any collected error text. The activate button calls CheckUser, which sends a
' form-encoded POST and reports success when the reply contains a fixed marker word.
Imports System.Net
Imports System.Web.HttpUtility
Imports System.Text

Public Class frmSELTAVOLicense

    Dim mstrError As String = ""
    ''' <summary>
    ''' Error text from the refresh functions is appended here and never reset, so each later LoadUI
    ''' shows every earlier error again.
    ''' </summary>
    Dim mstrLog As String = ""
    ''' <summary>
    ''' These values are read once when the form is created, so a refresh redisplays them rather
    ''' than reading them again.
    ''' </summary>
    Dim mstrModuleName As String = My.Application.Info.ProductName
    Dim mstrModuleVersion As String = My.Application.Info.Version.ToString
    Dim mstrOSName As String = My.Computer.Info.OSFullName
    Dim mstrOSPlatform As String = My.Computer.Info.OSPlatform
    Dim mstrOSVersion As String = My.Computer.Info.OSVersion
    Dim mstrDeviceName As String = My.Computer.Name
    Dim NewSerial As String = ""

    Private Sub frmSELTAVOLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Refresh
            LoadUI()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Try

            'Refresh
            LoadUI()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoadUI()

        Try

            'Module
            RefreshModuleInfo()


            'System
            RefreshSystemInfo()

            'Log
            If mstrLog.Trim.Length > 0 Then
                MsgBox(mstrLog)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Function RefreshModuleInfo() As Boolean

        Try

            'Reset
            lblMessage.Text = ""
            ' Each label is reset to its bare prefix before the value is appended, so repeated
            ' refreshes do not stack values onto one another.
            lblModuleName.Text = "Module: "
            lblModuleVersion.Text = "Version: "

            'Update UI
            lblModuleName.Text &= mstrModuleName
            lblModuleVersion.Text &= mstrModuleVersion

            'Return Success
            Return True

        Catch ex As Exception

            'Error
            mstrError = ex.Message
            ' Because the failure is recorded here instead of being thrown, LoadUI still goes on
            ' to refresh the system labels.
            mstrLog &= mstrError & vbCr & vbLf

            'Return failure
            Return False

        End Try

    End Function

    Private Function RefreshSystemInfo() As Boolean

        Try

            'Reset
            lblMessage.Text = ""
            lblSystemPlatform.Text = "OS Platform: "
            lblSystemName.Text = "OS Name: "
            lblSystemVersion.Text = "OS Version: "
            lblDeviceName.Text = "Device Name: "

            'Update UI
            lblSystemPlatform.Text &= mstrOSPlatform
            lblSystemName.Text &= mstrOSName
            lblSystemVersion.Text &= mstrOSVersion
            lblDeviceName.Text &= mstrDeviceName

            'Return Success
            Return True

        Catch ex As Exception

            'Error
            mstrError = ex.Message
            mstrLog &= mstrError & vbCr & vbLf

            'Return failure
            Return False

        End Try

    End Function

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Try
            Dim msgStr As String
            If CheckUser("https://licensing.example/authentication/load.php", txtDistAccout.Text, txtDeviceKey.Text) = True Then
                msgStr = "You have successfully logged in."
                MsgBox(msgStr)
            Else
                MsgBox("You have provided invalid account. Unable to login.")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Function CheckUser(ByVal AuthenticationPage As String, ByVal Username As String, ByVal Serial As String) As Boolean

        ' The Or adds TLS 1.2 to the process-wide set of enabled protocols without removing any
        ' that are already enabled.
        ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
        Dim myClient As New WebClient
        myClient.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
        Dim Response As String = Nothing
        Dim Arguements As String = Nothing
        ' ASCII is used to encode the request and decode the reply. UrlEncode output is already
        ' ASCII, but any non-ASCII bytes in the reply decode as '?'.
        Dim UTF As New System.Text.ASCIIEncoding
        Arguements = String.Format("username={0}&serial={1}", UrlEncode(Username), UrlEncode(Serial))
        ' A network or HTTP failure throws here. btnActivate_Click catches it silently, so the
        ' user then sees no message.
        Dim HtmlResult As Byte() = myClient.UploadData(AuthenticationPage, "POST", UTF.GetBytes(Arguements))
        Response = UTF.GetString(HtmlResult)

        ' This is a case-sensitive substring test, so any reply containing "Correct" anywhere
        ' counts as success.
        If Response.Contains("Correct") Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
