''' <summary>
''' The Opticon collection device on a serial port, through the collector's csp2 functions. Result
''' codes of getBarcodes and clearDevice: 0 done, 1 no device at the port, 2 no data on the device
''' (or it would not clear), 3 the device stopped answering.
''' </summary>
Module modSLOpticon

    Private Const STATUS_OK As Integer = 0
    Private Const PARAM_ON As Integer = 1

    ''' <summary>
    ''' Set by TestInitialize: True when a device answered at the port.
    ''' </summary>
    Public blnValidPort As Boolean = False

    ''' <summary>
    ''' The port is the COM number; the device functions count ports from 0, so COM3 is 2.
    ''' </summary>
    Private Function OpenPort(ByVal plngPort As Long) As Boolean
        Return csp2Init(CInt(plngPort) - 1) = STATUS_OK
    End Function

    Public Function TestInitialize(ByVal pintPort As Integer) As String
        blnValidPort = OpenPort(pintPort)
        csp2Restore()
        If blnValidPort Then Return "Device found at comm port " & pintPort & "."
        Return "No device answered at comm port " & pintPort & "."
    End Function

    Public Function TestDebugMode() As String
        Return "Debug mode: " & If(csp2SetDebugMode(PARAM_ON) = STATUS_OK, "on", "could not be set")
    End Function

    Public Function TestDLLVersion() As String
        Dim strVersion As String = Space(30)
        If csp2GetDllVersion(strVersion, Len(strVersion)) <> STATUS_OK Then Return "DLL version: unknown"
        Return "DLL version: " & strVersion.Trim
    End Function

    Public Function TestGetTime() As String
        Dim bytTime(5) As Byte
        If csp2GetTime(bytTime(0)) <> STATUS_OK Then Return "Get time: the device did not answer"
        Return "Device time: " & bytTime(4) & "/" & bytTime(3) & "/" & (bytTime(5) + 2000) & " " & bytTime(2) & ":" & bytTime(1) & ":" & bytTime(0)
    End Function

    Public Function TestSetTime() As String
        Dim dteNow As Date = Now
        Dim bytTime() As Byte = {dteNow.Second, dteNow.Minute, dteNow.Hour, dteNow.Day, dteNow.Month, dteNow.Year - 2000}
        If csp2SetTime(bytTime(0)) <> STATUS_OK Then Return "Set time: the device did not answer"
        Return "Device time set to " & dteNow
    End Function

    Public Function getBarcodes(ByVal plngPort As Long, ByRef plngError As Long) As clsSLBarCodes
        Dim objBarCodes As New clsSLBarCodes
        Try
            If Not OpenPort(plngPort) Then
                plngError = 1
                Return objBarCodes
            End If
            Dim intCount As Integer = csp2ReadData()
            If intCount < 0 Then
                plngError = 3
            ElseIf intCount = 0 Then
                plngError = 2
            Else
                Dim bytPacket(100) As Byte
                For intIndex As Integer = 0 To intCount - 1
                    ' Packet: byte 1 the code type, then the barcode, then 4 bytes of scan time.
                    Dim intLength As Integer = csp2GetPacket(bytPacket(0), intIndex, 100)
                    If intLength <= 5 Then Continue For
                    Dim objCode As New clsSLBarCode
                    objCode.barCodeSymbology = bytPacket(1)
                    Dim strText As String = Space(50)
                    csp2GetCodeType(bytPacket(1), strText, Len(strText))
                    objCode.readableSymbology = strText.Trim
                    objCode.barCode = ""
                    For intByte As Integer = 2 To intLength - 5
                        objCode.barCode &= Chr(bytPacket(intByte))
                    Next
                    strText = Space(50)
                    csp2TimeStamp2Str(bytPacket(intLength - 4), strText, Len(strText))
                    objCode.dateTime = strText.Trim
                    objBarCodes.barCodes.Add(objCode)
                Next
                plngError = 0
            End If
            csp2Restore()
        Catch ex As Exception
            objBarCodes.strError = ex.Message
            plngError = 3
        End Try
        Return objBarCodes
    End Function

    Public Function clearDevice(ByVal plngPort As Long) As Long
        Try
            If Not OpenPort(plngPort) Then Return 1
            Dim lngResult As Long = If(csp2ClearData() = STATUS_OK, 0, 2)
            csp2Restore()
            Return lngResult
        Catch ex As Exception
            Return 3
        End Try
    End Function

End Module
