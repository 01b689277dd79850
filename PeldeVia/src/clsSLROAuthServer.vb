Option Strict Off

''' <summary>
''' Holds the result of signing in to the authorization site. This covers the site and host logins
''' kept in the registry, and the company, codes, expiry and license strings parsed from the
''' account's DEVICES.DAT. IsAuthHost connects, then CheckSettingsFile downloads the file and
''' LoadSettingsFromFile parses it; IsActiveAccount then judges the parsed company and expiry. Until
''' a file has been parsed, the host is the unassigned sentinel and the company is 0.
''' </summary>
Public Class clsSLROAuthServer
    '======================
    'Class to Return Data
    '======================
    Private mstrFTPMethod As String = "Contoso's FTP2 Control"          'Stores the FTP method name
    Private mstrFTPLicense As String = "YOUR_FTP_UNLOCK_CODE"
    ''' <summary>
    ''' Shared session for the authorization site: ConnectToAuthSite configures and connects it,
    ''' CheckSettingsFile downloads through the open session, and IsAuthHost disconnects it.
    ''' </summary>
    Private mftp As New Chilkat.Ftp2  'The component instance we'll be using.
    ''' <summary>
    ''' Copied from objSettings.strPath when the instance is built; the activation methods build
    ''' their file paths from objSettings.strPath directly, not from this copy.
    ''' </summary>
    Private mstrPath As String = objSettings.strPath
    Private mstrOutput As String = ""
    Private mstrError As String = ""         'Stores error description
    Public ReadOnly Property strPath() As String
        Get
            Return mstrPath
        End Get
    End Property
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property
    Private mstrMessage As String = ""         'Stores message text
    Private mstrMessageDetail As String = ""         'Stores message detail
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal Value As String)
            mstrMessage = Value
        End Set
    End Property
    Public Property strMessageDetail() As String
        Get
            Return mstrMessageDetail
        End Get
        Set(ByVal Value As String)
            mstrMessageDetail = Value
        End Set
    End Property
    '======================
    'SETTINGS
    '======================
    Private mstrAuthSite As String = "ftp://ftpauth.example"
    ''' <summary>
    ''' Account login for the authorization site. It is set through strAuthAccount and strAuthPass,
    ''' through the IsAuthHost arguments or by LoadAuthenticationSettings.
    ''' </summary>
    Private mstrAuthUser As String = ""
    Private mstrAuthPass As String = ""
    ''' <summary>
    ''' Nothing in the class changes the passive, port, SSL or timeout fields. ConnectToAuthSite
    ''' therefore always runs with passive mode off and plain FTP. Val of "0" picks the default port
    ''' 21, and the timeout becomes 10000 / 1000 = 10.
    ''' </summary>
    Private mblnPassive As Boolean = False
    Private mstrPort As String = "0"
    Private mblnEnableSSL As Boolean = False
    Private mstrCnnTimeout As String = "10000"
    ''' <summary>
    ''' Raw text of the Company line; the numeric ID below is derived from the same text by
    ''' ConvertToNumber.
    ''' </summary>
    Private mstrCompany As String = ""      'Stores company name
    Public ReadOnly Property strCompany() As String
        Get
            Return mstrCompany
        End Get
    End Property
    ''' <summary>
    ''' Stays 0 until a Company line converts to a non-zero number; IsActiveAccount treats 0 as no
    ''' company.
    ''' </summary>
    Private mintCompany As Integer = 0      'Stores company ID
    Public ReadOnly Property intCompany() As Integer
        Get
            Return mintCompany
        End Get
    End Property
    Private mstrAuthorization As String = ""      'Stores authorization
    Public ReadOnly Property strAuthorization() As String
        Get
            Return mstrAuthorization
        End Get
    End Property
    ''' <summary>
    ''' Raw code strings from the activation file. Their numeric forms are combined into mstrDACHost
    ''' and mdteExpiredConfirm while the file is parsed.
    ''' </summary>
    Private mstrDistributionCode As String = ""
    Private mstrProcessCode As String = ""
    Private mstrStatementCode As String = ""
    Private mstrExpirationCode As String = ""
    Private mstrInstallCode As String = ""
    Private mstrUpgradeCode As String = ""
    ''' <summary>
    ''' Raw text of the ExpirationDate line, kept for the expiry message; mdteExpired holds the
    ''' converted date.
    ''' </summary>
    Private mstrExpirationDate As String = ""
    Public ReadOnly Property strExpirationDate() As String
        Get
            Return mstrExpirationDate
        End Get
    End Property
    'Used to check expiration
    Private mdteExpired As Date = gdateNull
    Public ReadOnly Property dteExpired() As Date
        Get
            Return mdteExpired
        End Get
    End Property
    'Used to double check expiration
    Private mdteExpiredConfirm As Date = gdateNull
    Public ReadOnly Property dteExpiredConfirm() As Date
        Get
            Return mdteExpiredConfirm
        End Get
    End Property
    'Licensing
    Private mstrLicApp As String = ""
    Public ReadOnly Property strLicApp() As String
        Get
            Return mstrLicApp
        End Get
    End Property
    Private mstrLicWin As String = ""
    Public ReadOnly Property strLicWin() As String
        Get
            Return mstrLicWin
        End Get
    End Property
    '======================
    'DB VALUES
    '======================
    Private mstrDACHost As String = "0.0.0.0"
    ''' <summary>
    ''' Host login defaults, replaced from the registry by LoadAuthenticationSettings. The
    ''' activation file can replace only the host, never this login.
    ''' </summary>
    Private mstrDACUser As String = "dacexp"
    Private mstrDACPass As String = "YOUR_DAC_PASSWORD"

    ''' <summary>
    ''' Replaced by the HostType registry key in LoadAuthenticationSettings; nothing else in the
    ''' class changes it.
    ''' </summary>
    Private mstrHostType As String = "SL"
    Public Property strAuthAccount() As String
        Get
            Return mstrAuthUser
        End Get
        Set(ByVal Value As String)
            mstrAuthUser = Value
        End Set
    End Property
    Public Property strAuthPass() As String
        Get
            Return mstrAuthPass
        End Get
        Set(ByVal Value As String)
            mstrAuthPass = Value
        End Set
    End Property
    ''' <summary>
    ''' The account on the host (DAC) server; the same login as strDACUser.
    ''' </summary>
    Public Property strHostAccount() As String
        Get
            Return mstrDACUser
        End Get
        Set(ByVal Value As String)
            mstrDACUser = Value
        End Set
    End Property
    Public Property strHostPass() As String
        Get
            Return mstrDACPass
        End Get
        Set(ByVal Value As String)
            mstrDACPass = Value
        End Set
    End Property
    Public ReadOnly Property strDACHost() As String
        Get
            Return mstrDACHost
        End Get
    End Property
    ''' <summary>
    ''' Display form of the host. The unassigned sentinel is shown as not assigned; it stays until a
    ''' registry value or an ExpirationCode line replaces it.
    ''' </summary>
    Public ReadOnly Property strDACHostFriendly() As String
        Get
            If mstrDACHost = "0.0.0.0" Then Return "not assigned"
            Return mstrDACHost
        End Get
    End Property
    Public ReadOnly Property strDACUser() As String
        Get
            Return mstrDACUser
        End Get
    End Property
    Public ReadOnly Property strDACPass() As String
        Get
            Return mstrDACPass
        End Get
    End Property
    ''' <summary>
    ''' "SL" when the account's folders sit under the host's WelvaZo folder.
    ''' </summary>
    Public ReadOnly Property strHostType() As String
        Get
            Return mstrHostType
        End Get
    End Property

    '======================
    'Methods
    '======================
    Public Function LoadAuthenticationSettings() As Boolean
        ' Loads seven registry keys in order, each through LoadRegistryValueWithEncryption with
        ' the current field as the third argument, and trims the value into its field. The first
        ' key that fails stops the load with False. Fields for earlier keys are already replaced;
        ' fields for later keys keep their previous values.
        Try
            Dim lstrValue As String = ""
            If Not LoadRegistryValueWithEncryption("AuthSite", lstrValue, mstrAuthSite, mstrError) Then Return False
            mstrAuthSite = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("AuthAccount", lstrValue, mstrAuthUser, mstrError) Then Return False
            mstrAuthUser = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("AuthPass", lstrValue, mstrAuthPass, mstrError) Then Return False
            mstrAuthPass = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("DACHost", lstrValue, mstrDACHost, mstrError) Then Return False
            mstrDACHost = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("HostAccount", lstrValue, mstrDACUser, mstrError) Then Return False
            mstrDACUser = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("HostPass", lstrValue, mstrDACPass, mstrError) Then Return False
            mstrDACPass = lstrValue.Trim
            If Not LoadRegistryValueWithEncryption("HostType", lstrValue, mstrHostType, mstrError) Then Return False
            mstrHostType = lstrValue.Trim
            Return True
        Catch exServer As Exception
            mstrError = exServer.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes five of the loaded values back; AuthSite and HostType are read by
    ''' LoadAuthenticationSettings but not written here. The first failed write returns False, and
    ''' the keys after it are not written.
    ''' </summary>
    Public Function SaveAuthenticationSettings() As Boolean
        Try
            If Not SetRegistryValueWithEncryption("AuthAccount", mstrAuthUser, mstrError) Then Return False
            If Not SetRegistryValueWithEncryption("AuthPass", mstrAuthPass, mstrError) Then Return False
            If Not SetRegistryValueWithEncryption("DACHost", mstrDACHost, mstrError) Then Return False
            If Not SetRegistryValueWithEncryption("HostAccount", mstrDACUser, mstrError) Then Return False
            If Not SetRegistryValueWithEncryption("HostPass", mstrDACPass, mstrError) Then Return False
            Return True
        Catch exServer As Exception
            mstrError = exServer.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the account's activation file (DEVICES.DAT) that the last authorization left in the
    ''' program's folder.
    ''' </summary>
    Public Function LoadActivationSettings() As Boolean
        ' The same location that CheckSettingsFile downloads to. That method deletes its own copy
        ' after parsing, so this finds a file only if that delete did not happen.
        Dim strLocalFile As String = objSettings.strPath & "\" & "DEVICES.DAT"
        If Not System.IO.File.Exists(strLocalFile) Then
            mstrError = "No activation file."
            Return False
        End If
        ' Parsing only fills the fields; callers judge the result with IsActiveAccount.
        Return LoadSettingsFromFile(strLocalFile)
    End Function

    ''' <summary>
    ''' Signs in to the authorization site with the account and fetches its activation file.
    ''' </summary>
    Public Function IsAuthHost(Optional ByVal pstrAuthUser As String = Nothing, Optional ByVal pstrAuthPass As String = Nothing) As Boolean
        Try
            ' Passing Nothing keeps the stored value, while an empty string replaces it with an
            ' empty one.
            If pstrAuthUser IsNot Nothing Then mstrAuthUser = pstrAuthUser.Trim
            If pstrAuthPass IsNot Nothing Then mstrAuthPass = pstrAuthPass.Trim
            ' The message log starts fresh for each sign-in. ConnectToAuthSite appends its trace
            ' of host, login, mode and port to it.
            mstrMessage = ""
            If Not ConnectToAuthSite() Then
                ' On a failed connection, the message carries the component's LastErrorText plus
                ' any exception text ConnectToAuthSite stored.
                mstrMessage &= "Could not sign in to the authorization site. " & mftp.LastErrorText & mstrError & vbNewLine
                Return False
            End If
            ' The session is closed once the file step has finished, whatever its result; the
            ' disconnect result is not checked.
            Dim blnReturn As Boolean = CheckSettingsFile()
            mftp.Disconnect()
            Return blnReturn
        Catch exServer As Exception
            mstrError = exServer.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The account is active when its activation named a company and has not expired.
    ''' </summary>
    Public Function IsActiveAccount() As Boolean
        ' 0 means no Company line was read or its code converted to 0.
        If mintCompany = 0 Then
            mstrError = "No company is assigned to the account."
            Return False
        End If
        ' Expiry is compared with today's date, so an account that expires today is still active.
        ' mdteExpiredConfirm is not consulted here.
        If mdteExpired < Today Then
            mstrError = "The account expired on " & mstrExpirationDate & "."
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Configures mftp from the auth-site fields, records each setting in mstrMessage, and returns
    ''' the result of Connect. An exception gives False with its text in mstrError.
    ''' </summary>
    Private Function ConnectToAuthSite() As Boolean
        Try
            mftp.Hostname = mstrAuthSite
            ' The login sent to the site is the stored account with the character 8 put in front
            ' of it.
            mftp.Username = "8" & mstrAuthUser
            mftp.Password = mstrAuthPass
            mstrMessage &= "...attempting to connect to: " & mftp.Hostname & " as " & mftp.Username & vbNewLine
            If mblnPassive Then
                mstrMessage &= "...passive mode is on " & vbNewLine
                mftp.Passive = True
                mftp.PassiveUseHostAddr = True
            Else
                mstrMessage &= "...passive mode is off " & vbNewLine
                mftp.Passive = False
                mftp.PassiveUseHostAddr = False
            End If
            mftp.KeepSessionLog = True

            If Val(mstrPort) = 0 Then
                If mblnEnableSSL Then
                    'Implicit SSL port
                    mftp.Port = 990
                Else
                    mftp.Port = 21
                End If
            Else
                ' Only reached for a non-zero port; the string is converted on assignment under
                ' Option Strict Off.
                mftp.Port = mstrPort
            End If
            mstrMessage &= "...on port: " & mftp.Port & vbNewLine

            Try
                ' A timeout that CInt cannot convert is ignored, and the component keeps its
                ' existing value.
                mftp.ConnectTimeout = CInt(Val(mstrCnnTimeout) / 1000)
            Catch exTry As Exception
            End Try

            ' With SSL on, implicit SSL replaces explicit AUTH TLS; both flags are set together so
            ' only one mode is active.
            If mblnEnableSSL Then
                'Implicit SSL
                mftp.AuthTls = False
                mstrMessage &= "...Auth TLS is " & mftp.AuthTls & vbNewLine
                mftp.Ssl = True
                mstrMessage &= "...Implicit SSL is " & mftp.Ssl & vbNewLine
            Else
                'Standard FTP
                mstrMessage &= "...Auth TLS is off " & vbNewLine
                mstrMessage &= "...Implicit SSL is off" & vbNewLine
                mstrMessage &= "...using Standard FTP " & vbNewLine
            End If

            ' Assigning to the function name sets the return value to the component's connect
            ' result.
            ConnectToAuthSite = mftp.Connect

        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = exServer.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Downloads DEVICES.DAT from the session's current remote directory into the program folder
    ''' and parses it with LoadSettingsFromFile. The local copy is then deleted whether or not
    ''' parsing succeeded. A failed download returns False with the component's reason in
    ''' mstrMessage, and nothing is parsed.
    ''' </summary>
    Private Function CheckSettingsFile() As Boolean
        'NOTE: We no longer delete, only replace.
        Try
            Dim blnReturn As Boolean = True
            Dim strRemoteFile As String = "DEVICES.DAT"
            Dim strLocalFile As String = objSettings.strPath & "\" & "DEVICES.DAT"
            blnReturn = mftp.GetFile(strRemoteFile, strLocalFile)
            If blnReturn = False Then
                mstrMessage &= mftp.LastErrorText & vbNewLine
                Return blnReturn
            End If
            'Load settings from file
            blnReturn = LoadSettingsFromFile(strLocalFile)
            ' A parse failure still reaches the delete below, so the downloaded copy is removed in
            ' this case too; the result stays False.
            If blnReturn = False Then
                mstrMessage &= "Could not load settings." & vbNewLine

                Try
                    'Kill file
                    System.IO.File.Delete(strLocalFile)
                Catch exDel As Exception
                    mstrMessage &= "Could not delete file." & vbNewLine
                End Try

                Return blnReturn
            End If
            ' A failed delete only adds a note to the message; the result stays True.
            Try
                'Kill file
                System.IO.File.Delete(strLocalFile)
            Catch exDel As Exception
                mstrMessage &= "Could not delete file." & vbNewLine
            End Try

            Return True

        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = exServer.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads Code:Value lines and sets the matching fields, ignoring unknown codes. Combined values
    ''' are built in file order. The DAC host is built when the ExpirationCode line is read, from
    ''' the codes read before it; the confirm date is built when the UpgradeCode line is read. A
    ''' partner line that comes later does not take part.
    ''' </summary>
    Private Function LoadSettingsFromFile(ByVal pstrPathFile As String) As Boolean
        Try
            Dim objFile As System.IO.StreamReader
            Dim intSlash As Integer
            Dim intFileDistributionCode As Integer = 0 '1 NUMERIC'
            Dim intFileProcessCode As Integer = 0 '1 NUMERIC'
            Dim intFileStatementCode As Integer = 0 '1 NUMERIC'
            Dim intFileExpirationCode As Integer = 0 '1 NUMERIC'
            Dim strLine As String = ""
            Dim intLine As Integer = 0
            Dim strValue As String = ""
            Dim strInstallCode As String = "06"
            Dim strUpgradeCode As String = "01"
            Dim strCode As String = ""
            Dim strCodeValue As String = ""
            Dim intYear As Integer

            objFile = System.IO.File.OpenText(pstrPathFile)
            While objFile.Peek <> -1
                intLine = 0
                strLine = objFile.ReadLine
                Try

                    'Skip blanks
                    If strLine.Trim.Length < 2 Then Continue While

                    ' Blank and one-character lines were skipped above. The first remaining line
                    ' without a colon ends parsing with True, keeping whatever was read so far.
                    intSlash = strLine.IndexOf(":")
                    If intSlash < 0 Then Return True
                    ' Only the text between the first and second colon is the value, so a value
                    ' containing a colon is cut there; values are not trimmed.
                    strCode = strLine.Split(":")(0)
                    strCodeValue = strLine.Split(":")(1)

                    Select Case strCode
                        Case "Company"
                            mstrCompany = strCodeValue
                            ' The numeric company ID comes from the letter-code conversion, not
                            ' from a direct number parse.
                            mintCompany = ConvertToNumber(strCodeValue)
                        Case "Authorization"
                            mstrAuthorization = strCodeValue
                        Case "DistributionCode"
                            mstrDistributionCode = strCodeValue
                            intFileDistributionCode = ConvertToNumber(strCodeValue)
                        Case "ProcessCode"
                            mstrProcessCode = strCodeValue
                            intFileProcessCode = ConvertToNumber(strCodeValue)
                        Case "StatementCode"
                            mstrStatementCode = strCodeValue
                            intFileStatementCode = ConvertToNumber(strCodeValue)
                        ' This line completes the host: the numeric distribution, process,
                        ' statement and expiration codes are joined with dots in that order. A
                        ' code whose line has not been read yet contributes 0.
                        Case "ExpirationCode"
                            mstrExpirationCode = strCodeValue
                            intFileExpirationCode = ConvertToNumber(strCodeValue)
                            'auth website
                            mstrDACHost = intFileDistributionCode.ToString & "." & intFileProcessCode.ToString & "." & intFileStatementCode.ToString & "." & intFileExpirationCode.ToString
                        Case "InstallCode"
                            mstrInstallCode = strCodeValue
                            ' Only the numeric form is used for the confirm date. The default 06
                            ' applies when no InstallCode line came before UpgradeCode.
                            strInstallCode = ConvertToNumber(strCodeValue).ToString()
                        Case "UpgradeCode"
                            mstrUpgradeCode = strCodeValue
                            strUpgradeCode = ConvertToNumber(strCodeValue)
                            intYear = Year(Today) - 2000
                            ' The string passed to FormatDACDateToDate is 1, then intYear, then
                            ' the install and upgrade codes padded to two digits. With intYear 25,
                            ' install 6 and upgrade 1 it is 1250601. The upgrade default 01
                            ' applies only if this line is never reached. Codes over two digits
                            ' are not cut, so the string grows.
                            mdteExpiredConfirm = FormatDACDateToDate("1" & intYear.ToString & strInstallCode.PadLeft(2, CChar("0")) & strUpgradeCode.PadLeft(2, CChar("0")))
                        Case "ExpirationDate"
                            mstrExpirationDate = strCodeValue
                            ' mdteExpired is the date IsActiveAccount compares with today.
                            mdteExpired = FormatDACDateToDate(mstrExpirationDate)
                        Case "WindowsLicense"
                            mstrLicWin = strCodeValue
                        Case "AppleLicense"
                            mstrLicApp = strCodeValue
                    End Select

                Catch ex As Exception
                    ' An exception in any line ends the loop; the file is still closed and the
                    ' method returns True with the fields set so far.
                    Exit While
                End Try
            End While
            objFile.Close()

            Return True
        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = "InternalLoadFromFile-" & exServer.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns a code into a number one character at a time: each character becomes one decimal
    ''' digit, the digits are joined as text, and Val reads the result. A leading 1, 2 or 3 is a
    ''' schema marker: it picks the table for the remaining characters and adds no digit. Any other
    ''' first character uses schema 0 and is converted itself. Characters outside a table give 0. An
    ''' exception gives 0 with its text in mstrError.
    ''' </summary>
    Private Function ConvertToNumber(ByVal pstrCode As String) As Integer
        'PURPOSE: Convert a letter code to its numeric value
        Dim intValue As Integer = 0
        Dim intAscii As Integer = 0
        Dim strValue As String = ""
        Dim strValueConverted As String = ""
        Try

            Dim intCodeChars As Integer = pstrCode.Length
            Dim intLetter As Integer = 0
            Dim intPosition As Integer = 0


            For intLetter = 0 To intCodeChars - 1
                '1,2,3,4,5,6,7,8,9 = As is
                '1,J-R = 1,2,3,4,5,6,7,8,9 letters in Limited Access
                '1,S-Z,0 = 1,2,3,4,5,6,7,8,9 letters in Alu ser
                intAscii = Asc(pstrCode.ToUpper.Substring(intLetter, 1))
                ' The first character is tested as a marker by its distance from the code of the
                ' character 1.
                If intLetter = 0 Then
                    'Determine test schema
                    intPosition = intAscii - 49
                    If intPosition > 2 Then
                        'not a 1,2,3
                        intPosition = 0
                    Else
                        'schema marker only
                        Continue For
                    End If
                End If
                ' Example with the codes as written in the tables: after the marker 2, codes 74
                ' and 82 use table 1 and give digits 1 and 9, so the result is 19.
                Select Case intPosition
                    Case 0                      'reg
                        Select Case intAscii
                            Case 42 : intValue = 0   'do nothing
                            Case 65 : intValue = 1   'reg code is simple


                            Case 66 : intValue = 2
                            Case 67 : intValue = 3
                            Case 68 : intValue = 4
                            Case 69 : intValue = 5
                            Case 70 : intValue = 6
                            Case 71 : intValue = 7
                            Case 72 : intValue = 8
                            Case 73 : intValue = 9
                            Case 74 : intValue = 1
                            Case 75 : intValue = 2
                            Case 76 : intValue = 3
                            Case 77 : intValue = 4
                            Case 78 : intValue = 5
                            Case 79 : intValue = 6
                            Case 80 : intValue = 7
                            Case 81 : intValue = 8
                            Case 82 : intValue = 9
                            Case 83 : intValue = 1
                            Case 84 : intValue = 2
                            Case 85 : intValue = 3
                            Case 86 : intValue = 4
                            Case 87 : intValue = 5
                            Case 88 : intValue = 6
                            Case 89 : intValue = 7
                            Case 90 : intValue = 8
                            Case 48 : intValue = 9
                            Case Else : intValue = 0
                        End Select
                    Case 1   'app
                        Select Case intAscii
                            Case 42 : intValue = 0   'do nothing
                            Case 74 : intValue = 1   'reg code is simple
                            Case 75 : intValue = 2
                            Case 76 : intValue = 3
                            Case 77 : intValue = 4
                            Case 78 : intValue = 5
                            Case 79 : intValue = 6
                            Case 80 : intValue = 7
                            Case 81 : intValue = 8
                            Case 82 : intValue = 9
                            Case Else : intValue = 0
                        End Select
                    Case 2 'win
                        Select Case intAscii
                            Case 42 : intValue = 0   'do nothing
                            Case 83 : intValue = 1   'reg code is simple
                            Case 84 : intValue = 2
                            Case 85 : intValue = 3
                            Case 86 : intValue = 4
                            Case 87 : intValue = 5
                            Case 88 : intValue = 6
                            Case 89 : intValue = 7
                            Case 90 : intValue = 8
                            Case 48 : intValue = 9	'is 0
                            Case Else : intValue = 0
                        End Select
                    Case Else : intValue = 0
                End Select
                ' The first digit starts the text and later digits are appended. After the marker
                ' 1, codes 42 and 66 give the text 02, which Val reads as 2, so a leading 0 digit
                ' is lost.
                If strValueConverted.Length = 0 Then
                    strValueConverted = intValue.ToString
                    strValue = strValueConverted
                Else
                    strValue = strValueConverted & intValue.ToString
                    strValueConverted = strValue.ToString
                End If
            Next

            ' Val reads the joined digits as a Double, which the Integer return type converts.
            Return Val(strValue)

        Catch exServer As Exception
            'GENERAL ERROR
            mstrError = exServer.Message
            Return 0
        End Try
    End Function

End Class
