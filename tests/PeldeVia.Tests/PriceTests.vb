Imports System.IO.Compression

''' <summary>
''' Price files as the main window makes them for each .PRC name on the host (CreateLocalPriceFile):
''' clsSLPrice prices the customers' items through the VELVEVO server (its stand-in, reached through
''' libole32 and the interop library as the program reaches it) and the database, writes the .PRC
''' file and its .ZIP, and publishes both into the host's OUT folder.
''' </summary>
Public Class PriceTests

    Public Sub New()
        DatabaseTests.UseCompany()
    End Sub

    Private Shared Function PublishedLines(ByVal pstrFile As String) As String()
        Dim strZip As String = HostServerTests.HostFolder("OUT", pstrFile.Replace(".PRC", ".ZIP"))
        Using objZip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(strZip)
            Assert.Contains(pstrFile, objZip.Entries.Select(Function(e) e.Name))
        End Using
        Return File.ReadAllLines(HostServerTests.HostFolder("OUT", pstrFile)).Where(Function(l) l.Trim <> "").ToArray
    End Function

    <Fact>
    Public Sub PriceFileV1ForOneCustomer()
        Dim objPrice As New PeldeVia.clsSLPrice
        Assert.True(objPrice.setFileName("C1001.PRC"))
        Assert.True(objPrice.CreateAndPublish(True, False), objPrice.strError)
        Dim strLines() As String = PublishedLines("C1001.PRC")
        ' A C name prices that customer alone; its pricing group sells item 100 at list less $0.25,
        ' by the each and the case of 24.
        Assert.All(strLines, Sub(l) Assert.StartsWith("001001,", l))
        Assert.StartsWith("001001,000100,1,1,29.75,", strLines.Single(Function(l) l.StartsWith("001001,000100,")))
        Assert.StartsWith("001001,000200,2,1,12,", strLines.Single(Function(l) l.StartsWith("001001,000200,")))
    End Sub

    <Fact>
    Public Sub PriceFileV2ForTheSalesRepsCustomers()
        Dim objPrice As New PeldeVia.clsSLPrice
        Assert.True(objPrice.setFileName("S7.PRC"))
        Assert.True(objPrice.CreateAndPublishV2(True, False), objPrice.strError)
        Dim strLines() As String = PublishedLines("S7.PRC")
        ' An S name prices the rep's active customers; items with seven-digit numbers are left out.
        Assert.Equal({"001001", "001002", "001004"}, strLines.Select(Function(l) l.Substring(0, 6)).Distinct.OrderBy(Function(c) c).ToArray)
        Assert.DoesNotContain(strLines, Function(l) l.Contains(",1234567,"))
        ' Customer 1002 has no pricing group: it gets its own list prices, not the first customer's.
        Assert.StartsWith("001002,000100,1,1.25,30,", strLines.Single(Function(l) l.StartsWith("001002,000100,")))
    End Sub

    <Fact>
    Public Sub PriceFileForARepWithNoCustomersIsEmpty()
        Dim objPrice As New PeldeVia.clsSLPrice
        Assert.True(objPrice.setFileName("S99.PRC"))
        Assert.True(objPrice.CreateAndPublish(True, False), objPrice.strError)
        Assert.Empty(PublishedLines("S99.PRC"))
    End Sub

End Class
