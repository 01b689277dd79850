''' <summary>
''' Works a remote account's folder tree over FTP through one shared Chilkat.Ftp2 instance. The tree
''' is a base folder, the account folder under it, and its DEVICES, IN, OUT, COPY and DACOFF
''' subfolders, mirrored locally under mstrLocalPath. Most public operations run one fresh session:
''' unlock the component, connect, run one private step, then disconnect. That step changes
''' directory relative to where the login lands and lists, transfers or deletes files. The settings
''' test, device check, file and order lists, order transfers and UploadFile connect with this
''' instance's strDACHost, strDACUser and strDACPass; the user, order, INI and publish operations
''' connect with the host login held by objSettings.objAuthServer. Progress accumulates in
''' strMessage, the component's LastErrorText in strMessageDetail, and failure text in strError;
''' listings land in DataTables held on the instance or passed in by the caller.
''' </summary>
Public Class clsSLROHostServer
    ''' <summary>
    ''' Section codes that InternalLoadCustomINIFile stores in each row's Group column. A header is
    ''' recognized only by its first two characters: [H gives Host 1, [C Device 2, [M Mode 3, [L
    ''' Library 4, [S Sheets 5 and [V Versions 6. inteINIInvalid 0 is the state before any header;
    ''' data lines are skipped in that state.
    ''' </summary>
    Public Enum genuINIGroup
        inteINIInvalid = 0
        inteINIHost = 1
        inteINIDevice = 2
        inteINIMode = 3
        inteINILibrary = 4
        inteINISheets = 5
        inteINIVersions = 6
    End Enum
#Region "Variables - class top"

    Dim mstrFTPMethod As String = "SELTAVO's FTP2 Control"
    ''' <summary>
    ''' Passed to mftp.UnlockComponent at the start of every connecting operation. When that returns
    ''' False, the operation stops with the invalid-license message and the component's
    ''' LastErrorText in strMessageDetail.
    ''' </summary>
    Dim mstrFTPLicense As String = "YOUR-FTP-UNLOCK-CODE"

    ''' <summary>
    ''' One component instance serves every operation, and its remote current directory carries over
    ''' between calls within a session. Each private step therefore assumes a fresh login and
    ''' navigates relative to it. Operations recreate the instance if it has been set to Nothing.
    ''' </summary>
    Dim mftp As New Chilkat.Ftp2

    ''' <summary>
    ''' Taken from objSettings.strPath when the instance is built. LoadCustomINIFile downloads a
    ''' custom INI file into this folder and deletes it after parsing.
    ''' </summary>
    Private mstrPath As String = objSettings.strPath
    Private mstrOutput As String = ""
    ''' <summary>
    ''' Failure text of the last operation. Operations clear it at their start. Private steps write
    ''' exception text here, and public wrappers copy in the message of the exception they throw to
    ''' their own Catch.
    ''' </summary>
    Private mstrError As String = ""
    ''' <summary>
    ''' Progress log of the current operation, built by appending. Most public operations clear it
    ''' first, and each step adds lines, including the component's LastErrorText when a directory
    ''' change or transfer fails.
    ''' </summary>
    Private mstrMessage As String = ""
    ''' <summary>
    ''' Usually holds the component's LastErrorText after the last step; several steps also append
    ''' the listing pattern and counts.
    ''' </summary>
    Private mstrMessageDetail As String = ""
    'dac host info
    Private mstrDACHost As String = "203.0.113.10"
    ''' <summary>
    ''' Base folder that the DAC-site steps change into first; InternalGetDATFile restores the
    ''' default when it has been set blank. The user, order, INI and publish steps write the folder
    ''' name as a literal instead of reading this field.
    ''' </summary>
    Private mstrDACFolder As String = "WelvaZo"
    ''' <summary>
    ''' Account name on the host. It is the login for the DAC-site connection and the account folder
    ''' most steps change into under the base folder. ConnectToHostSite also requires it to be
    ''' non-blank.
    ''' </summary>
    Private mstrDACUser As String = ""
    ''' <summary>
    ''' Password for the DAC-site login; canConnectToHost only requires a non-blank value.
    ''' </summary>
    Private mstrDACPass As String = ""
    ''' <summary>
    ''' Passive mode is on by default here, and nothing in the class changes it. The connect
    ''' routines copy it into both Passive and PassiveUseHostAddr.
    ''' </summary>
    Private mblnPassive As Boolean = True
    ''' <summary>
    ''' Any text that Val reads as 0 means pick the default port: 990 with SSL, 21 without. Nothing
    ''' in the class assigns this field or the SSL flag, so connections use port 21.
    ''' </summary>
    Private mstrPort As String = "0"
    ''' <summary>
    ''' Implicit SSL switch for the connect routines; nothing in the class sets it, so they take the
    ''' plain-FTP branch.
    ''' </summary>
    Private mblnEnableSSL As Boolean = False
    ''' <summary>
    ''' The connect routines divide this by 1000 before setting ConnectTimeout, so 10000 becomes 10.
    ''' </summary>
    Private mstrCnnTimeout As String = "10000"
    ''' <summary>
    ''' Root of the local mirror, copied from objSettings.strLocalPath at construction. DAT
    ''' downloads go to its DEVICES subfolder, order downloads to IN, and LoadLocalFiles reads
    ''' FilesToImport.
    ''' </summary>
    Private mstrLocalPath As String = objSettings.strLocalPath
    ''' <summary>
    ''' Mode, number and device are joined into the per-device file names. With the defaults S, 999
    ''' and A, strRemoteDATFile is S999A.DAT and strRemoteINIFile is S999A.INI. IsAccountActive
    ''' checks the form of all three before using them.
    ''' </summary>
    Private mstrMode As String = "S"
    Private mstrNumber As String = "999"
    Private mstrDevice As String = "A"
    ''' <summary>
    ''' Fixed name that InternalGetCustomINIFile fetches from the base folder's DEVICES subfolder
    ''' into the local DEVICES folder.
    ''' </summary>
    Private mstrCustomINIFile As String = "Salesrep.INI"


#End Region

#Region "TEST HOST CONNECTION"

#Region "Properties & Methods"
    Public ReadOnly Property strPath() As String
        Get
            Return mstrPath
        End Get
    End Property
    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal pstrError As String)
            mstrError = pstrError
        End Set
    End Property
    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal pstrMessage As String)
            mstrMessage = pstrMessage
        End Set
    End Property
    Public Property strMessageDetail() As String
        Get
            Return mstrMessageDetail
        End Get
        Set(ByVal pstrMessageDetail As String)
            mstrMessageDetail = pstrMessageDetail
        End Set
    End Property
    ''' <summary>
    ''' Host used for the DAC-site connection. Setting it directly bypasses LoadHostSettings; the
    ''' sentinel check happens only at connect time.
    ''' </summary>
    Public Property strDACHost() As String
        Get
            Return mstrDACHost
        End Get
        Set(ByVal pstr As String)
            mstrDACHost = pstr
        End Set
    End Property
    Public Property strDACUser() As String
        Get
            Return mstrDACUser
        End Get
        Set(ByVal pstr As String)
            mstrDACUser = pstr
        End Set
    End Property
    Public Property strDACPass() As String
        Get
            Return mstrDACPass
        End Get
        Set(ByVal pstr As String)
            mstrDACPass = pstr
        End Set
    End Property
    Public Property strDACFolder() As String
        Get
            Return mstrDACFolder
        End Get
        Set(ByVal pstr As String)
            mstrDACFolder = pstr
        End Set
    End Property
    ''' <summary>
    ''' Builds a backslash-separated path from folder and account: with folder WelvaZo and user
    ''' AB1234 it returns \WelvaZo\AB1234\.
    ''' </summary>
    Public ReadOnly Property strDACHostFolder() As String
        Get
            Return "\" _
                                & Me.strDACFolder _
                                & "\" _
                                & Me.strDACUser _
                                & "\"
        End Get
    End Property
    ''' <summary>
    ''' Reads host, account and password from the registry through LoadRegistryValueWithEncryption,
    ''' passing the current field as the third argument. Unlike the authorization class, a failed
    ''' key does not stop the load: that field is set blank and the next key is still read. The
    ''' method returns True unless an exception is thrown.
    ''' </summary>
    Public Function LoadHostSettings() As Boolean
        Dim lstrValue As String
        Try

            lstrValue = ""

            lstrValue = ""
            If LoadRegistryValueWithEncryption("DACHost", lstrValue, mstrDACHost, mstrError) = True Then
                mstrDACHost = lstrValue.Trim
            Else
                mstrDACHost = ""
            End If


            lstrValue = ""
            If LoadRegistryValueWithEncryption("HostAccount", lstrValue, mstrDACUser, mstrError) = True Then
                mstrDACUser = lstrValue.Trim
            Else
                mstrDACUser = ""
            End If


            lstrValue = ""
            If LoadRegistryValueWithEncryption("HostPass", lstrValue, mstrDACPass, mstrError) = True Then
                mstrDACPass = lstrValue.Trim
            Else
                mstrDACPass = ""
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Tests the stored host, account and password by delegating to the three-argument overload.
    ''' </summary>
    Public Function canConnectToHost() As Boolean
        Try

            Return canConnectToHost(Me.strDACHost, Me.strDACUser, Me.strDACPass)

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Validates the three arguments, unlocks the component, connects and disconnects again; it
    ''' returns True only if every step succeeds. The arguments are only validated:
    ''' InternalConnectToDACSite connects with strDACHost, strDACUser and strDACPass, so those
    ''' stored values are what reaches the server. Every failure is thrown inside the method and
    ''' lands in strError through its own Catch.
    ''' </summary>
    Public Function canConnectToHost(ByVal pstrHost As String, ByVal pstrUser As String, ByVal pstrPass As String) As Boolean
        Dim lstrValue As String

        Try

            ' All three outputs start empty, so the message log reflects this test alone.
            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""
            ' Each validator returns False with its reason in lstrValue. Throwing that reason
            ' sends it to the Catch below and into strError, so a bad argument stops the test
            ' before any network activity.
            If InternalValidateDACHost(pstrHost, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            lstrValue = ""
            If InternalValidateDACUser(pstrUser, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            lstrValue = ""
            If InternalValidateDACPass(pstrPass, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            ' The field is created with the instance; this only recreates it after something has
            ' set it to Nothing.
            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            ' The component must be unlocked before it can connect. On failure the component's own
            ' reason goes to strMessageDetail and the message is thrown.
            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            ' On return, mstrMessage holds the connect routine's trace of host, mode, port and SSL
            ' lines ahead of the result line added here.
            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            ' A failed disconnect also fails the test, even though the connection itself worked.
            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rejects a blank host and any host shorter than 8 characters after trimming; a 7-character
    ''' name fails with the length message.
    ''' </summary>
    Private Function InternalValidateDACHost(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""

            If pstr.Trim.Length = 0 Then
                Throw New Exception("Host cannot be blank.")
            End If
            If pstr.Trim.Length < 8 Then
                Throw New Exception("Invalid host length.")
            End If

            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Requires the trimmed account name to be exactly 6 characters. Blank fails with its own
    ''' message; 5 or 7 characters fail with the length message.
    ''' </summary>
    Private Function InternalValidateDACUser(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""

            If pstr.Trim.Length = 0 Then
                Throw New Exception("User cannot be blank.")
            End If
            If pstr.Trim.Length <> 6 Then
                Throw New Exception("Invalid user length.")
            End If

            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only a blank or all-space password is rejected; any other value passes.
    ''' </summary>
    Private Function InternalValidateDACPass(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""

            If pstr.Trim.Length = 0 Then
                Throw New Exception("Password cannot be blank.")
            End If

            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns an exception during unlock into False with its text in strError; otherwise the unlock
    ''' result is returned as is.
    ''' </summary>
    Private Function InternalUnlockComponent() As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = mftp.UnlockComponent(mstrFTPLicense)

            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Configures mftp from the instance's host, account, password and connection fields, logs each
    ''' choice to mstrMessage, and returns the result of Connect. The unassigned sentinel host
    ''' returns False before the component is touched, and callers report that as a failed
    ''' connection.
    ''' </summary>
    Private Function InternalConnectToDACSite() As Boolean
        Try

            ' The same sentinel that the authorization class shows as not assigned.
            If mstrDACHost = "0.0.0.0" Then
                Return False
            End If

            mftp.Hostname = strDACHost
            mftp.Username = strDACUser
            mftp.Password = strDACPass
            mstrMessage = mstrMessage & "...attempting to connect to: " & mftp.Hostname _
                            & " as " & mftp.Username & vbNewLine

            ' PassiveUseHostAddr follows the passive flag: in passive mode the data connection
            ' goes to the control connection's host address instead of the address in the server's
            ' passive reply.
            If mblnPassive = True Then
                mstrMessage = mstrMessage & "...passive mode is on " & vbNewLine
                mftp.Passive = True
                mftp.PassiveUseHostAddr = True
            Else
                mstrMessage = mstrMessage & "...passive mode is off " & vbNewLine
                mftp.Passive = False
                mftp.PassiveUseHostAddr = False
            End If
            mftp.KeepSessionLog = True

            ' Val returns 0 for "0", blank or non-numeric text, so any of these selects the
            ' default port: 990 with implicit SSL, 21 otherwise.
            If Val(mstrPort) = 0 Then
                If mblnEnableSSL = True Then
                    mftp.Port = 990
                Else
                    mftp.Port = 21
                End If
            Else
                ' Text with a non-zero Val that is not a whole number, such as 21x, makes CInt
                ' throw; the outer Catch turns that into False with the message in strError.
                mftp.Port = CInt(mstrPort)
            End If
            mstrMessage = mstrMessage _
                            & "...on port: " & mftp.Port & vbNewLine

            Try
                ' 10000 / 1000 gives 10. A value CInt cannot convert is ignored by the empty
                ' Catch, and the component keeps its existing timeout.
                mftp.ConnectTimeout = CInt(Val(mstrCnnTimeout) / 1000)

            Catch ex As Exception

            End Try

            ' SSL here means implicit SSL on connect with explicit AUTH TLS turned off; both flags
            ' are set together so only one mode is active.
            If mblnEnableSSL = True Then
                'no explicit TLS
                mftp.AuthTls = False
                mstrMessage = mstrMessage _
                            & "...Auth TLS is " & mftp.AuthTls & vbNewLine
                'use FTP over SSL
                mftp.Ssl = True
                mstrMessage = mstrMessage _
                            & "...Implicit SSL is " & mftp.Ssl & vbNewLine
            Else
                mstrMessage = mstrMessage _
                            & "...Auth TLS is off " & vbNewLine
                mstrMessage = mstrMessage _
                            & "...Implicit SSL is off" & vbNewLine
                mstrMessage = mstrMessage _
                            & "...using Standard FTP " & vbNewLine
            End If


            ' The callers copy the component's LastErrorText to explain a False result.
            Return mftp.Connect

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the component's disconnect result, or False with the exception text in strError.
    ''' </summary>
    Private Function InternalDisconnectFromHost() As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = mftp.Disconnect

            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    Public Property strMode() As String
        Get
            Return mstrMode
        End Get
        Set(ByVal pstr As String)
            mstrMode = pstr
        End Set
    End Property
    Public Property strNumber() As String
        Get
            Return mstrNumber
        End Get
        Set(ByVal pstr As String)
            mstrNumber = pstr
        End Set
    End Property
    Public Property strDevice() As String
        Get
            Return mstrDevice
        End Get
        Set(ByVal pstr As String)
            mstrDevice = pstr
        End Set
    End Property
    ''' <summary>
    ''' Remote and local name of the device's DAT file, built with no separators: C, 12 and B give
    ''' C12B.DAT.
    ''' </summary>
    Public ReadOnly Property strRemoteDATFile() As String
        Get
            Return Me.strMode & Me.strNumber & Me.strDevice & ".DAT"
        End Get
    End Property

    ''' <summary>
    ''' Same base name as strRemoteDATFile, with the .INI extension.
    ''' </summary>
    Public ReadOnly Property strRemoteINIFile() As String
        Get
            Return Me.strMode & Me.strNumber & Me.strDevice & ".INI"
        End Get
    End Property
    ''' <summary>
    ''' Checks that the device named by strMode, strNumber and strDevice has a DAT file on the host.
    ''' It validates the three parts, unlocks, connects with the stored settings, downloads the file
    ''' into the local DEVICES folder, and disconnects. True means every step succeeded; any failure
    ''' is thrown inside and ends in strError.
    ''' </summary>
    Public Function IsAccountActive() As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""
            ' Validation runs before any network work, so a bad mode, number or device fails
            ' without connecting.
            If InternalValidateMode(mstrMode, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            lstrValue = ""
            If InternalValidateNumber(mstrNumber, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            lstrValue = ""
            If InternalValidateDevice(mstrDevice, lstrValue) = False Then
                Throw New Exception(lstrValue)
            End If

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            ' The download is the actual check. A missing DAT file or a folder that cannot be
            ' entered on the way makes the account count as inactive.
            If InternalGetDATFile() Then
                mstrMessage = mstrMessage & "Settings Validated." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to validate settings." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                ' Disconnects before throwing, so a failed check does not leave the session open;
                ' the disconnect result is ignored here.
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Accepts only a one-character mode of C or S; blank, longer and other values each get their
    ''' own message.
    ''' </summary>
    Private Function InternalValidateMode(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""
            If pstr.Trim.Length = 0 Then
                Throw New Exception("Mode cannot be blank.")
            End If
            If pstr.Trim.Length <> 1 Then
                Throw New Exception("Invalid mode length.")
            End If

            ' The length checks above use the trimmed value, but this comparison uses the value as
            ' given.
            Select Case pstr
                Case "C", "S"
                Case Else
                    Throw New Exception("Invalid mode " & pstr)
            End Select

            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Accepts any non-blank number of at most 6 characters after trimming; digits are not
    ''' required.
    ''' </summary>
    Private Function InternalValidateNumber(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""
            If pstr.Trim.Length = 0 Then
                Throw New Exception("Number cannot be blank.")
            End If
            If pstr.Trim.Length > 6 Then
                Throw New Exception("Invalid number length.")
            End If

            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Accepts any single non-space character as the device.
    ''' </summary>
    Private Function InternalValidateDevice(ByVal pstr As String, ByRef pstrError As String) As Boolean
        Try

            pstrError = ""
            If pstr.Trim.Length = 0 Then
                Throw New Exception("Device cannot be blank.")
            End If
            If pstr.Trim.Length <> 1 Then
                Throw New Exception("Invalid device length.")
            End If
            Return True

        Catch ex As Exception
            pstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Downloads the device's DAT file from base folder \ account \ DEVICES into DEVICES under the
    ''' local path, keeping the remote name. Each directory change is relative to the current one,
    ''' so this step expects a session that has just logged in.
    ''' </summary>
    Private Function InternalGetDATFile() As Boolean
        Dim lstrLocalFile As String
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True
            lstrLocalFile = Me.mstrLocalPath & "\DEVICES\" & Me.strRemoteDATFile

            ' A blank folder setting falls back to the default before the first change, and the
            ' field keeps that default afterwards.
            If mstrDACFolder.Trim.Length = 0 Then
                mstrDACFolder = "WelvaZo"
            End If
            ' Each failed change appends the component's reason to mstrMessage and returns False
            ' at once, so the download is never tried in the wrong folder.
            lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.ChangeRemoteDir(Me.strDACUser)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            ' A failed download leaves its reason in mstrMessage and returns False.
            lblnSuccess = mftp.GetFile(Me.strRemoteDATFile, lstrLocalFile)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
            End If


            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Downloads the fixed custom INI file from base folder \ DEVICES, without the account folder,
    ''' into the local DEVICES folder. It assumes a fresh session and stops at the first failed
    ''' step, appending the component's reason.
    ''' </summary>
    Private Function InternalGetCustomINIFile() As Boolean
        Dim lstrLocalFile As String
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True
            lstrLocalFile = Me.mstrLocalPath & "\DEVICES\" & Me.mstrCustomINIFile

            lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.GetFile(Me.mstrCustomINIFile, lstrLocalFile)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
            End If


            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same path as InternalGetCustomINIFile, base folder \ DEVICES without the account folder, but
    ''' fetches the device's own INI file named by strRemoteINIFile.
    ''' </summary>
    Private Function InternalGetRemoteINIFile() As Boolean
        Dim lstrLocalFile As String
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True
            lstrLocalFile = Me.mstrLocalPath & "\DEVICES\" & Me.strRemoteINIFile

            lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.GetFile(Me.strRemoteINIFile, lstrLocalFile)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
            End If


            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "Test Host Connection"

#Region "Properties & Methods - FILES"
    ''' <summary>
    ''' Count of non-directory entries seen by the last InternalLoadFilesTable, including entries
    ''' not added to the table; intFiles returns it.
    ''' </summary>
    Private mintFileCount As Integer = 0
    ''' <summary>
    ''' Rebuilt by each LoadFiles. The File, Modified and Time columns exist only after at least one
    ''' file was listed.
    ''' </summary>
    Private mdtFiles As DataTable
    ''' <summary>
    ''' Latest modification date among the listed files, but never earlier than seven days before
    ''' today.
    ''' </summary>
    Private mdteLastUpload As Date
    ''' <summary>
    ''' Earliest modification date among the listed files, but never later than today.
    ''' </summary>
    Private mdteFirstUpload As Date
    Public ReadOnly Property dtFiles() As DataTable
        Get
            Return mdtFiles
        End Get
    End Property
    Public ReadOnly Property dteLastUpload() As Date
        Get
            Return mdteLastUpload
        End Get
    End Property
    Public ReadOnly Property dteFirstUpload() As Date
        Get
            Return mdteFirstUpload
        End Get
    End Property
    ''' <summary>
    ''' Lists the account's OUT folder on the DAC site into dtFiles, setting the upload dates and
    ''' file count, in one session: unlock, connect, list, disconnect.
    ''' </summary>
    Public Function LoadFiles() As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""

            ' The previous table is dropped and a new empty one made, so a failed call leaves
            ' dtFiles empty rather than holding the old listing.
            If Not mdtFiles Is Nothing Then
                mdtFiles = Nothing
            End If
            mdtFiles = New DataTable

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalLoadFilesTable() Then
                mstrMessage = mstrMessage & "files loaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to load files." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                ' Disconnects before throwing, so a failed listing does not leave the session
                ' open.
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills mdtFiles from the listing of base folder \ account \ OUT and derives the upload date
    ''' range. Entries are walked by index and directories are skipped. Every other entry is counted
    ''' and feeds the dates, but only names containing .DAT or .PRC become rows.
    ''' </summary>
    Private Function InternalLoadFilesTable() As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowFile As DataRow
        Dim llngFileCount As Long
        Dim lintFileCount As Long

        Try

            lblnSuccess = True

            ' The range starts at seven days ago and today, so each file can only push LastUpload
            ' later and FirstUpload earlier; with no files both keep these starting values.
            mdteLastUpload = DateAdd(DateInterval.Day, -7, Today)
            mdteFirstUpload = Now.Date

            ' Reset first, so a failed or empty listing reports 0 files.
            mintFileCount = 0

            ' Only an exception stops here: a False result from either change is overwritten. The
            ' change into OUT below, relative to wherever the session now is, decides whether
            ' listing goes ahead.
            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            ' A False result is the step's failure; LoadFiles then reports it and disconnects.
            lblnSuccess = mftp.ChangeRemoteDir("OUT")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading DAT files..." & vbNewLine
            mftp.ListPattern = "*.*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            ' Reading the count fetches the listing for the pattern set above. A negative count is
            ' treated as a listing failure that still returns True, with the reason in
            ' strMessageDetail and the table left empty.
            llngFileCount = mftp.NumFilesAndDirs
            If llngFileCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngFileCount > 0 Then
                    lintFileCount = 0
                    For llngCount = 0 To llngFileCount - 1

                        ' Directory entries are skipped entirely and are not counted.
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintFileCount = lintFileCount + 1
                            ' The row is created before the name is checked; rows for other names
                            ' are simply never added.
                            lrowFile = mdtFiles.NewRow
                            'File,Modified,Time
                            If mdtFiles.Columns.Count = 0 Then
                                mdtFiles.Columns.Add("File")
                                mdtFiles.Columns.Add("Modified")
                                mdtFiles.Columns.Add("Time")
                            End If
                            lrowFile("File") = mftp.GetFilename(llngCount)
                            lrowFile("Modified") = mftp.GetLastModifiedTime(llngCount).ToShortDateString
                            lrowFile("Time") = mftp.GetLastModifiedTime(llngCount).ToShortTimeString
                            ' IndexOf > 0 needs at least one character before the extension text
                            ' and is case-sensitive. A1.DAT and X.DAT.OLD are added; x.dat and a
                            ' bare .DAT are not.
                            If lrowFile("File").ToString.IndexOf(".DAT") > 0 Then
                                mdtFiles.Rows.Add(lrowFile)
                            ElseIf lrowFile("File").ToString.IndexOf(".PRC") > 0 Then
                                mdtFiles.Rows.Add(lrowFile)
                            End If
                            ' Runs for every file, not only the rows added. Example: files dated
                            ' three and ten days ago give LastUpload three days ago and
                            ' FirstUpload ten days ago. A single file from twenty days ago leaves
                            ' LastUpload at the seven-day floor and sets FirstUpload twenty days
                            ' back.
                            If mdteLastUpload < mftp.GetLastModifiedTime(llngCount).ToShortDateString Then
                                mdteLastUpload = mftp.GetLastModifiedTime(llngCount).Date
                            End If
                            If mdteFirstUpload > mftp.GetLastModifiedTime(llngCount).Date Then
                                mdteFirstUpload = mftp.GetLastModifiedTime(llngCount).Date
                            End If
                        End If
                    Next
                    ' The total reported is every non-directory entry, which can exceed the rows
                    ' in dtFiles.
                    mstrMessageDetail = mstrMessageDetail & "Total number of files = " & lintFileCount & vbNewLine
                    mintFileCount = lintFileCount
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the count from the last file listing as an Object; it is 0 before any LoadFiles.
    ''' </summary>
    Public Function intFiles()
        Try

            Return mintFileCount

        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function
#End Region

#Region "Properties & Methods - ORDERS"

    ''' <summary>
    ''' Number of files found in IN by the last listing that succeeded; a failed listing leaves the
    ''' previous value.
    ''' </summary>
    Private mintOrderCount As Integer = 0
    ''' <summary>
    ''' Rebuilt by each LoadOrders. The Order, Created, Modified and Time columns exist only after
    ''' at least one file was listed.
    ''' </summary>
    Private mdtOrders As DataTable
    Public ReadOnly Property dtOrders() As DataTable
        Get
            Return mdtOrders
        End Get
    End Property

    ''' <summary>
    ''' Lists the account's IN folder on the DAC site into dtOrders in one session, following the
    ''' same unlock, connect, list, disconnect pattern as LoadFiles.
    ''' </summary>
    Public Function LoadOrders() As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""

            If Not mdtOrders Is Nothing Then
                mdtOrders = Nothing
            End If
            mdtOrders = New DataTable

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalLoadOrdersTable() Then
                mstrMessage = mstrMessage & "Settings Validated." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to validate settings." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills mdtOrders with every non-directory entry of base folder \ account \ IN, with creation
    ''' and modification dates as short date and time strings.
    ''' </summary>
    Private Function InternalLoadOrdersTable() As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowOrder As DataRow
        Dim llngOrderCount As Long
        Dim lintOrderCount As Long

        Try

            lblnSuccess = True

            ' As in the file listing, the first two change results are overwritten and only an
            ' exception stops here; the IN change decides.
            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            lblnSuccess = mftp.ChangeRemoteDir("IN")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading order files..." & vbNewLine
            mftp.ListPattern = "*.*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            llngOrderCount = mftp.NumFilesAndDirs
            ' A negative count is taken as a failed listing but still returns True with an empty
            ' table, and mintOrderCount keeps its old value.
            If llngOrderCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngOrderCount > 0 Then
                    lintOrderCount = 0
                    For llngCount = 0 To llngOrderCount - 1
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintOrderCount = lintOrderCount + 1
                            lrowOrder = mdtOrders.NewRow
                            If mdtOrders.Columns.Count = 0 Then
                                mdtOrders.Columns.Add("Order")
                                mdtOrders.Columns.Add("Created")
                                mdtOrders.Columns.Add("Modified")
                                mdtOrders.Columns.Add("Time")
                            End If
                            lrowOrder("Order") = mftp.GetFilename(llngCount)
                            lrowOrder("Created") = mftp.GetCreateTime(llngCount).ToShortDateString
                            lrowOrder("Modified") = mftp.GetLastModifiedTime(llngCount).ToShortDateString
                            lrowOrder("Time") = mftp.GetLastModifiedTime(llngCount).ToShortTimeString
                            mdtOrders.Rows.Add(lrowOrder)
                        End If
                    Next
                    mstrMessageDetail = mstrMessageDetail & "Total number of orders = " & lintOrderCount & vbNewLine
                End If
                ' Set for any non-negative count; with zero entries it becomes 0, because the
                ' counter starts at its default.
                mintOrderCount = lintOrderCount
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Count of IN files from the last LoadOrders, as an Object.
    ''' </summary>
    Public Function intUnprocessedOrders()
        Try

            Return mintOrderCount

        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Deletes every file in the account's IN folder in one session. Unlike the list operations, a
    ''' failed delete step does not throw: the session is still disconnected and a failed disconnect
    ''' is only noted. The return value is whether the delete step succeeded.
    ''' </summary>
    Public Function DeleteAllOrders() As Boolean
        Dim lstrValue As String
        Dim lblnDeleted As Boolean

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lblnDeleted = False
            lstrValue = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalDeleteAllOrders() Then
                mstrMessage = mstrMessage & "orders deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnDeleted = True
            Else
                mstrMessage = mstrMessage & "Failed to delete orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            End If

            Return lblnDeleted

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to base folder \ account \ IN and removes all files there with one DeleteMatching
    ''' call.
    ''' </summary>
    Private Function InternalDeleteAllOrders() As Boolean
        Dim lblnSuccess As Boolean
        Dim lintDeletedFiles As Integer

        Try

            lblnSuccess = True

            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            lblnSuccess = mftp.ChangeRemoteDir("IN")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "deleting order files..." & vbNewLine
            mftp.ListPattern = "*.*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            ' ListPattern is set only so it appears in strMessageDetail; DeleteMatching takes its
            ' own pattern.
            lintDeletedFiles = mftp.DeleteMatching("*.*")
            ' Any non-negative count is success, so an empty IN folder with 0 deleted succeeds;
            ' only a negative result fails.
            lblnSuccess = (lintDeletedFiles >= 0)
            If lblnSuccess = True Then
                mstrMessage = mstrMessage _
                                & "Deleted Orders!" & vbNewLine
                mstrMessageDetail = mstrMessageDetail _
                                & "...deleted orders: " & lintDeletedFiles.ToString & vbNewLine
            Else
                mstrMessage = mstrMessage _
                                & "Could NOT Delete Orders!" & vbNewLine
                mstrMessageDetail = mstrMessageDetail _
                                & "*** Problem deleting orders- delete manually: " & lintDeletedFiles.ToString & vbNewLine
                ' Thrown to the Catch below, so strError holds the message and the step returns
                ' False.
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes one named file from the account's IN folder in one session. Like DeleteAllOrders, it
    ''' always attempts the disconnect and returns whether the delete itself succeeded.
    ''' </summary>
    Public Function DeleteOrder(ByVal pstrFilename As String) As Boolean
        Dim lstrValue As String
        Dim lblnDeleted As Boolean

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lblnDeleted = False
            lstrValue = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalDeleteOrder(pstrFilename) Then
                mstrMessage = mstrMessage & "orders deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnDeleted = True
            Else
                mstrMessage = mstrMessage & "Failed to delete orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            End If

            Return lblnDeleted

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to base folder \ account \ IN and deletes pstrFilename there; a False result from
    ''' DeleteRemoteFile is thrown and returned as False.
    ''' </summary>
    Private Function InternalDeleteOrder(ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean
        Dim lblnDeletedFiles As Boolean

        Try

            lblnSuccess = True

            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            lblnSuccess = mftp.ChangeRemoteDir("IN")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "delete order file..." & vbNewLine
            ' Set only for the trace in strMessageDetail.
            mftp.ListPattern = pstrFilename
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            lblnDeletedFiles = False
            lblnDeletedFiles = mftp.DeleteRemoteFile(pstrFilename)
            If lblnDeletedFiles = True Then
                mstrMessage = mstrMessage _
                                & "Deleted Order!" & vbNewLine
                mstrMessageDetail = mstrMessageDetail _
                                & "...deleted order: " & vbNewLine
            Else
                mstrMessage = mstrMessage _
                                & "Could NOT Delete Order!" & vbNewLine
                mstrMessageDetail = mstrMessageDetail _
                                & "*** Problem delete order- delete manually: " & vbNewLine
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Count of files fetched by the last DownloadAllOrders or DownloadMisplacedOrders, holding
    ''' exactly what MGetFiles returned.
    ''' </summary>
    Private mintFilesDownloaded As Integer = 0
    Public ReadOnly Property intFilesDownloaded() As Integer
        Get
            Return mintFilesDownloaded
        End Get
    End Property
    ''' <summary>
    ''' Copies every file in the account's IN folder into the local IN folder in one session; a
    ''' failed copy step disconnects before the exception is thrown.
    ''' </summary>
    Public Function DownloadAllOrders() As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalDownloadAllOrders() Then
                mstrMessage = mstrMessage & "orders downloaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to dowload orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to base folder \ account \ IN and fetches all files there into mstrLocalPath\IN with
    ''' MGetFiles.
    ''' </summary>
    Private Function InternalDownloadAllOrders() As Boolean
        Dim lintCount As Integer
        Dim lblnSuccess As Boolean
        Dim lstrLocalPath As String

        Try

            lblnSuccess = True

            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            lblnSuccess = mftp.ChangeRemoteDir("IN")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading order files..." & vbNewLine
            mftp.ListPattern = "*.*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            lstrLocalPath = Me.mstrLocalPath & "\IN"
            ' The returned count goes straight into mintFilesDownloaded, and the step returns True
            ' whatever it is; only an exception fails the step. Nothing on the host is deleted
            ' here.
            lintCount = mftp.MGetFiles("*.*", lstrLocalPath)

            mintFilesDownloaded = lintCount
            If lintCount > 0 Then
                mstrMessageDetail = mstrMessageDetail & "...downloaded files: " & lintCount.ToString & vbNewLine
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fetches order files that sit directly in the account folder instead of IN, into the same
    ''' local IN folder, in one session.
    ''' </summary>
    Public Function DownloadMisplacedOrders() As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalDownloadMisplacedOrders() Then
                mstrMessage = mstrMessage & "orders downloaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to dowload orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stays in base folder \ account and runs MGetFiles nine times, with patterns *.1* through
    ''' *.9*, summing the counts into mintFilesDownloaded. A name such as ORD.123 is fetched by
    ''' *.1*; extensions starting with 0 or a letter match none of the patterns.
    ''' </summary>
    Private Function InternalDownloadMisplacedOrders() As Boolean
        Dim lintCount As Integer
        Dim lblnSuccess As Boolean
        Dim lstrLocalPath As String

        Try

            lblnSuccess = True

            Try
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            mstrMessage = mstrMessage & "Downloading missing files..." & vbNewLine
            ' Trace only; each pattern is passed to MGetFiles directly.
            mftp.ListPattern = "*.1*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine
            lstrLocalPath = Me.mstrLocalPath & "\IN"
            lintCount = mftp.MGetFiles("*.1*", lstrLocalPath)
            mintFilesDownloaded = lintCount
            lintCount = mftp.MGetFiles("*.2*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.3*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.4*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.5*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.6*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.7*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.8*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount
            lintCount = mftp.MGetFiles("*.9*", lstrLocalPath)
            mintFilesDownloaded = mintFilesDownloaded + lintCount

            If mintFilesDownloaded > 0 Then
                mstrMessageDetail = mstrMessageDetail & "...downloaded missing files: " & mintFilesDownloaded.ToString & vbNewLine
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uploads one local file into a caller-named subfolder of the account folder on the DAC site,
    ''' in one session; a failed upload step disconnects before the exception is thrown.
    ''' </summary>
    Public Function UploadFile(ByVal pstrRemoteFolder As String, ByVal pstrLocalPathFile As String, ByVal pstrRemoteFile As String) As Boolean
        Dim lstrValue As String

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrValue = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If InternalUnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalConnectToDACSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If InternalUploadFile(pstrRemoteFolder, pstrLocalPathFile, pstrRemoteFile) Then
                mstrMessage = mstrMessage & "File updated." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to upload file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                InternalDisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If InternalDisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to base folder \ account \ pstrRemoteFolder and stores pstrLocalPathFile there as
    ''' pstrRemoteFile. The folder must already exist; nothing is created.
    ''' </summary>
    Private Function InternalUploadFile(ByVal pstrRemoteFolder As String, ByVal pstrLocalPathFile As String, ByVal pstrRemoteFile As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True
            ' As in the other DAC-site steps, only an exception stops here; the change into the
            ' caller's folder below decides.
            Try
                mstrMessage = mstrMessage & "...change directory " & mstrDACFolder & vbNewLine
                lblnSuccess = mftp.ChangeRemoteDir(mstrDACFolder)

                lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try

            Try
                mstrMessage = mstrMessage & "...change directory " & pstrRemoteFolder & vbNewLine
                ' The caller's folder is relative to the account folder; a False result returns
                ' the failure with the component's reason in mstrMessage.
                lblnSuccess = mftp.ChangeRemoteDir(pstrRemoteFolder)
                If lblnSuccess = False Then
                    mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
            Catch ex As Exception
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End Try
            mstrMessage = mstrMessage & "...Upload file: " & pstrRemoteFile & vbNewLine
            ' PutFile takes the local path first and the remote name second.
            lblnSuccess = mftp.PutFile(pstrLocalPathFile, pstrRemoteFile)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Local files waiting for import, rebuilt by each LoadLocalFiles. The File, Modified and Time
    ''' columns exist only once a file was added.
    ''' </summary>
    Private mdtLocalFiles As DataTable
    Public ReadOnly Property dtLocalFiles() As DataTable
        Get
            Return mdtLocalFiles
        End Get
    End Property
    ''' <summary>
    ''' One line per listed local file, for display; cleared at the start of LoadLocalFiles.
    ''' </summary>
    Private mstrLocalFilesMessage As String = ""
    Public ReadOnly Property strLocalFilesMessage() As String
        Get
            Return mstrLocalFilesMessage
        End Get
    End Property
    ''' <summary>
    ''' Lists the .DAT files in mstrLocalPath\FilesToImport into dtLocalFiles and counts them,
    ''' without any network access. A missing folder makes GetFiles throw, which returns False with
    ''' the reason in strError.
    ''' </summary>
    Public Function LoadLocalFiles() As Boolean
        Dim lrowFile As DataRow
        Dim lstrPath As String
        Dim lintFileCount As Integer

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""
            mstrLocalFilesMessage = ""

            lstrPath = ""
            lintFileCount = 0
            If Not mdtLocalFiles Is Nothing Then
                mdtLocalFiles = Nothing
            End If
            mdtLocalFiles = New DataTable

            Dim di As System.IO.DirectoryInfo
            Dim diar1() As System.IO.FileInfo
            Dim dra As System.IO.FileInfo
            Dim lstrFolder As String

            lstrFolder = Me.mstrLocalPath & "\FilesToImport"
            di = New System.IO.DirectoryInfo(lstrFolder)
            diar1 = di.GetFiles("*.DAT")
            For Each dra In diar1
                If dra.Name.Length > 0 Then
                    ' Names whose first two characters are Pr are skipped: they are neither added
                    ' nor counted.
                    If dra.Name.Substring(0, 2) = "Pr" Then
                        'price file
                    Else
                        lintFileCount = lintFileCount + 1
                        lrowFile = mdtLocalFiles.NewRow
                        If mdtLocalFiles.Columns.Count = 0 Then
                            mdtLocalFiles.Columns.Add("File")
                            mdtLocalFiles.Columns.Add("Modified")
                            mdtLocalFiles.Columns.Add("Time")
                        End If
                        lrowFile("File") = dra.Name
                        lrowFile("Modified") = dra.LastWriteTime.ToShortDateString
                        ' Time uses the long time format here, while the remote listings use the
                        ' short one.
                        lrowFile("Time") = dra.LastWriteTime.ToLongTimeString
                        mdtLocalFiles.Rows.Add(lrowFile)
                        mstrLocalFilesMessage = mstrLocalFilesMessage & "...Local File: " & dra.Name & " on " & dra.LastWriteTime.ToShortDateString & vbNewLine
                    End If
                End If
            Next
            ' Set only after the whole folder has been read, so an exception during the loop
            ' leaves the previous count.
            mintLocalFileCount = lintFileCount

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    Private mintLocalFileCount As Integer = 0
    ''' <summary>
    ''' Count from the last LoadLocalFiles, as an Object.
    ''' </summary>
    Public Function intLocalFiles()
        Try

            Return mintLocalFileCount

        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Count of files in the local IN folder from the last LoadLocalOrders.
    ''' </summary>
    Private mintLocalOrderCount As Integer = 0
    Private mdtLocalOrders As DataTable
    Public ReadOnly Property dtLocalOrders() As DataTable
        Get
            Return mdtLocalOrders
        End Get
    End Property
    ''' <summary>
    ''' Lists every file in mstrLocalPath\IN, the folder the order downloads fill, into
    ''' dtLocalOrders with name and creation date; no network access.
    ''' </summary>
    Public Function LoadLocalOrders() As Boolean
        Dim lrowOrder As DataRow
        Dim lstrPath As String
        Dim lintOrderCount As Integer

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            lstrPath = ""
            lintOrderCount = 0
            If Not mdtLocalOrders Is Nothing Then
                mdtLocalOrders = Nothing
            End If
            mdtLocalOrders = New DataTable

            Dim di As System.IO.DirectoryInfo
            Dim diar1() As System.IO.FileInfo
            Dim dra As System.IO.FileInfo
            Dim lstrLocalFolder As String

            lstrLocalFolder = Me.mstrLocalPath & "\IN"
            di = New System.IO.DirectoryInfo(lstrLocalFolder)
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                If dra.Name.Length > 0 Then
                    lintOrderCount = lintOrderCount + 1
                    lrowOrder = mdtLocalOrders.NewRow
                    If mdtLocalOrders.Columns.Count = 0 Then
                        mdtLocalOrders.Columns.Add("File")
                        mdtLocalOrders.Columns.Add("Created")
                    End If
                    lrowOrder("File") = dra.Name
                    lrowOrder("Created") = dra.CreationTime.ToShortDateString
                    mdtLocalOrders.Rows.Add(lrowOrder)
                End If
            Next
            mintLocalOrderCount = lintOrderCount

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Count from the last LoadLocalOrders, as an Object.
    ''' </summary>
    Public Function intUnprocessedLocalOrders()
        Try

            Return mintLocalOrderCount

        Catch ex As Exception
            mstrError = ex.Message
            Return -1
        End Try
    End Function

#End Region

#End Region
#End Region
#Region "MANAGE USERS"

    ''' <summary>
    ''' Connects mftp for the user, order, INI and publish operations. The instance's own account
    ''' must be non-blank, but the host, login and password used come from
    ''' objSettings.objAuthServer. Passive, port, timeout and SSL are taken from this instance, as
    ''' in InternalConnectToDACSite.
    ''' </summary>
    Private Function ConnectToHostSite() As Boolean
        Try

            ' This host is replaced below by the one from objSettings.objAuthServer before
            ' connecting.
            mftp.Hostname = Me.strDACHost
            ' The blank check applies to this instance's account, not to the login actually used,
            ' so LoadHostSettings or strDACUser must have set one.
            If Me.mstrDACUser.Trim.Length = 0 Then
                Throw New Exception("authorization settings problem")
            End If
            ' mftp.Username keeps this login, and several later steps change into a folder named
            ' after mftp.Username, so the login also serves as the account folder name.
            mftp.Hostname = objSettings.objAuthServer.strDACHost
            mftp.Username = objSettings.objAuthServer.strDACUser
            mftp.Password = objSettings.objAuthServer.strDACPass

            mstrMessage = mstrMessage & "...attempting to connect to: " & mftp.Hostname _
                            & " as " & mftp.Username & vbNewLine

            If mblnPassive = True Then
                mstrMessage = mstrMessage & "...passive mode is on " & vbNewLine
                mftp.Passive = True
                mftp.PassiveUseHostAddr = True
            Else
                mstrMessage = mstrMessage & "...passive mode is off " & vbNewLine
                mftp.Passive = False
                mftp.PassiveUseHostAddr = False
            End If
            mftp.KeepSessionLog = True

            If Val(mstrPort) = 0 Then
                If mblnEnableSSL = True Then
                    mftp.Port = 990
                Else
                    mftp.Port = 21
                End If
            Else
                mftp.Port = CInt(mstrPort)
            End If
            mstrMessage = mstrMessage _
                            & "...on port: " & mftp.Port & vbNewLine

            Try
                mftp.ConnectTimeout = CInt(Val(mstrCnnTimeout) / 1000)

            Catch ex As Exception

            End Try

            If mblnEnableSSL = True Then
                'no explicit TLS
                mftp.AuthTls = False
                mstrMessage = mstrMessage _
                            & "...Auth TLS is " & mftp.AuthTls & vbNewLine
                'use FTP over SSL
                mftp.Ssl = True
                mstrMessage = mstrMessage _
                            & "...Implicit SSL is " & mftp.Ssl & vbNewLine
            Else
                mstrMessage = mstrMessage _
                            & "...Auth TLS is off " & vbNewLine
                mstrMessage = mstrMessage _
                            & "...Implicit SSL is off" & vbNewLine
                mstrMessage = mstrMessage _
                            & "...using Standard FTP " & vbNewLine
            End If


            ' The callers copy the component's LastErrorText to explain a False result.
            Return mftp.Connect

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as InternalUnlockComponent, used by the user, order, INI and publish operations.
    ''' </summary>
    Private Function UnlockComponent() As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = mftp.UnlockComponent(mstrFTPLicense)

            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as InternalDisconnectFromHost, used by the same operations.
    ''' </summary>
    Private Function DisconnectFromHost() As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = mftp.Disconnect

            Return lblnSuccess

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Appends one row per DAT file in the account's DEVICES folder to the caller's table. The
    ''' table must already have Name and Date columns; otherwise the row assignment throws, and the
    ''' method disconnects and returns False.
    ''' </summary>
    Public Function GetUsers(ByRef pdt As DataTable) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If LoadDeviceTable(pdt) Then
                mstrMessage = mstrMessage & "users loaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to load users." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to WelvaZo \ account \ DEVICES, using mstrDACUser rather than the login name, and
    ''' adds each non-directory entry matching *.DAT with its modification time. Only the DEVICES
    ''' change result is checked.
    ''' </summary>
    Private Function LoadDeviceTable(ByRef pdt As DataTable) As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowDevice As DataRow
        Dim llngFileCount As Long
        Dim lintFileCount As Long

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)

            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading user files..." & vbNewLine
            ' The listing is limited to DAT names, so each row is one device file such as
            ' S999A.DAT.
            mftp.ListPattern = "*.DAT"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine

            llngFileCount = mftp.NumFilesAndDirs
            If llngFileCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngFileCount > 0 Then
                    lintFileCount = 0
                    For llngCount = 0 To llngFileCount - 1
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintFileCount = lintFileCount + 1
                            ' Rows are appended to whatever the caller's table already holds;
                            ' nothing is cleared.
                            lrowDevice = pdt.NewRow
                            lrowDevice("Name") = mftp.GetFilename(llngCount)
                            lrowDevice("Date") = mftp.GetLastModifiedTime(llngCount)
                            pdt.Rows.Add(lrowDevice)
                        End If
                    Next
                    mstrMessageDetail = mstrMessageDetail & "Total number of users = " & lintFileCount & vbNewLine
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes a device's DAT file and the INI file of the same name from the DEVICES folder in one
    ''' session; pstrUser is the DAT file name.
    ''' </summary>
    Public Function DeleteUser(ByVal pstrUser As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If DeleteRemoteUser(pstrUser) Then
                mstrMessage = mstrMessage & "user account deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to delete user account." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the price files belonging to a device from the account's OUT folder in one session;
    ''' pstrUser is the device's DAT file name.
    ''' </summary>
    Public Function DeleteUserPrice(ByVal pstrUser As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If DeleteRemotePriceFile(pstrUser) Then
                mstrMessage = mstrMessage & "user price file deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to delete user price file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes the history folder belonging to a device under the account's DACOFF folder in one
    ''' session; pstrUser is the device's DAT file name.
    ''' </summary>
    Public Function DeleteUserDO(ByVal pstrUser As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If DeleteRemoteHistoryFiles(pstrUser) Then
                mstrMessage = mstrMessage & "user history files deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to delete user history." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to WELVAZO \ login \ DEVICES and deletes the DAT file, then tries the INI file of
    ''' the same name: S999A.DAT also removes S999A.INI. Only the DAT delete decides the result; a
    ''' failed INI delete is ignored.
    ''' </summary>
    Private Function DeleteRemoteUser(ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            ' The first two change results are overwritten; only the DEVICES change is checked.
            lblnSuccess = mftp.ChangeRemoteDir("WELVAZO")
            ' The account folder is the login name that ConnectToHostSite took from
            ' objSettings.objAuthServer.
            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")

            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            lblnSuccess = mftp.DeleteRemoteFile(pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Try
                ' Replace swaps every .DAT in the name, which for a device file is just the
                ' extension.
                pstrFilename = pstrFilename.Replace(".DAT", ".INI")
                lblnSuccess = mftp.DeleteRemoteFile(pstrFilename)
            Catch ex As Exception
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes a device's price file and its ZIP from WELVAZO \ login \ OUT. S999A.DAT first
    ''' becomes S999A.PRC; the last five characters are then cut and .PRC added, giving S999.PRC.
    ''' The ZIP tried afterwards is S999.ZIP, and only the PRC delete decides the result.
    ''' </summary>
    Private Function DeleteRemotePriceFile(ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WELVAZO")
            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            lblnSuccess = mftp.ChangeRemoteDir("OUT")

            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            pstrFilename = pstrFilename.Replace(".DAT", ".PRC")
            ' A name shorter than five characters makes Substring throw, and the step returns
            ' False through its Catch.
            pstrFilename = pstrFilename.Substring(0, pstrFilename.Length - 5) & ".PRC"
            lblnSuccess = mftp.DeleteRemoteFile(pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Try
                pstrFilename = pstrFilename.Replace(".PRC", ".ZIP")
                lblnSuccess = mftp.DeleteRemoteFile(pstrFilename)
            Catch ex As Exception
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes a device's history folder under WELVAZO \ login \ DACOFF. The folder name is the DAT
    ''' name less its last five characters: S999A.DAT gives S999, the same name PutFilesInDOSR
    ''' builds from S and 999. The step enters that folder and deletes its tree, then goes up and
    ''' tries to remove the folder, ignoring any failure in that last part.
    ''' </summary>
    Private Function DeleteRemoteHistoryFiles(ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WELVAZO")
            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            lblnSuccess = mftp.ChangeRemoteDir("DACOFF")

            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            ' For a name like S999A.DAT the five cut characters are A.DAT; a name shorter than
            ' five characters throws and returns False.
            pstrFilename = pstrFilename.Substring(0, pstrFilename.Length - 5)
            lblnSuccess = mftp.ChangeRemoteDir(pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            ' A failed tree delete returns False before the folder itself is touched.
            lblnSuccess = mftp.DeleteTree
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Try
                lblnSuccess = mftp.ChangeRemoteDir("..")
                lblnSuccess = mftp.RemoveRemoteDir(pstrFilename)
            Catch ex As Exception
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "MANAGE ORDERS"

    ''' <summary>
    ''' Appends one row per file in the account's COPY folder to the caller's table, which must
    ''' already have Order and Created columns. Runs in one session on the auth-server login.
    ''' </summary>
    Public Function GetOrders(ByRef pdt As DataTable) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If LoadOrdersTable(pdt) Then
                mstrMessage = mstrMessage & "orders loaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to load orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Like the other GetOrders, but lists only files named after the given device, and the table
    ''' gets Order and Created columns if it has none.
    ''' </summary>
    Public Function GetOrders(ByVal pstrUser As String, ByRef pdt As DataTable) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            ' S999A.DAT becomes S999A, which LoadOrdersTable turns into the listing pattern
            ' S999A.*.
            pstrUser = pstrUser.Replace(".DAT", "")

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If LoadOrdersTable(pstrUser, pdt) Then
                mstrMessage = mstrMessage & "orders loaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to load orders." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes to WelvaZo \ mstrDACUser \ COPY and adds every non-directory entry with its creation
    ''' time. Only the COPY change is checked; a negative listing count returns True with no rows
    ''' added.
    ''' </summary>
    Private Function LoadOrdersTable(ByRef pdt As DataTable) As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowOrder As DataRow
        Dim llngOrderCount As Long
        Dim lintOrderCount As Long

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)

            lblnSuccess = mftp.ChangeRemoteDir("COPY")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading order files..." & vbNewLine
            mftp.ListPattern = "*.*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine

            llngOrderCount = mftp.NumFilesAndDirs
            If llngOrderCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngOrderCount > 0 Then
                    lintOrderCount = 0
                    For llngCount = 0 To llngOrderCount - 1
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintOrderCount = lintOrderCount + 1
                            lrowOrder = pdt.NewRow
                            lrowOrder("Order") = mftp.GetFilename(llngCount)
                            lrowOrder("Created") = mftp.GetCreateTime(llngCount)
                            pdt.Rows.Add(lrowOrder)
                        End If
                    Next
                    mstrMessageDetail = mstrMessageDetail & "Total number of orders = " & lintOrderCount & vbNewLine
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as the other LoadOrdersTable, restricted to names of pstrUser plus a dot and any
    ''' extension; it first gives an empty table its two columns.
    ''' </summary>
    Private Function LoadOrdersTable(ByVal pstrUser As String, ByRef pdt As DataTable) As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowOrder As DataRow
        Dim llngOrderCount As Long
        Dim lintOrderCount As Long

        Try

            ' Columns are added only to a table that has none. A table with other columns is used
            ' as is, and a missing Order or Created column then throws, returning False.
            Try
                If pdt.Columns.Count = 0 Then
                    pdt.Columns.Add("Order")
                    pdt.Columns.Add("Created")
                End If
            Catch ex As Exception
                mstrError = "Error: InternalLoad - problem with columns. " & ex.Message
                Return False
            End Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)

            lblnSuccess = mftp.ChangeRemoteDir("COPY")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading order files..." & vbNewLine
            mftp.ListPattern = pstrUser & ".*"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine

            llngOrderCount = mftp.NumFilesAndDirs
            If llngOrderCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngOrderCount > 0 Then
                    lintOrderCount = 0
                    For llngCount = 0 To llngOrderCount - 1
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintOrderCount = lintOrderCount + 1
                            lrowOrder = pdt.NewRow
                            lrowOrder("Order") = mftp.GetFilename(llngCount)
                            lrowOrder("Created") = mftp.GetCreateTime(llngCount)
                            pdt.Rows.Add(lrowOrder)
                        End If
                    Next
                    mstrMessageDetail = mstrMessageDetail & "Total number of orders = " & lintOrderCount & vbNewLine
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "MANAGE INI FILES"

    ''' <summary>
    ''' Appends one row per INI file in the account's DEVICES folder to the caller's table, which
    ''' must already have Name and Date columns.
    ''' </summary>
    Public Function GetINIFiles(ByRef pdt As DataTable) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If LoadINITable(pdt) Then
                mstrMessage = mstrMessage & "INI files loaded." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to load INI files." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If


            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same navigation and row shape as LoadDeviceTable, with the listing limited to *.INI.
    ''' </summary>
    Private Function LoadINITable(ByRef pdt As DataTable) As Boolean
        Dim llngCount As Long
        Dim lblnSuccess As Boolean
        Dim lrowDevice As DataRow
        Dim llngFileCount As Long
        Dim lintFileCount As Long

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")
            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            mstrMessage = mstrMessage & "Downloading INI files..." & vbNewLine
            mftp.ListPattern = "*.INI"
            mstrMessageDetail = mstrMessageDetail & mftp.ListPattern & vbNewLine

            llngFileCount = mftp.NumFilesAndDirs
            If llngFileCount < 0 Then
                mstrMessageDetail = mstrMessageDetail & mftp.LastErrorText & vbNewLine
                Return True
            Else
                If llngFileCount > 0 Then
                    lintFileCount = 0
                    For llngCount = 0 To llngFileCount - 1
                        If mftp.GetIsDirectory(llngCount) = False Then
                            lintFileCount = lintFileCount + 1
                            lrowDevice = pdt.NewRow
                            lrowDevice("Name") = mftp.GetFilename(llngCount)
                            lrowDevice("Date") = mftp.GetLastModifiedTime(llngCount)
                            pdt.Rows.Add(lrowDevice)
                        End If
                    Next
                    mstrMessageDetail = mstrMessageDetail & "Total number of users = " & lintFileCount & vbNewLine
                End If
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fetches and parses one device's INI file; pstrFile may be the DAT name, since .DAT is
    ''' swapped for .INI. On success the INI name is appended to pdt, which gets a Name column if it
    ''' has none. The parsed lines go into pdtDetail through LoadCustomINIFile.
    ''' </summary>
    Public Function GetCustomINIFile(ByVal pstrFile As String, ByRef pdt As DataTable, ByRef pdtDetail As DataTable) As Boolean
        Dim lrowDevice As DataRow

        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            pstrFile = pstrFile.Replace(".DAT", ".INI")

            Try
                If pdt.Columns.Count = 0 Then
                    pdt.Columns.Add("Name")
                End If
            Catch ex As Exception
                mstrError = "Error: InternalLoad - problem with columns. " & ex.Message
                Return False
            End Try
            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            ' The name is added to the list only after the file was downloaded and parsed; the
            ' detail rows do not record which file they came from.
            If LoadCustomINIFile(pstrFile, pdtDetail) Then
                'add to list
                lrowDevice = pdt.NewRow
                lrowDevice("Name") = pstrFile
                pdt.Rows.Add(lrowDevice)
            Else
                mstrMessage = mstrMessage & "Failed to load custom INI file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. It changes to WelvaZo \ mstrDACUser \ DEVICES, downloads
    ''' pstrFilename into mstrPath under the same name, and parses it into pdt. The local copy is
    ''' deleted only after a successful parse. pdt gets Group, Setting, Value and Value2 columns if
    ''' it has none.
    ''' </summary>
    Public Function LoadCustomINIFile(ByVal pstrFilename As String, ByRef pdt As DataTable) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            Try
                If pdt.Columns.Count = 0 Then
                    pdt.Columns.Add("Group")
                    pdt.Columns.Add("Setting")
                    pdt.Columns.Add("Value")
                    pdt.Columns.Add("Value2")
                End If
            Catch ex As Exception
                mstrError = "Error: InternalLoad - problem with columns. " & ex.Message
                Return False
            End Try

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")
            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrLocalPath As String
            Dim lstrFilename As String
            lstrLocalPath = Me.mstrPath & "\" & pstrFilename
            lstrFilename = pstrFilename
            ' A failed download returns False without adding the component's reason to
            ' mstrMessage; GetCustomINIFile then copies LastErrorText into strMessageDetail.
            lblnSuccess = mftp.GetFile(lstrFilename, lstrLocalPath)
            If lblnSuccess = False Then
                Return lblnSuccess
            End If

            ' When parsing fails, the downloaded copy is left in mstrPath.
            If System.IO.File.Exists(lstrLocalPath) Then
                If InternalLoadCustomINIFile(lstrLocalPath, pdt) Then
                    System.IO.File.Delete(lstrLocalPath)
                Else
                    Return False
                End If
            Else
                Return False
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads an INI file line by line and appends a row for each setting line in a recognized
    ''' section. The section comes from the first two characters of a header line, and settings are
    ''' split on ^ into Setting, Value and Value2. The first exception in a line ends reading, and
    ''' the method still returns True.
    ''' </summary>
    Public Function InternalLoadCustomINIFile(ByVal pstrPathFile As String, ByRef pdt As DataTable) As Boolean
        Dim lrdr As System.IO.StreamReader
        Dim lintGroup As Integer
        Dim lintValue As Integer
        Dim lstrLine As String
        Dim lstrGroup As String
        Dim lrowDevice As DataRow
        Dim lintPosition As Integer
        Dim lstrSetting As String
        Dim lstrValue As String
        Dim lstrValue2 As String

        Try

            lstrGroup = ""
            lintValue = 0
            lstrLine = ""
            lstrSetting = ""

            lrdr = System.IO.File.OpenText(pstrPathFile)
            lintGroup = genuINIGroup.inteINIInvalid
            While lrdr.Peek <> -1
                lintValue = 0
                lstrLine = lrdr.ReadLine
                Try
                    ' Blank and one-character lines are skipped, which also keeps the
                    ' two-character Substring below from failing.
                    If lstrLine.Trim.Length < 2 Then Continue While
                    lstrGroup = lstrLine.Substring(0, 2)
                    ' Any line starting with one of these pairs switches the group, whatever
                    ' follows: [Hosts] and [H both select Host.
                    Select Case lstrGroup
                        Case "[H"
                            lintGroup = genuINIGroup.inteINIHost
                            Continue While
                        Case "[M"
                            lintGroup = genuINIGroup.inteINIMode
                            Continue While
                        Case "[C"
                            lintGroup = genuINIGroup.inteINIDevice
                            Continue While
                        Case "[L"
                            lintGroup = genuINIGroup.inteINILibrary
                            Continue While
                        Case "[S"
                            lintGroup = genuINIGroup.inteINISheets
                            Continue While
                        Case "[V"
                            lintGroup = genuINIGroup.inteINIVersions
                            Continue While
                        ' A bracketed line with any other letter is not a header; it is handled as
                        ' a data line of the current group.
                        Case Else

                    End Select

                    ' Data lines before the first recognized header are dropped.
                    If lintGroup = genuINIGroup.inteINIInvalid Then
                        Continue While
                    Else

                        lintPosition = lstrLine.IndexOf("^")
                        If lintPosition < 0 Then
                        End If
                        lstrSetting = ""
                        Try
                            ' Split always returns at least one part, so the setting is the text
                            ' before the first ^, or the whole line when there is none.
                            lstrSetting = lstrLine.Split("^"c)(0)

                        Catch ex As Exception
                            lstrSetting = lstrLine
                        End Try


                        lstrValue = ""
                        Try
                            ' A line with no ^ has one part, so index 1 throws and the value stays
                            ' blank; Value2 works the same way with fewer than two ^. Port^21
                            ' gives Setting Port, Value 21 and a blank Value2, and text after a
                            ' third ^ is dropped.
                            lstrValue = lstrLine.Split("^"c)(1)

                        Catch ex As Exception
                            lstrValue = ""
                        End Try

                        lstrValue2 = ""
                        Try
                            lstrValue2 = lstrLine.Split("^"c)(2)

                        Catch ex As Exception
                            lstrValue2 = ""
                        End Try

                        lrowDevice = pdt.NewRow
                        ' The group is stored as its enum number, for example 2 for a line under
                        ' [C.
                        lrowDevice("Group") = lintGroup
                        lrowDevice("Setting") = lstrSetting
                        lrowDevice("Value") = lstrValue
                        lrowDevice("Value2") = lstrValue2
                        pdt.Rows.Add(lrowDevice)

                    End If

                Catch ex As Exception
                    ' The rows added before the failing line stay in the table.
                    Exit While
                End Try

            End While

            lrdr.Close()

            Return True

        Catch ex As Exception
            mstrError = "InternalLoadFromFile-" & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes one named file from the account's DEVICES folder in one session, through
    ''' DeleteINIFile.
    ''' </summary>
    Public Function DeleteCustomINIFile(ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If DeleteINIFile(pstrFile) Then
                mstrMessage = mstrMessage & "user account deleted." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to delete user account." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Changes to WelvaZo \ mstrDACUser \ DEVICES and deletes pstrFilename
    ''' there; only the DEVICES change and the delete are checked.
    ''' </summary>
    Public Function DeleteINIFile(ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")
            lblnSuccess = mftp.ChangeRemoteDir(mstrDACUser)
            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.DeleteRemoteFile(lstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uploads a local file into the account's DEVICES folder as pstrFile in one session, through
    ''' PutINIFile.
    ''' </summary>
    Public Function PublishINIFile(ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutINIFile(pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Changes to WelvaZo \ login \ DEVICES and uploads pstrPathFile there
    ''' as pstrFilename.
    ''' </summary>
    Public Function PutINIFile(ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            Dim lstrCurDir As String
            lstrCurDir = mftp.GetCurrentRemoteDir

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            ' The account folder here is the login name from objSettings.objAuthServer, not
            ' mstrDACUser.
            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)

            lblnSuccess = mftp.ChangeRemoteDir("DEVICES")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "Publish File in OUT Directory"


    ''' <summary>
    ''' Uploads a local file into the account's OUT folder in one session, through PutFileInOUT.
    ''' </summary>
    Public Function PublishFileInOUT(ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInOUT(pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Changes to WelvaZo \ login \ OUT and uploads the file there as
    ''' pstrFilename.
    ''' </summary>
    Public Function PutFileInOUT(ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)

            lblnSuccess = mftp.ChangeRemoteDir("OUT")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                ' A failed upload also shows the accumulated message in a modal message box, so
                ' the call blocks until the box is closed and then returns False.
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

#End Region

#Region "Publish File in USER Directory- single zip file"


    ''' <summary>
    ''' Replaces the ZIP package in the account folder in one session, through PutFileInUserFolder.
    ''' </summary>
    Public Function PublishFileInUserFolder(ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInUserFolder(pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. In WelvaZo \ login it first deletes files matching a fixed ZIP
    ''' pattern, then uploads pstrPathFile as pstrFilename. Only the account-folder change and the
    ''' upload decide the result.
    ''' </summary>
    Public Function PutFileInUserFolder(ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            Dim lstrDeleteFilename As String
            Dim lintCount As Integer
            lstrDeleteFilename = "Ellavex*.ZIP"

            Try
                ' Deleting old packages is best effort: no matches or an exception only add a note
                ' to mstrMessage, and the upload goes ahead.
                lintCount = mftp.DeleteMatching(lstrDeleteFilename)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing files:" & lstrDeleteFilename & vbNewLine
                End If
            Catch ex As Exception
                mstrMessage = mstrMessage & "Error delete existing files:" & ex.Message & vbNewLine
            End Try

            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

#End Region

#Region "Publish File in USER Directory- IN history"


    ''' <summary>
    ''' Uploads a local file into the account's IN folder in one session, through PutFileInIN.
    ''' </summary>
    Public Function PublishFileInIN(ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInIN(pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Changes to WelvaZo \ login \ IN and uploads the file there; a
    ''' failed upload shows a modal message box before returning False.
    ''' </summary>
    Public Function PutFileInIN(ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)

            lblnSuccess = mftp.ChangeRemoteDir("IN")
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

#End Region

#Region "Publish File in USER Directory- DORs"


    ''' <summary>
    ''' Uploads a local file into the account's DACOFF folder in one session, through PutFileInDO.
    ''' </summary>
    Public Function PublishFileInDO(ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInDO(pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Goes to WelvaZo \ login \ DACOFF, creating DACOFF when it cannot be
    ''' entered, and uploads the file there.
    ''' </summary>
    Public Function PutFileInDO(ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)

            ' A False change is turned into an exception so the Catch can create the folder and
            ' try again. Errors while creating are ignored, and the retried change decides whether
            ' the upload runs.
            Try
                lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                If lblnSuccess = False Then Throw New Exception(mftp.LastErrorText)
            Catch ex As Exception
                Try
                    mftp.CreateRemoteDir("DACOFF")
                    lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                Catch ex1 As Exception

                End Try
            End Try
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uploads one file for pstrSR in one session through PutFileInDOSR; a failed step disconnects
    ''' before the exception is thrown.
    ''' </summary>
    Public Function PublishFileInDOSR(ByVal pstrSR As String, ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInDOSR(pstrSR, pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. In WelvaZo \ login, a file whose name contains .DOR after the first
    ''' character is uploaded right there. Any other file goes into DACOFF \ S plus pstrSR, created
    ''' when it cannot be entered, while DACOFF itself must already exist. With pstrSR 12, A.DOR
    ''' lands in the account folder and H.ZIP in DACOFF\S12.
    ''' </summary>
    Private Function PutFileInDOSR(ByVal pstrSR As String, ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")
            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            ' IndexOf is case-sensitive and must be above 0, so a name starting with .DOR, or with
            ' it only in lower case, goes to the history folder.
            If pstrFilename.IndexOf(".DOR") <= 0 Then
                lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                If lblnSuccess = False Then
                    mstrMessage = mstrMessage _
                                    & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
                Dim lstrFolder As String
                lstrFolder = "S" & pstrSR
                lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                If lblnSuccess = False Then
                    lblnSuccess = mftp.CreateRemoteDir(lstrFolder)
                    If lblnSuccess = True Then
                        lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                    Else
                        mstrMessage = mstrMessage _
                                    & mftp.LastErrorText & vbNewLine
                        Return lblnSuccess
                    End If
                End If

            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Publishes a set of history files for pstrSR in one session through PutFilesInDOSR. A failed
    ''' publish step does not throw, and the session is still disconnected. The return value is
    ''' whether the publish step succeeded, unless the disconnect itself fails.
    ''' </summary>
    Public Function PublishFilesInDOSR(ByVal pstrSR As String, ByVal pstrPath As String, ByVal pstrFilePattern As String) As Boolean
        Dim lblnPublished As Boolean

        Try

            lblnPublished = False

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFilesInDOSR(pstrSR, pstrPath, pstrFilePattern) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnPublished = True
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnPublished = False
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return lblnPublished

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Goes to WelvaZo \ login \ DACOFF \ S plus pstrSR, creating DACOFF
    ''' and the S folder when they cannot be entered, and removes old copies. It then uploads from
    ''' pstrPath, in order, the control file, the ZIP of the same name, and every file matching
    ''' pstrPattern. A failed upload stops the step, leaving the earlier uploads on the host.
    ''' </summary>
    Private Function PutFilesInDOSR(ByVal pstrSR As String, ByVal pstrPath As String, ByVal pstrPattern As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            Dim lstrFilename2 As String
            Dim lintCount As Integer

            lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
            If lblnSuccess = False Then
                lblnSuccess = mftp.CreateRemoteDir("DACOFF")
                If lblnSuccess = True Then
                    lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                Else
                    mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
            End If
            Dim lstrFolder As String
            lstrFolder = "S" & pstrSR
            lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
            If lblnSuccess = False Then
                lblnSuccess = mftp.CreateRemoteDir(lstrFolder)
                If lblnSuccess = True Then
                    lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                Else
                    mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
            End If

            ' With pstrSR 12 the names are S12.DOR and S12.ZIP; each is read from pstrPath locally
            ' and stored under the same name remotely.
            lstrFilename = "S" & pstrSR.Trim & ".DOR"
            lstrFilename2 = lstrFilename.Replace(".DOR", ".ZIP")

            ' Old copies go first. A pattern that matches nothing, or a delete exception, only
            ' adds a note, and the uploads still run.
            Try
                lintCount = mftp.DeleteMatching(lstrFilename)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing control file:" & lstrFilename & vbNewLine
                End If
                lintCount = mftp.DeleteMatching(lstrFilename2)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing zip file:" & lstrFilename2 & vbNewLine
                End If
                lintCount = mftp.DeleteMatching(pstrPattern)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing files:" & pstrPattern & vbNewLine
                End If
            Catch ex As Exception
                mstrMessage = mstrMessage & "Error delete existing files:" & ex.Message & vbNewLine
            End Try

            ' The control file is uploaded before the ZIP and the pattern files, so a failure here
            ' leaves none of the new files on the host.
            lblnSuccess = mftp.PutFile(pstrPath & "\" & lstrFilename, lstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish control file:" & lstrFilename & vbNewLine
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published control file:" & lstrFilename & vbNewLine
            lblnSuccess = mftp.PutFile(pstrPath & "\" & lstrFilename2, lstrFilename2)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish zip file:" & lstrFilename2 & vbNewLine
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published zipped history file:" & lstrFilename2 & vbNewLine

            ' MPutFiles takes a local path with a wildcard, so pstrPath\pstrPattern uploads every
            ' matching local file into the current remote folder; a False result also shows a
            ' modal message box.
            lblnSuccess = mftp.MPutFiles(pstrPath & "\" & pstrPattern)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish OSH files:" & pstrPattern & vbNewLine
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published history files:" & pstrPattern & vbNewLine

            If mstrMessage.Trim.Length > 0 Then
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region "Publish File in USER Directory- DORs Custom"


    ''' <summary>
    ''' Uploads one file for pstrCustNum in one session through PutFileInDOCust; a failed step
    ''' disconnects before the exception is thrown.
    ''' </summary>
    Public Function PublishFileInDOCust(ByVal pstrCustNum As String, ByVal pstrPathFile As String, ByVal pstrFile As String) As Boolean
        Try

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFileInDOCust(pstrCustNum, pstrPathFile, pstrFile) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                DisconnectFromHost()
                Throw New Exception(mstrMessage)
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If


            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects an open session. Unlike PutFileInDOSR, it does not first change into WelvaZo and the
    ''' login folder. DACOFF is therefore entered relative to the directory the session starts in,
    ''' and a .DOR file is uploaded to that starting directory. Other files go into DACOFF \ C plus
    ''' pstrCustNum, created when it cannot be entered; DACOFF itself must exist.
    ''' </summary>
    Private Function PutFileInDOCust(ByVal pstrCustNum As String, ByVal pstrPathFile As String, ByVal pstrFilename As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            If pstrFilename.IndexOf(".DOR") <= 0 Then
                lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                If lblnSuccess = False Then
                    mstrMessage = mstrMessage _
                                    & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
                Dim lstrFolder As String
                lstrFolder = "C" & pstrCustNum
                lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                If lblnSuccess = False Then
                    lblnSuccess = mftp.CreateRemoteDir(lstrFolder)
                    If lblnSuccess = True Then
                        lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                    Else
                        mstrMessage = mstrMessage _
                                    & mftp.LastErrorText & vbNewLine
                        Return lblnSuccess
                    End If
                End If

            End If

            Dim lstrFilename As String
            lstrFilename = pstrFilename
            lblnSuccess = mftp.PutFile(pstrPathFile, pstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Publishes a set of history files for pstrCustNum in one session through PutFilesInDOCust,
    ''' with the same return rules as PublishFilesInDOSR.
    ''' </summary>
    Public Function PublishFilesInDOCust(ByVal pstrCustNum As String, ByVal pstrPath As String, ByVal pstrFilePattern As String) As Boolean
        Dim lblnPublished As Boolean

        Try
            lblnPublished = False

            mstrError = ""
            mstrMessage = ""
            mstrMessageDetail = ""

            If mftp Is Nothing Then mftp = New Chilkat.Ftp2

            If UnlockComponent() Then
                mstrMessage = "FTP Control- unlocked." & vbNewLine
            Else
                mstrMessage = "FTP Control- invalid license key." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If ConnectToHostSite() Then
                mstrMessage = mstrMessage & "Connection Success." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
            Else
                mstrMessage = mstrMessage & "Failed to Connect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            If PutFilesInDOCust(pstrCustNum, pstrPath, pstrFilePattern) Then
                mstrMessage = mstrMessage & "file published." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnPublished = True
            Else
                mstrMessage = mstrMessage & "Failed to publish file." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                lblnPublished = False
            End If

            If DisconnectFromHost() Then
                mstrMessage = mstrMessage & "Disconnect Success." & vbNewLine
            Else
                mstrMessage = mstrMessage & "Failed to Disconnect." & vbNewLine
                mstrMessageDetail = mftp.LastErrorText
                Throw New Exception(mstrMessage)
            End If

            Return lblnPublished

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same sequence as PutFilesInDOSR with C in place of S: it goes to WelvaZo \ login \ DACOFF \
    ''' C plus pstrCustNum and removes old copies. It then uploads the .DOR control file, the
    ''' matching ZIP and the files matching pstrPattern from pstrPath, in that order.
    ''' </summary>
    Private Function PutFilesInDOCust(ByVal pstrCustNum As String, ByVal pstrPath As String, ByVal pstrPattern As String) As Boolean
        Dim lblnSuccess As Boolean

        Try

            lblnSuccess = True

            lblnSuccess = mftp.ChangeRemoteDir("WelvaZo")

            lblnSuccess = mftp.ChangeRemoteDir(mftp.Username)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                Return lblnSuccess
            End If

            Dim lstrFilename As String
            Dim lstrFilename2 As String
            Dim lintCount As Integer

            lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
            If lblnSuccess = False Then
                lblnSuccess = mftp.CreateRemoteDir("DACOFF")
                If lblnSuccess = True Then
                    lblnSuccess = mftp.ChangeRemoteDir("DACOFF")
                Else
                    mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
            End If
            Dim lstrFolder As String
            ' With pstrCustNum 4711 the folder is C4711, created on first use.
            lstrFolder = "C" & pstrCustNum
            lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
            If lblnSuccess = False Then
                lblnSuccess = mftp.CreateRemoteDir(lstrFolder)
                If lblnSuccess = True Then
                    lblnSuccess = mftp.ChangeRemoteDir(lstrFolder)
                Else
                    mstrMessage = mstrMessage _
                                & mftp.LastErrorText & vbNewLine
                    Return lblnSuccess
                End If
            End If

            ' With pstrCustNum 4711 the files are C4711.DOR and C4711.ZIP.
            lstrFilename = "C" & pstrCustNum.Trim & ".DOR"
            lstrFilename2 = lstrFilename.Replace(".DOR", ".ZIP")

            Try
                lintCount = mftp.DeleteMatching(lstrFilename)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing control file:" & lstrFilename & vbNewLine
                End If
                lintCount = mftp.DeleteMatching(lstrFilename2)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing zip file:" & lstrFilename2 & vbNewLine
                End If
                lintCount = mftp.DeleteMatching(pstrPattern)
                If lintCount = 0 Then
                    mstrMessage = mstrMessage & "could not delete existing files:" & pstrPattern & vbNewLine
                End If
            Catch ex As Exception
                mstrMessage = mstrMessage & "Error delete existing files:" & ex.Message & vbNewLine
            End Try

            lblnSuccess = mftp.PutFile(pstrPath & "\" & lstrFilename, lstrFilename)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish control file:" & lstrFilename & vbNewLine
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published control file:" & lstrFilename & vbNewLine
            lblnSuccess = mftp.PutFile(pstrPath & "\" & lstrFilename2, lstrFilename2)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish zip file:" & lstrFilename2 & vbNewLine
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published zipped history file:" & lstrFilename2 & vbNewLine

            ' Runs only after both the control file and the ZIP are on the host; a False result
            ' also shows a modal message box.
            lblnSuccess = mftp.MPutFiles(pstrPath & "\" & pstrPattern)
            If lblnSuccess = False Then
                mstrMessage = mstrMessage & "could not publish OSH files:" & pstrPattern & vbNewLine
                mstrMessage = mstrMessage & mftp.LastErrorText & vbNewLine
                MsgBox(mstrMessage)
                Return lblnSuccess
            End If
            mstrMessage = mstrMessage & "Published history files:" & pstrPattern & vbNewLine

            If mstrMessage.Trim.Length > 0 Then
            End If

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

End Class
