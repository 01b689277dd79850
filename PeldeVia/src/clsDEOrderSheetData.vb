''' <summary>
''' Holds the values for one order-sheet line as strings. Each value is paired with an integer
''' length field, which defaults to 6 for the item number, 1 for SSU and 3 for each of the
''' quantities.
''' </summary>
Public Class clsDEOrderSheetData
    Public mstrItemNumber As String = ""
    Public mintItemNumberLength As Integer = 6
    Public mstrSSU As String = ""
    Public mintSSULength As Integer = 1
    Public mstrQtyDefault As String = ""
    Public mintQtyDefaultLength As Integer = 3
    Public mstrQtyLastOrd As String = ""
    Public mintQtyLastOrdLength As Integer = 3
    Public mstrQtyAvgOrd As String = ""
    Public mintQtyAvgOrdLength As Integer = 3
    Public mstrQtyToOrd As String = ""
    Public mintQtyToOrdLength As Integer = 3

End Class
