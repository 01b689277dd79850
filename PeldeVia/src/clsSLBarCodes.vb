Option Strict On

Public Class clsSLBarCodes

    ''' <summary>
    ''' The order must match the names in mstrScanTypes. inteCount equals the number of real types
    ''' (4) and serves as the loop bound.
    ''' </summary>
    Private Enum enumScanType
        inteOpticon2001 = 0
        inteTextFile
        inteCSVFile
        inteCS1504
        inteCount
    End Enum

    Public barCodes As New Collection

    Private mstrError As String = ""
    ''' <summary>
    ''' Display names separated by commas, one for each enum value in the same order.
    ''' </summary>
    Private mstrScanTypes As String = "Opticon 2001,Text File,CSV File,Symbol CS1504"

    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public Function LoadScanTypesCBO(ByRef pcbo As Windows.Forms.ComboBox) As Boolean
        Dim intIndex As Integer
        Try
            pcbo.Items.Clear()
            ' Runs for indexes 0 to 3, splitting the string again on each pass. Adding a scan type
            ' needs both a new name here and a new enum value placed before inteCount.
            For intIndex = 0 To CInt(enumScanType.inteCount) - 1
                pcbo.Items.Add(mstrScanTypes.Split(CChar(","))(intIndex))
            Next
            ' Makes the first type, Opticon 2001, the default selection.
            pcbo.SelectedIndex = 0
            Return True
        Catch exLoad As Exception
            'GENERAL ERROR
            mstrError = exLoad.Message
            Return False
        End Try
    End Function

End Class


Public Class clsSLBarCode
    Public barCodeSymbology As Long
    Public readableSymbology As String
    Public barCode As String
    Public dateTime As String
End Class
