''' <summary>
''' clsSLROHostServer against the FTP host stand-in that .ci/run starts (account and folder in the
''' PELDEVIA_FTP_* variables).
''' </summary>
Public Class HostServerTests

    ''' <summary>
    ''' These values come from the environment that the CI run sets up. An unset variable leaves its
    ''' field Nothing, and Path.Combine then throws ArgumentNullException in HostFolder.
    ''' </summary>
    Private Shared ReadOnly mstrRoot As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_ROOT")
    Private Shared ReadOnly mstrAccount As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_ACCOUNT")
    Private Shared ReadOnly mstrPass As String = Environment.GetEnvironmentVariable("PELDEVIA_FTP_PASS")

    ''' <summary>A path in the account's folder on the host, /WelvaZo/&lt;account&gt;/...</summary>
    Friend Shared Function HostFolder(ParamArray pstrParts() As String) As String
        Return Path.Combine({mstrRoot, "WelvaZo", mstrAccount}.Concat(pstrParts).ToArray)
    End Function

    ''' <summary>
    ''' The password is a parameter so that RefusedLoginIsReported can pass a wrong one. The folder
    ''' "WelvaZo" matches the prefix that HostFolder uses.
    ''' </summary>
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
        ' Seven random hex characters keep the name unique across runs, because the host folder
        ' persists and other tests download and delete every order in it. The result is 12
        ' characters, such as "Rab12cd3.001".
        Dim strName As String = "R" & Guid.NewGuid.ToString("N").Substring(0, 7) & ".001"
        File.WriteAllText(HostFolder("IN", strName), "H000001")
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost(mstrPass)
        Assert.True(objHost.LoadOrders(), objHost.strError & objHost.strMessageDetail)
        ' Only the bare file name is checked, in the listing's "Order" column.
        Assert.Contains(strName, objHost.dtOrders.Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r("Order"))))
    End Sub

    <Fact>
    Public Sub HostOrdersAreDownloadedToTheLocalInFolderAndDeleted()
        Dim strName As String = "D" & Guid.NewGuid.ToString("N").Substring(0, 7) & ".002"
        ' This is the same path as HostFolder("IN", strName).
        File.WriteAllText(Path.Combine(HostFolder("IN"), strName), "H000001")
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost(mstrPass)
        Assert.True(objHost.DownloadAllOrders(), objHost.strError & objHost.strMessageDetail)
        Assert.True(File.Exists(PeldeVia.objSettings.strLocalPath & "/IN/" & strName))
        ' The download runs first because the delete removes the host's IN files and would
        ' otherwise lose the order.
        Assert.True(objHost.DeleteAllOrders(), objHost.strError & objHost.strMessageDetail)
        Assert.False(File.Exists(Path.Combine(HostFolder("IN"), strName)))
        ' Deleting from the emptied folder is no failure.
        Assert.True(objHost.DeleteAllOrders(), objHost.strError & objHost.strMessageDetail)
    End Sub

    <Fact>
    Public Sub FilesArePublishedIntoOutAndUploadedIntoDevices()
        Dim strLocal As String = Path.GetTempFileName()
        File.WriteAllText(strLocal, "CU001001")
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost(mstrPass)
        ' The same local file goes out twice. PublishFileInOUT always targets OUT, while
        ' UploadFile takes the folder name as its first argument.
        Assert.True(objHost.PublishFileInOUT(strLocal, "TESTCUST.DAT"), objHost.strError & objHost.strMessageDetail)
        Assert.Equal("CU001001", File.ReadAllText(Path.Combine(HostFolder("OUT"), "TESTCUST.DAT")))
        Assert.True(objHost.UploadFile("DEVICES", strLocal, "TESTUSER.DAT"), objHost.strError & objHost.strMessageDetail)
        Assert.Equal("CU001001", File.ReadAllText(Path.Combine(HostFolder("DEVICES"), "TESTUSER.DAT")))
    End Sub

    <Fact>
    Public Sub MisplacedOrdersInTheAccountFolderAreDownloaded()
        ' The order sits in the account folder itself rather than in IN, which is the place
        ' DownloadMisplacedOrders reads from.
        Dim strName As String = "M" & Guid.NewGuid.ToString("N").Substring(0, 7) & ".103"
        File.WriteAllText(HostFolder(strName), "H000001")
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost(mstrPass)
        Assert.True(objHost.DownloadMisplacedOrders(), objHost.strError & objHost.strMessageDetail)
        Assert.True(File.Exists(PeldeVia.objSettings.strLocalPath & "/IN/" & strName))
    End Sub

    <Fact>
    Public Sub RefusedLoginIsReported()
        Dim objHost As PeldeVia.clsSLROHostServer = NewHost("wrong")
        Assert.False(objHost.LoadOrders())
        ' Only the "Failed to Connect" substring is checked, not the rest of the error text.
        Assert.Contains("Failed to Connect", objHost.strError)
    End Sub

End Class
