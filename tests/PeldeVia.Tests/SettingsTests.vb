Imports System.IO.Compression

''' <summary>
''' The rules of the program's own helpers that the jobs rest on.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub RegistryValueRoundTripsProtected()
        Dim strError As String = ""
        Dim strValue As String = ""
        Dim strSecret As String = "Host pass " & Guid.NewGuid.ToString
        Assert.True(PeldeVia.SetRegistryValueWithEncryption("TestValue", strSecret, strError), strError)
        Dim objStored As Object = Microsoft.Win32.Registry.GetValue(PeldeVia.clsSLSettings.gstrHKEY, "TestValue", Nothing)
        Assert.DoesNotContain(strSecret, CStr(objStored))
        Assert.True(PeldeVia.LoadRegistryValueWithEncryption("TestValue", strValue, "none", strError), strError)
        Assert.Equal(strSecret, strValue)
        Assert.True(PeldeVia.LoadRegistryValue("TestValue", strValue, "none", strError), strError)
        Assert.Equal(strSecret, strValue)
    End Sub

    <Fact>
    Public Sub MissingRegistryValueGivesDefault()
        Dim strError As String = ""
        Dim strValue As String = "old"
        Assert.True(PeldeVia.LoadRegistryValue("NotThere" & Guid.NewGuid.ToString("N"), strValue, 13, strError))
        Assert.Equal("13", strValue)
    End Sub

    <Fact>
    Public Sub ZipFileHoldsOnlyTheMatchingFiles()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "zip" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "S000001.PRC"), "000001,000100,1,1.00,,,,")
        File.WriteAllText(Path.Combine(strDir, "S000002.PRC"), "000002,000100,1,2.00,,,,")
        File.WriteAllText(Path.Combine(strDir, "CUSTS.DAT"), "CU")
        Dim strZip As String = Path.Combine(strDir, "S.ZIP")
        Assert.True(PeldeVia.modZipping.zipFile(strZip, strDir, "*.PRC"))
        Using objZip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(strZip)
            Assert.Equal({"S000001.PRC", "S000002.PRC"}, objZip.Entries.Select(Function(x) x.Name).OrderBy(Function(x) x).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ScanFilesReadBarcodesAndReportMissingOrEmptyFiles()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "scan" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strDir)
        File.WriteAllLines(Path.Combine(strDir, "DEItems.csv"), {"012345678905,UPC-A,12/15/2026 10:00", "", "Q12,Code 39"})
        File.WriteAllText(Path.Combine(strDir, "empty.txt"), "")
        Dim lngError As Long = -1
        Dim objCodes As PeldeVia.clsSLBarCodes = PeldeVia.modSLTextfile.getBarcodesViaCSV(strDir, "DEItems.csv", lngError)
        Assert.Equal(0, lngError)
        Assert.Equal(2, objCodes.barCodes.Count)
        Assert.Equal("Q12", objCodes.barCodes(2).barCode)
        Assert.Equal("Code 39", objCodes.barCodes(2).readableSymbology)
        PeldeVia.modSLTextfile.getBarcodesViaText(strDir, "missing.txt", lngError)
        Assert.Equal(1, lngError)
        PeldeVia.modSLTextfile.getBarcodesViaText(strDir, "empty.txt", lngError)
        Assert.Equal(2, lngError)
    End Sub

    <Fact>
    Public Sub SupportLoginNeverMatchesABlankAdministrator()
        Assert.False(PeldeVia.diaLogin.IsAdminLogin("", ""))
        Assert.False(PeldeVia.diaLogin.IsAdminLogin("SupportAdmin", ""))
    End Sub

End Class
