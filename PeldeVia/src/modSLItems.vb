''' <summary>
''' Layout of the item file (ITEMS.DAT) that clsSLItems reads and writes: one fixed-width line per
''' item, the fields back to back in this order, each as wide as its length says.
''' </summary>
Module modSLItems

    Public strIDTColumn() As String = {"Topic", "Whse", "Num", "Name", "UM1", "UM2", "UM3", "UM4", _
        "U1S", "U2S", "U3S", "U4S", "QM1", "QM2", "QM3", "QM4", "UPC1", "UPC2", "UPC3", "UPC4", _
        "RtlPak", "GRet", "SubItem", "QOH1", "QOH2", "QOH3", "QOH4", "Status", "SSU"}

    Public strIDTColumnLength() As String = {"2", "6", "6", "35", "3", "3", "3", "3", _
        "1", "1", "1", "1", "5", "5", "5", "5", "15", "15", "15", "15", _
        "10", "1", "6", "7", "7", "7", "7", "1", "1"}

End Module
