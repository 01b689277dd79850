''' <summary>
''' The devices' data files (CUSTS.DAT, ITEMS.DAT, SCANS.DAT, CLASSES.DAT) written from the database
''' into FilesToImport and published into the host's OUT folder, as the main window builds them.
''' </summary>
Public Class DataFileTests

    Public Sub New()
        DatabaseTests.UseCompany()
    End Sub

    ''' <summary>The local file's lines, after checking the host holds the same file.</summary>
    Private Shared Function Published(ByVal pstrFile As String) As String()
        Dim strLocal As String = PeldeVia.objSettings.strLocalImportPath & "/" & pstrFile
        Assert.Equal(File.ReadAllText(strLocal), File.ReadAllText(HostServerTests.HostFolder("OUT", pstrFile)))
        Return File.ReadAllLines(strLocal)
    End Function

    <Fact>
    Public Sub CustomersFile()
        Dim objCusts As New PeldeVia.clsSLCustomers
        Assert.True(objCusts.CreateAndPublish(True), objCusts.strError)
        Dim strLines() As String = Published("CUSTS.DAT")
        ' "CU", number 6, name 35, address 30, city 30, state 2, branch 6, sales rep 6.
        Assert.Contains("CU001001" & "Corner Store".PadRight(35) & "1 Main St".PadRight(30) & "Raleigh".PadRight(30) & "NC" & Space(6) & "7".PadRight(6), strLines)
        ' Only active customers go to the devices.
        Assert.DoesNotContain(strLines, Function(l) l.StartsWith("CU001003"))
    End Sub

    <Fact>
    Public Sub ItemsFile()
        Dim objItems As New PeldeVia.clsSLItems
        Assert.True(objItems.CreateAndPublish(True), objItems.strError)
        Dim strLines() As String = Published("ITEMS.DAT")
        Dim strCola As String = strLines.Single(Function(l) l.StartsWith("IB1     000100"))
        ' The fields of modSLItems back to back: name 35, four units of measure 3, four sellable
        ' flags, four multipliers 5, four scan codes 15.
        Assert.Equal("Cola 12oz".PadRight(35), strCola.Substring(14, 35))
        Assert.Equal("EA CS       ", strCola.Substring(49, 12))
        Assert.Equal("YYNN", strCola.Substring(61, 4))
        Assert.Equal("00001000240000100001", strCola.Substring(65, 20))
        Assert.Equal("012345678905".PadRight(15) & "112345678902".PadRight(15), strCola.Substring(85, 30))
        Assert.DoesNotContain(strLines, Function(l) l.Contains("Seven Digit Item"))
    End Sub

    <Fact>
    Public Sub ScansFile()
        Dim objScans As New PeldeVia.clsSLScancodes
        Assert.True(objScans.CreateAndPublish(True), objScans.strError)
        ' Scan code 15, item 6, unit 1.
        Assert.Contains(Published("SCANS.DAT"), Function(l) l.StartsWith("222222222222".PadRight(15) & "000200" & "2"))
    End Sub

    <Fact>
    Public Sub ClassesFile()
        Dim objCats As New PeldeVia.clsSLCategories
        Assert.True(objCats.CreateAndPublish(True), objCats.strError)
        ' Categories, classes, manufacturers and brands, one record type each.
        Dim strLines() As String = Published("CLASSES.DAT")
        For Each strRecord In {"IC", "SC", "PC", "BR"}
            Assert.Contains(strLines, Function(l) l.Substring(44, 6) = "junk" & strRecord)
        Next
        Assert.Contains(strLines, Function(l) l.Contains("10-Soda"))
    End Sub

End Class
