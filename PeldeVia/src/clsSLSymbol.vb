''' <summary>
''' Wraps the csp2 library calls that drive a CS1504 barcode scanner over a serial port, and reports
''' every step as text through a caller-supplied ByRef message string instead of returning status
''' codes. Load turns on library debug logging and reads the DLL version. OpenCom initializes the
''' port with csp2Init. ReadBarCode, ClearBarcodes and GetTime talk to the unit, and CloseCom calls
''' csp2Restore. Status codes are compared against the constants below, and most methods catch
''' exceptions and fold their text into the message.
''' </summary>
Public Class clsSLSymbol

    '-------------------------------------------------------------------
    ' G L O B A L    V A R I A B L E S
    '-------------------------------------------------------------------
    ' the following are error codes returned by the CSP2 functions
    Private Const STATUS_OK As Integer = 0
    Private Const COMMUNICATIONS_ERROR As Integer = -1
    Private Const BAD_PARAM As Integer = -2
    Private Const SETUP_ERROR As Integer = -3
    Private Const INVALID_COMMAND_NUMBER As Integer = -4
    Private Const COMMAND_LRC_ERROR As Integer = -7
    Private Const RECEIVED_CHARACTER_ERROR As Integer = -8
    Private Const GENERAL_ERROR As Integer = -9
    Private Const FILE_NOT_FOUND As Integer = 2
    Private Const ACCESS_DENIED As Integer = 5
    Private Const PARAM_OFF As Integer = 0
    Private Const PARAM_ON As Integer = 1
    Private Const DATA_AVAILABLE As Integer = 1
    Private Const DATA_NOT_AVAILABLE As Integer = 0
    Private Const DETERMINE_SIZE As Integer = 0

    ''' <summary>
    ''' Written only by CS1504InfoRefresh, where each assignment overwrites the last, so afterwards
    ''' it holds the RTC mode text.
    ''' </summary>
    Private mstrMessage As String = ""
    Private mblnValidPort As Boolean = False


    ''' <summary>
    ''' Pass-through to mblnValidPort; no method in this class reads or sets it.
    ''' </summary>
    Public Property blnValidPort() As Boolean
        Get
            blnValidPort = mblnValidPort
        End Get
        Set(ByVal Value As Boolean)
            mblnValidPort = Value
        End Set
    End Property

    Public Sub Load(ByRef pstrMessage As String)

        Try
            ' Appends to whatever the caller passed in, but an exception replaces the whole
            ' message with ex.Message.
            pstrMessage = pstrMessage & "Debug logging to DEBUG.TXT file" & vbCrLf

            csp2SetDebugMode(PARAM_ON)
            Dim temp As String
            Dim rtn As Integer = DETERMINE_SIZE
            ' The 30 spaces act as the output buffer, so csp2GetDllVersion gets a length of 30;
            ' any unfilled padding stays in the text shown.
            temp = "                              "

            rtn = csp2GetDllVersion(temp, Len(temp))
            pstrMessage = pstrMessage & "DLL Version: " & temp & vbCrLf

            ' Only a positive return is echoed as a raw value; zero or negative adds nothing.
            If (rtn > STATUS_OK) Then
                pstrMessage = pstrMessage & "***Returned Value: " & rtn & vbCrLf
            End If

        Catch ex As Exception
            pstrMessage = ex.Message
        End Try

    End Sub

    Public Sub OpenCom(ByVal plngPort As Integer, ByRef pstrMessage As String)
        Dim lngStatus As Integer
        Dim lngPort As Integer

        Try
            ' Callers pass the COM number, e.g. 3 for COM3, while csp2Init receives 2, one less;
            ' messages still show the caller's number.
            lngPort = plngPort - 1

            ' Replaces the caller's message rather than appending to it.
            pstrMessage = "Opening the com port." & vbCrLf
            lngStatus = csp2Init(lngPort)
            If lngStatus <> STATUS_OK Then
                pstrMessage = pstrMessage & "Could Not Open COM" & plngPort & vbCrLf
                Exit Sub
            End If

            pstrMessage = pstrMessage & "COM" & plngPort & " Opened on " & Now & ". " & vbCrLf

        Catch ex As Exception
            pstrMessage = pstrMessage & ex.Message & vbCrLf
        End Try

    End Sub

    Public Sub CloseCom(ByRef pstrMessage As String)
        Try
            'Do this to close comm port and return the device back to normal scanning
            pstrMessage = "Closing down the com ports..." & vbCrLf
            csp2Restore()
            ' Overwrites the line set just before, so on success only this text is returned.
            pstrMessage = "COM Port Closed. " & vbCrLf

        Catch ex As Exception
            pstrMessage = ex.Message & vbCrLf
        End Try
    End Sub

    Public Sub ClearBarcodes(ByRef pstrMessage As String)

        Try
            'Clear the Nova of all scanned data
            pstrMessage = "Clearing Barcodes on cs1504. " & vbCrLf
            Dim lngStatus As Integer
            lngStatus = csp2ClearData()
            ' Any nonzero status appends the failure text and returns without the success line.
            If lngStatus <> STATUS_OK Then
                pstrMessage = pstrMessage & "Clear Failed! " & vbCrLf
                Exit Sub
            End If
            pstrMessage = pstrMessage & "Barcodes on cs1504 cleared. " & vbCrLf
        Catch ex As Exception
            pstrMessage = pstrMessage & ex.Message & vbCrLf
        End Try

    End Sub

    ''' <summary>
    ''' Reads every stored barcode and rebuilds the message as one line per code type followed by
    ''' the barcode text and its timestamp.
    ''' </summary>
    Public Sub ReadBarCode(ByRef pstrMessage As String)
        Dim lngPacketIndex, lngReadCount As Integer
        Dim blnDataAvailable As Integer = -1
        lngReadCount = -1
        Dim pBuffer(100) As Byte
        Dim lngIndex As Integer
        Dim lngPacketLen As Integer = 0
        Dim Barcode As String
        Dim strTemp As String = "                                              "
        Barcode = "                                                  "


        ' The availability result only changes the message; the read below runs either way.
        blnDataAvailable = csp2DataAvailable()

        If blnDataAvailable = DATA_AVAILABLE Then
            pstrMessage = "Data Available. " & vbCrLf
        Else
            pstrMessage = "No Data On Unit. " & vbCrLf
        End If

        'Get the number of barcodes to be read
        lngReadCount = csp2ReadData()
        ' A count of zero or below makes the loop run no times, e.g. -1 gives For 0 To -2.
        If lngReadCount > 0 Then
            pstrMessage = pstrMessage & "Reading " & lngReadCount & " Barcodes. " & vbCrLf
        Else
            pstrMessage = pstrMessage & "No Barcodes to read (" & lngReadCount & ") " & vbCrLf
        End If

        If csp2GetASCIIMode() = PARAM_ON Then
            pstrMessage = pstrMessage & "ASCII Mode ON. " & vbCrLf
        Else
            pstrMessage = pstrMessage & "Binary Mode ON. " & vbCrLf
        End If

        'Loop for multiple packets in a buffer
        Try
            For lngPacketIndex = 0 To lngReadCount - 1
                ' Fills the 101-byte buffer with at most 100 bytes. Byte 1 feeds the code type,
                ' bytes 2 to len-5 are barcode characters, and the bytes from len-4 are the
                ' timestamp; a 20-byte packet gives characters 2 to 15 and a timestamp from 16.
                lngPacketLen = csp2GetPacket(pBuffer(0), lngPacketIndex, 100)
                'Verify data was read
                If lngPacketLen > 0 Then
                    'Determine what type of codes was read
                    blnDataAvailable = csp2GetCodeType(pBuffer(1), Barcode, Len(Barcode))
                    ' The first packet replaces the message and each later packet is appended, so
                    ' after the loop it holds every barcode read.
                    pstrMessage = IIf(lngPacketIndex = 0, "", pstrMessage & vbCrLf) & Barcode

                    ' Starting with one space makes each barcode line begin with a leading space.
                    strTemp = " "
                    For lngIndex = 2 To lngPacketLen - 5
                        strTemp = strTemp + Chr(pBuffer(lngIndex))
                    Next lngIndex
                    ' Barcode is reused as the timestamp output buffer, and Left(Barcode, 20)
                    ' trims its trailing padding.
                    blnDataAvailable = csp2TimeStamp2Str(pBuffer(lngPacketLen - 4), Barcode, Len(Barcode))
                    pstrMessage = pstrMessage & vbCrLf & strTemp & " " & Left(Barcode, 20)
                End If
            Next lngPacketIndex
        Catch ex As Exception
            ' Appended after any packets already added, so earlier results are kept.
            pstrMessage = pstrMessage & vbCrLf & ex.Message & vbCrLf
        End Try
    End Sub

    Private Sub CS1504InfoRefresh()
        Dim str As String
        Dim reply(20) As Byte
        Dim pStr As String
        pStr = "          "
        str = "          "

        Dim lngRtn As Integer
        ' These three return values are overwritten without being checked.
        lngRtn = csp2GetDeviceId(reply(0), 10)
        lngRtn = csp2GetProtocol()
        lngRtn = csp2GetSystemStatus()
        lngRtn = csp2GetSwVersion(pStr, Len(pStr))

        If Len(pStr) > 0 Then
            mstrMessage = pStr
        Else
            mstrMessage = "????????"
        End If

        lngRtn = csp2GetASCIIMode()
        If lngRtn >= 0 Then
            ' Hex gives no padding, e.g. mode 1 becomes "0x1", and replaces the software version
            ' text.
            mstrMessage = "0x" & Hex(lngRtn)
        Else
            mstrMessage = "0x????"
        End If

        lngRtn = csp2GetRTCMode()
        If lngRtn >= 0 Then
            mstrMessage = "0x" & Hex(lngRtn)
        Else
            mstrMessage = "0x????"
        End If

    End Sub

    Public Sub GetTime(ByRef pstrMessage As String)
        Dim reply(6) As Byte, rtn As Integer
        rtn = csp2GetTime(reply(0))
        ' Prints reply(4)/reply(3)/year, with reply(5) plus 2000 as the year, then
        ' reply(2):reply(1):reply(0), without zero padding; rtn is not checked.
        pstrMessage = "CS1504 Get Time: " & vbCrLf & reply(4) & "/" & reply(3) & "/" & reply(5) + 2000 & " " & reply(2) & ":" & reply(1) & ":" & reply(0)
    End Sub

    Private Sub PowerDown_Click()
        ' Private and takes no arguments; it only forwards to csp2PowerDown.
        csp2PowerDown()
    End Sub

    Private Sub SetDefaults_Click()

    End Sub

    Private Sub SetParam()
    End Sub

    Private Sub WakeUp()
        csp2WakeUp()
    End Sub

End Class
