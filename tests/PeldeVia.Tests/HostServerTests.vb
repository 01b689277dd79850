''' <summary>
''' clsSLROHostServer against the FTP host stand-in that .ci/run starts (account and folder in the
''' PELDEVIA_FTP_* variables).
''' </summary>
Public Class HostServerTests

    Private Shared ReadOnly mstrRoot As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_ROOT")
    Private Shared ReadOnly mstrAccount As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_ACCOUNT")
    Private Shared ReadOnly mstrPass As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_PASS")

    Private Shared Function NewHost(ByVal pstrPass As String) As PeldeVia.clsSLROHostServer
        Dim objHost As New PeldeVia.clsSLROHostServer
        objHost.strDACHost = "127.0.0.1"
        objHost.strDACUser = mstrAccount
        objHost.strDACPass = pstrPass
        objHost.strDACFolder = "WelvaZo"
        Return objHost
    End Function

    <Fact>
    Public Sub LoadOrdersListsTheHostInFolder()
        Dim strName As String = "R" & Guid.NewGuid.ToString("N").Substring(0, 7) & ".001"
        File.WriteAllText(Path.Combine(mstrRoot, "WelvaZo", mstrAccount, "IN", strName), "H000001")
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost(mstrPass)
        Assert.True(objHost.LoadOrders(), objHost.strError & objHost.strMessageDetail)
        Assert.Contains(strName, objHost.dtOrders.Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r("Order"))))
    End Sub

    <Fact>
    Public Sub RefusedLoginIsReported()
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost("wrong")
        Assert.False(objHost.LoadOrders())
        Assert.Contains("Failed to Connect", objHost.strError)
    End Sub

End Class
