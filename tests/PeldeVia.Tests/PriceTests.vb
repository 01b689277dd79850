''' <summary>
''' clsSLPrice pricing the customers' items through the VELVEVO server (its stand-in, reached
''' through libole32 and the interop library as the program reaches it) and the database.
''' </summary>
Public Class PriceTests

    <Fact>
    Public Sub PriceUpdateV2PricesTheSalesRepsCustomersThroughVelvevo()
        DatabaseTests.UseCompany()
        Dim objPrice As New PeldeVia.clsSLPrice
        Assert.True(objPrice.setFileName("S7.PRC"))
        Assert.True(objPrice.LoadDBPriceV2(), objPrice.strError)
        Dim strLines() As String = File.ReadAllLines(objPrice.strPathFile).Where(Function(l) l.Trim <> "").ToArray
        ' Customer 1001's pricing group sells item 100 at list less $0.25, in each and by the case of 24.
        Dim strCola() As String = strLines.First(Function(l) l.StartsWith("001001,000100,")).Split(","c)
        Assert.Equal(1D, CDec(strCola(3)))
        Assert.Equal(29.75D, CDec(strCola(4)))
        ' The closed shop (status 0) gets no prices; items with seven-digit numbers are left out.
        Assert.DoesNotContain(strLines, Function(l) l.StartsWith("001003,"))
        Assert.DoesNotContain(strLines, Function(l) l.Contains(",1234567,"))
    End Sub

End Class
