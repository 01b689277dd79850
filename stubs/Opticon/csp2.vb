' Stand-in for the barcode collector's device API (the csp2 functions of the Opticon / Symbol
' CS1504 collectors), a device that is not here. It answers as a serial port with no collector
' attached: nothing answers the port, so every call to the collector reports a communications
' error and no data is ever available.
Public Module csp2
    Private Const STATUS_OK As Integer = 0
    Private Const COMMUNICATIONS_ERROR As Integer = -1
    Private Const DATA_NOT_AVAILABLE As Integer = 0
    ''' <summary>
    ''' The version reported is always this fixed text, whatever csp2 library is installed, and the
    ''' result is cut to nMaxLength characters.
    ''' </summary>
    Private Const DLL_VERSION As String = "stand-in 1.0"

    ''' <summary>
    ''' The port number is ignored and no port is opened, so this always fails.
    ''' </summary>
    Public Function csp2Init(ByVal nComPort As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2Restore() As Integer
        Return STATUS_OK
    End Function

    Public Function csp2SetDebugMode(ByVal nOnOff As Integer) As Integer
        Return STATUS_OK
    End Function

    Public Function csp2GetDllVersion(ByRef szVersion As String, ByVal nMaxLength As Integer) As Integer
        szVersion = Left(DLL_VERSION, nMaxLength)
        Return STATUS_OK
    End Function

    Public Function csp2ClearData() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2DataAvailable() As Integer
        Return DATA_NOT_AVAILABLE
    End Function

    Public Function csp2ReadData() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetPacket(ByRef szBarData As Byte, ByVal nBarcodeNumber As Integer, ByVal nMaxLength As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetCodeType(ByVal CodeID As Integer, ByRef CodeType As String, ByVal nMaxLength As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2TimeStamp2Str(ByRef Stamp As Byte, ByRef value As String, ByVal nMaxLength As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetDeviceId(ByRef szDeviceId As Byte, ByVal nMaxLength As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetProtocol() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetSystemStatus() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetSwVersion(ByRef szSwVersion As String, ByVal nMaxLength As Integer) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetASCIIMode() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetRTCMode() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2GetTime(ByRef aTimeBuf As Byte) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2SetTime(ByRef aTimeBuf As Byte) As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2PowerDown() As Integer
        Return COMMUNICATIONS_ERROR
    End Function

    Public Function csp2WakeUp() As Integer
        Return COMMUNICATIONS_ERROR
    End Function
End Module
