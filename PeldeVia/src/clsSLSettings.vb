' Holds the program's settings in one object: database and licence values, host FTP connection
' values, local folder and file names, drop-down texts and an in-memory log. Values start from the
' field initializers. The constructor can move the local folders from a LocalImportPath registry
' value, and the Load methods then overwrite fields from registry keys through registry helpers
' defined elsewhere; matching Save methods write them back. Path, file-name and URL values are
' computed from the current fields each time they are read, so the folder creation and the FTP
' send and fetch methods use whatever was last loaded or set. Most methods catch their own
' exceptions, record the reason in mstrError and return False, so callers read strError after a
' False result.
Imports System.IO

''' <summary>
''' LoadGlobalFromXML, LoadGlobalDefaults and SaveGlobalFilterSettings work through the global
''' instance gclsSLSettings rather than through this instance, so those methods depend on that
''' global and its install path.
''' </summary>
Public Class clsSLSettings
    ''' <summary>
    ''' mstrError and mstrMessage are shared by every method. Some methods clear both at entry and
    ''' others clear only mstrMessage, so an error left by an earlier call can still be in strError
    ''' after a later call succeeds.
    ''' </summary>
    Dim mstrError As String = ""
    Dim mstrMessage As String = ""
    Dim mblnCancel As Boolean = False
    ''' <summary>
    ''' The application domain's base directory, which for a desktop program is the folder of the
    ''' executable. The XML filter methods build their file names under this value.
    ''' </summary>
    Dim mstrInstallPath As String = System.AppDomain.CurrentDomain.BaseDirectory()
    ''' <summary>
    ''' Fixed when the object is created from the product version; strAppVersion only reads it and
    ''' has no setter.
    ''' </summary>
    Dim mstrAppVersion As String = "Version: " & Application.ProductVersion
    Dim mblnAdminMode As Boolean = False
    ''' <summary>
    ''' These three objects stay Nothing until their properties are first read. Each property then
    ''' creates its object and, for the two servers, loads its settings once.
    ''' </summary>
    Dim mobjLicense As VELVEVO.clsSELTAVOLicense
    Dim mobjAuthServer As clsSLROAuthServer
    Dim mobjHostServer As clsSLROHostServer
    ''' <summary>
    ''' Shared by all instances and visible across the assembly as a registry root path; no method
    ''' in this class reads it directly.
    ''' </summary>
    Friend Shared gstrHKEY As String = "HKEY_CURRENT_USER\SOFTWARE\SELTAVO\WELVAZO\"
    ''' <summary>
    ''' LoadGlobalRegistrySettings restores these same four texts whenever a key cannot be read, so
    ''' a failed read resets a value to its default instead of keeping whatever was held before.
    ''' </summary>
    Dim mstrLockManagerName As String = "[ServerName]"
    Dim mstrDBServerName As String = "[ServerName]\SQLExpress"
    Dim mstrLicenseKey As String = "99999-99999-99999"
    Dim mstrDatabaseName As String = "Shakespeare"
    ''' <summary>
    ''' LoadGlobalRegistrySettings uses 14 and 34 as its fallbacks when the two timer keys cannot be
    ''' read, and it converts stored text with Val.
    ''' </summary>
    Dim mintTMInventoryPostSeconds As Integer = 13
    Dim mintTMDailyPostMinutes As Integer = 33
    ''' <summary>
    ''' Kept equal to the global gblnCnnTrusted by the blnTrustedCnn setter and by the last step of
    ''' LoadGlobalRegistrySettings. SaveGlobalRegistrySettings writes the global, not this field.
    ''' </summary>
    Dim mblnTrustedCNN As Boolean = True
    ''' <summary>
    ''' Root of the IN, OUT, COPY and DEVICES subfolders. The constructor sets it to the folder
    ''' above LocalImportPath when that registry value exists.
    ''' </summary>
    Dim mstrLocalPath As String = "c:\SL"

    '======================= clsSLROGlobalSettings Declarations =========
    Dim mblnNewVersion As Boolean = False
    Dim mblnWriteToLog As Boolean = False
    Dim mblnTestCnnOnStart As Boolean = False
    Dim mstrHostFTPSite As String = "orders-ftp.example"
    Dim mstrHostFTPPort As String = "0" 'Val is 0
    ''' <summary>
    ''' Kept as text; the strHostCnnTimeout getter puts "10000" back whenever this is blank.
    ''' </summary>
    Dim mstrHostCnnTimeout As String = "10000"
    ''' <summary>
    ''' Host folder prefix. The In, Out and Devices properties join it to the sub-folder texts by
    ''' plain concatenation, so each sub-folder part carries its own leading slash.
    ''' </summary>
    Dim mstrHostDACFolder As String = "/WelvaZo"
    Dim mstrHostDACFolderIn As String = "/IN"
    Dim mstrHostDACFolderOut As String = "/OUT"
    Dim mstrHostDACFolderDevices As String = "/Devices"
    Dim mstrHostDACFolderCopy As String = "/Copy"
    ''' <summary>
    ''' Used only as the folder after the host folder in the test-file URLs; no Load or Save method
    ''' reads or writes it.
    ''' </summary>
    Dim mstrHostAccount As String = "ACCOUNT_ID"
    Dim mstrHostUsername As String = "FTP_USERNAME"
    Dim mstrHostPassword As String = "FTP_PASSWORD"
    ''' <summary>
    ''' Plain FTP option flags. LoadHostConnectSettings reads them through ConvertBoolean, and
    ''' SaveHostConnectSettings writes them as Boolean values.
    ''' </summary>
    Dim mblnHostUsePassive As Boolean = True
    Dim mblnHostUseBinary As Boolean = True
    Dim mblnHostKeepAlive As Boolean = False
    Dim mblnHostEnableSSL As Boolean = False
    ''' <summary>
    ''' Also passed as the licence level to CheckLicenseKey in LoadLicenseInfo.
    ''' LoadHostConnectSettings sets it back to "Express" when the stored text is empty.
    ''' </summary>
    Dim mstrAppName As String = "Express"
    Dim mstrDACPath As String = "c:\SL"
    ''' <summary>
    ''' These initializers read mstrDACPath. Field initializers run in declaration order, so
    ''' mstrDACPath must stay declared above them. The constructor (Sub New) moves them with a
    ''' LocalImportPath setting.
    ''' </summary>
    Dim mstrDECreatePath As String = (mstrDACPath & "\Create")
    Dim mstrDEPublishPath As String = (mstrDACPath & "\Publish")
    Dim mstrLocalImportPath As String = (mstrDACPath & "\FilesToImport")
    Dim mstrLocalExportPath As String = (mstrDACPath & "\OrdersToExport")
    Dim mstrLocalSavePath As String = (mstrDACPath & "\SavedOrders")
    ''' <summary>
    ''' Stems and extensions are kept apart. The Filename properties join a stem and its extension,
    ''' and the PathFile properties put the import folder in front, so ITEMS and .DAT give
    ''' c:\SL\FilesToImport\ITEMS.DAT by default.
    ''' </summary>
    Dim mstrImportItemFile As String = "ITEMS"
    Dim mstrImportItemFileExt As String = ".DAT"
    Dim mstrImportClassesFile As String = "CLASSES"
    Dim mstrImportClassesFileExt As String = ".DAT"
    Dim mstrImportCustFile As String = "CUSTS"
    Dim mstrImportCustFileExt As String = ".DAT"
    Dim mstrImportUPCFile As String = "SCANS"
    Dim mstrImportUPCFileExt As String = ".DAT"
    Dim mstrImportPriceFile As String = "PRICE"
    Dim mstrImportPriceFileExt As String = ".PRC"
    Dim mstrTestFile As String = "Test.DAT" 'Local Filename for Local Export folder including ext
    ''' <summary>
    ''' This field and mstrDevicePathFile are fixed from the export path when the object is created.
    ''' The strTestPathFile property rebuilds the path from the current export folder instead of
    ''' reading this field.
    ''' </summary>
    Dim mstrTestPathFile As String = (mstrLocalExportPath & "\" & mstrTestFile) 'sent TO HOST Export Folder
    Dim mstrDeviceFile As String = "Device.DAT" 'Local Filename for PC Folder including ext
    Dim mstrDevicePathFile As String = (mstrLocalExportPath & "\" & mstrDeviceFile) 'sent FROM HOST Device Folder
    ''' <summary>
    ''' These positions in the drop-downs equal the enum values, so the default 5 is
    ''' enumDownloadMethod.inte6FTPControl and 1 is enumMode.inteSalesrep.
    ''' </summary>
    Dim mintUploadMethodIndex As Integer = 0
    ''' <summary>
    ''' Each read of strUploadMethod, strDownloadMethod or strMode overwrites its matching field, so
    ''' it holds only the last text looked up.
    ''' </summary>
    Dim mstrUploadMethod As String = ""
    Dim mintDownloadMethodIndex As Integer = 5
    Dim mstrDownloadMethod As String = ""
    Dim mintModeIndex As Integer = 1
    Dim mstrMode As String = ""

#Region " clsSLROGlobalSettings "

    ''' <summary>
    ''' Numbered from 0 in the same order LoadDownloadMethodCBO adds the texts, so a combo position
    ''' is the enum value. inteCount is the number of real members and is the loop bound, so any new
    ''' member must go before it and raise its value.
    ''' </summary>
    Public Enum enumDownloadMethod
        inte1NetThenWeb = 0
        inte2WebThenNet = 1
        inte3WebOnly = 2
        inte4NetOnly = 3
        inte5Dos = 4
        inte6FTPControl = 5
        inteCount = 6
    End Enum

    ''' <summary>
    ''' Same layout as enumDownloadMethod: inteCount (4) bounds the loop in LoadUploadMethodCBO and
    ''' must stay last.
    ''' </summary>
    Public Enum enumUploadMethod
        inte1FTPWebReq = 0
        inte2WebClient = 1
        inte3DOS = 2
        inte4FTPControl = 3
        inteCount = 4
    End Enum

    ''' <summary>
    ''' inteCount (3) bounds the loop in LoadModeCBO, and the other values are combo positions.
    ''' </summary>
    Public Enum enumMode
        inteCustomer = 0
        inteSalesrep = 1
        inteCorporate = 2
        inteCount = 3
    End Enum


#End Region
#Region " clsSLSettings "

    ''' <summary>
    ''' Collection device port as text, loaded and saved under the ColDevPort key.
    ''' </summary>
    Dim mstrColDevPort As String = "0"
    Dim mintScanType As Integer = 0
    ''' <summary>
    ''' These two fields are declared without a type, so they are Object fields that hold strings.
    ''' The constructor moves both beside the folder above LocalImportPath.
    ''' </summary>
    Dim mstrPathFileLoadText = "C:\SL\DEItems.txt"
    Dim mstrPathFileLoadCSV = "C:\SL\DEItems.csv"

#End Region

    '========================= Properties =======================================
#Region " Properties "

    Public Property strError() As String
        Get
            Return mstrError
        End Get
        Set(ByVal value As String)
            mstrError = value
        End Set
    End Property

    Public Property strMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal value As String)
            mstrMessage = value
        End Set
    End Property

    Public Property blnCancel() As Boolean
        Get
            Return mblnCancel
        End Get
        Set(ByVal value As Boolean)
            mblnCancel = value
        End Set
    End Property

    ''' <summary>
    ''' Settable, so a new value changes where the XML filter methods look. Those methods read it
    ''' from the global instance, so setting it here matters only when this object is that global.
    ''' </summary>
    Public Property strInstallPath() As String
        Get
            Return mstrInstallPath
        End Get
        Set(ByVal value As String)
            mstrInstallPath = value
        End Set
    End Property

    Public ReadOnly Property strAppVersion() As String
        Get
            Return mstrAppVersion
        End Get
    End Property

    Public Property blnAdminMode() As Boolean
        Get
            Return mblnAdminMode
        End Get
        Set(ByVal value As Boolean)
            mblnAdminMode = value
        End Set
    End Property

    ''' <summary>
    ''' Creating the object on first read means the getter never returns Nothing. Assigning Nothing
    ''' through the setter just makes the next read build a new object.
    ''' </summary>
    Public Property objLicense() As VELVEVO.clsSELTAVOLicense
        Get
            If mobjLicense Is Nothing Then
                mobjLicense = New VELVEVO.clsSELTAVOLicense
            End If
            Return mobjLicense
        End Get
        Set(ByVal value As VELVEVO.clsSELTAVOLicense)
            mobjLicense = value
        End Set
    End Property

    ''' <summary>
    ''' Built once on first read, which loads authentication settings and then activation settings
    ''' in that order. Later reads return the same object and never load again, and the property has
    ''' no setter to replace it.
    ''' </summary>
    Public ReadOnly Property objAuthServer() As clsSLROAuthServer
        Get
            If mobjAuthServer Is Nothing Then
                mobjAuthServer = New clsSLROAuthServer
                mobjAuthServer.LoadAuthenticationSettings()
                mobjAuthServer.LoadActivationSettings()  'load activation file D'
            End If
            Return mobjAuthServer
        End Get
    End Property

    ''' <summary>
    ''' Built on first read, which loads its host settings once. This property never reloads them
    ''' afterwards.
    ''' </summary>
    Public ReadOnly Property objHostServer() As clsSLROHostServer
        Get
            If mobjHostServer Is Nothing Then
                mobjHostServer = New clsSLROHostServer
                mobjHostServer.LoadHostSettings()
            End If
            Return mobjHostServer
        End Get
    End Property

    Public Property blnTrustedCnn() As Boolean
        Get
            Return mblnTrustedCNN
        End Get
        Set(ByVal value As Boolean)
            mblnTrustedCNN = value
            ' Keeps the global in step with the field. SaveGlobalRegistrySettings saves the
            ' global, so a value stored only in the field would not be saved.
            gblnCnnTrusted = value
        End Set
    End Property

    ''' <summary>
    ''' Used as the key in LoadLicenseInfo and shown in that method's failure message.
    ''' </summary>
    Public Property strLicenseKey() As String
        Get
            Return mstrLicenseKey
        End Get
        Set(ByVal value As String)
            mstrLicenseKey = value
        End Set
    End Property

    Public Property strLockManagerName() As String
        Get
            Return mstrLockManagerName
        End Get
        Set(ByVal value As String)
            mstrLockManagerName = value
        End Set
    End Property

    Public Property strDBServerName() As String
        Get
            Return mstrDBServerName
        End Get
        Set(ByVal value As String)
            mstrDBServerName = value
        End Set
    End Property

    Public Property strDatabaseName() As String
        Get
            Return mstrDatabaseName
        End Get
        Set(ByVal value As String)
            mstrDatabaseName = value
        End Set
    End Property


    ''' <summary>
    ''' Saved as an Integer by SaveGlobalRegistrySettings and read back through Val by
    ''' LoadGlobalRegistrySettings.
    ''' </summary>
    Public Property intTMInventoryPostSeconds() As Integer
        Get
            Return mintTMInventoryPostSeconds
        End Get
        Set(ByVal value As Integer)
            mintTMInventoryPostSeconds = value
        End Set
    End Property

    Public Property intTMDailyPostMinutes() As Integer
        Get
            Return mintTMDailyPostMinutes
        End Get
        Set(ByVal value As Integer)
            mintTMDailyPostMinutes = value
        End Set
    End Property

#End Region

#Region " clsSLROGlobalSettings " 'SAVE/LOAD MODULE'

    ''' <summary>
    ''' Reads seven encrypted registry keys in turn, giving each read the current field as its third
    ''' argument and mstrError for its error text. A successful read is trimmed or converted into
    ''' the field, and a failed one sets a fixed fallback; a failed read does not stop the others.
    ''' The result is True unless a conversion throws, so a missing key does not show up in the
    ''' return value.
    ''' </summary>
    Public Function LoadGlobalRegistrySettings() As Boolean
        Dim lstrValue As String
        Try
            lstrValue = ""
            If LoadRegistryValueWithEncryption("LockManagerName", lstrValue, mstrLockManagerName, mstrError) Then
                mstrLockManagerName = lstrValue.Trim
            Else
                mstrLockManagerName = "[ServerName]"
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("LicenseKey", lstrValue, mstrLicenseKey, mstrError) Then
                mstrLicenseKey = lstrValue.Trim
            Else
                mstrLicenseKey = "99999-99999-99999"
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("DBServerName", lstrValue, mstrDBServerName, mstrError) Then
                mstrDBServerName = lstrValue.Trim
            Else
                mstrDBServerName = "[ServerName]\SQLExpress"
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("DatabaseName", lstrValue, mstrDatabaseName, mstrError) Then
                mstrDatabaseName = lstrValue.Trim
            Else
                mstrDatabaseName = "Shakespeare"
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("TMInventoryPostSeconds", lstrValue, mintTMInventoryPostSeconds, mstrError) Then
                ' Val reads the leading number and stops at the first character it cannot use, so
                ' "20s" gives 20 and "abc" gives 0. A fractional text such as "12.7" is rounded
                ' when it is stored into the Integer, giving 13.
                mintTMInventoryPostSeconds = Val(lstrValue)
            Else
                mintTMInventoryPostSeconds = 14
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("TMDailyPostMinutes", lstrValue, mintTMDailyPostMinutes, mstrError) Then
                mintTMDailyPostMinutes = Val(lstrValue)
            Else
                mintTMDailyPostMinutes = 34
            End If

            lstrValue = ""
            If LoadRegistryValueWithEncryption("TrustedCnn", lstrValue, mblnTrustedCNN, mstrError) Then
                ' Implicit conversion of text to Boolean: "True" or "False" in any letter case
                ' converts, and so does a number, which is True unless it is 0. Any other text
                ' throws into the Catch before gblnCnnTrusted is updated, so the function returns
                ' False.
                mblnTrustedCNN = lstrValue
            Else
                mblnTrustedCNN = True
            End If
            ' Runs after all seven reads, so on every pass that reaches it the global follows the
            ' loaded or fallback value.
            gblnCnnTrusted = mblnTrustedCNN

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the licence key with the VELVEVO licence server for this database. When the key is
    ''' accepted, the program's expiration becomes the licence's.
    ''' </summary>
    Public Function LoadLicenseInfo() As Boolean
        Try
            ' The check receives local copies, and the global expiration changes only at the
            ' assignment after a key is accepted. A rejected key or an exception leaves
            ' gdateExpiration as it was.
            Dim strLevel As String = mstrAppName
            Dim strKey As String = mstrLicenseKey
            Dim dteExpired As Date = gdateExpiration
            ' Reading objLicense creates the licence object on first use. The lock manager,
            ' database server and database name are set on it before the check, from the fields
            ' that LoadGlobalRegistrySettings fills.
            objLicense.set_strLMServer(mstrLockManagerName)
            objLicense.set_strDBServer(mstrDBServerName)
            objLicense.set_strDBName(mstrDatabaseName)
            If Not objLicense.CheckLicenseKey(strLevel, strKey, dteExpired) Then
                mstrError = "The licence key " & mstrLicenseKey & " was not accepted."
                Return False
            End If
            gdateExpiration = dteExpired
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the same seven keys that LoadGlobalRegistrySettings reads. The result of each write
    ''' is ignored, so later writes still run after a failed one and the function returns True
    ''' unless an exception is thrown.
    ''' </summary>
    Public Function SaveGlobalRegistrySettings() As Boolean
        Try
            'save All Over Secured Registry and Save Globally'
            SetRegistryValueWithEncryption("LockManagerName", mstrLockManagerName, mstrError)
            SetRegistryValueWithEncryption("LicenseKey", mstrLicenseKey, mstrError)
            SetRegistryValueWithEncryption("DBServerName", mstrDBServerName, mstrError)
            SetRegistryValueWithEncryption("DatabaseName", mstrDatabaseName, mstrError)
            SetRegistryValueWithEncryption("TMInventoryPostSeconds", mintTMInventoryPostSeconds, mstrError)
            SetRegistryValueWithEncryption("TMDailyPostMinutes", mintTMDailyPostMinutes, mstrError)
            ' Saves the global gblnCnnTrusted, which the blnTrustedCnn setter and
            ' LoadGlobalRegistrySettings keep equal to mblnTrustedCNN.
            SetRegistryValueWithEncryption("TrustedCnn", gblnCnnTrusted, mstrError) 'Save Locally and Globally'

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The local folders stand beside the import folder (LocalImportPath, by default
    ''' mstrDACPath\FilesToImport), so a LocalImportPath setting moves them all.
    ''' </summary>
    Public Sub New()
        Dim lstrValue As String = ""
        ' Only a stored, non-empty value moves the folders; otherwise the initializer defaults
        ' under c:\SL stay. For "D:\Data\FilesToImport", GetDirectoryName gives "D:\Data", so
        ' exports go to D:\Data\OrdersToExport and the load files become D:\Data\DEItems.txt and
        ' D:\Data\DEItems.csv.
        If LoadRegistryValue("LocalImportPath", lstrValue, "", mstrError) AndAlso lstrValue <> "" Then
            ' The import path is kept exactly as stored, so its last folder need not be named
            ' FilesToImport. The local root and the base folder both become its parent.
            mstrDACPath = IO.Path.GetDirectoryName(lstrValue) : mstrLocalPath = mstrDACPath : mstrLocalImportPath = lstrValue
            mstrDECreatePath = mstrDACPath & "\Create" : mstrDEPublishPath = mstrDACPath & "\Publish"
            ' LoadHostConnectSettings can later replace the import, export and save folders again
            ' from their own registry keys. A non-empty key there wins over what is set here.
            mstrLocalExportPath = mstrDACPath & "\OrdersToExport" : mstrLocalSavePath = mstrDACPath & "\SavedOrders"
            mstrPathFileLoadText = mstrDACPath & "\DEItems.txt" : mstrPathFileLoadCSV = mstrDACPath & "\DEItems.csv"
        End If
    End Sub

    ''' <summary>
    ''' Loads the host connection keys first and the collection device keys second. A False from
    ''' either call is turned into an exception carrying its mstrError, so the device settings are
    ''' not read after a host failure, and mstrMessage stays empty on any failure.
    ''' </summary>
    Public Function LoadSettings() As Boolean
        Dim lstrValue As String = ""
        Try
            mstrMessage = ""
            If Not LoadHostConnectSettings() Then Throw New Exception(mstrError) 'connection'

            If Not LoadCollectionDeviceSettings() Then Throw New Exception(mstrError) 'device

            mstrMessage = "Settings loaded."

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Setting the path creates it and its four subfolders at once. The setter ignores the result
    ''' of CreateSubfolders, so a creation failure is recorded only in mstrError.
    ''' </summary>
    Property strLocalPath() As String
        Get
            Return mstrLocalPath
        End Get
        Set(ByVal value As String)
            mstrLocalPath = value
            CreateSubfolders()
        End Set
    End Property

    Public ReadOnly Property strLocalInPath() As String
        Get
            ' Computed on each read from mstrLocalPath, so c:\SL gives c:\SL\IN. The OUT, COPY and
            ' DEVICES properties below follow the same rule.
            Return (mstrLocalPath & "\IN")
        End Get
    End Property

    Public ReadOnly Property strLocalOutPath() As String
        Get
            Return (mstrLocalPath & "\OUT")
        End Get
    End Property

    Public ReadOnly Property strLocalCopyPath() As String
        Get
            Return (mstrLocalPath & "\COPY")
        End Get
    End Property

    Public ReadOnly Property strLocalDevicesPath() As String
        Get
            Return (mstrLocalPath & "\DEVICES")
        End Get
    End Property

    ''' <summary>
    ''' Creates the root and then IN, OUT, COPY and DEVICES in that order, skipping any folder that
    ''' already exists. The first exception jumps to the Catch, so the folders after it are not
    ''' attempted and mstrError holds the reason.
    ''' </summary>
    Public Function CreateSubfolders() As Boolean
        Try
            If Not Directory.Exists(strLocalPath) Then
                Directory.CreateDirectory(strLocalPath)
            End If

            If Not Directory.Exists(strLocalInPath) Then
                Directory.CreateDirectory(strLocalInPath)
            End If

            If Not Directory.Exists(strLocalOutPath) Then
                Directory.CreateDirectory(strLocalOutPath)
            End If

            If Not Directory.Exists(strLocalCopyPath) Then
                Directory.CreateDirectory(strLocalCopyPath)
            End If

            If Not Directory.Exists(strLocalDevicesPath) Then
                Directory.CreateDirectory(strLocalDevicesPath)
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function


    '=================================================== 
    '   ======''SERVER MODULE settings

    Public ReadOnly Property strPath() As String
        Get
            ' Returns the base folder, which the constructor may have moved. strLocalPath is a
            ' separate field that the constructor sets to the same value.
            Return mstrDACPath
        End Get
    End Property

    ''' <summary>
    ''' Settable on its own. The initializers and the constructor derive it from the base folder,
    ''' but setting it later does not move the other folders, and setting them does not move this
    ''' one.
    ''' </summary>
    Public Property strDECreatePath() As String
        Get
            Return mstrDECreatePath
        End Get
        Set(ByVal value As String)
            mstrDECreatePath = value
        End Set
    End Property

    Public Property strDEPublishPath() As String
        Get
            Return mstrDEPublishPath
        End Get
        Set(ByVal value As String)
            mstrDEPublishPath = value
        End Set
    End Property

    ''' <summary>
    ''' Built on every read from the import folder and the item stem and extension, so a change to
    ''' any of the three takes effect at once. With the defaults this is
    ''' c:\SL\FilesToImport\ITEMS.DAT.
    ''' </summary>
    Public ReadOnly Property strItemPathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportItemFile & strImportItemFileExt)
        End Get
    End Property

    Public ReadOnly Property strClassesPathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportClassesFile & strImportClassesFileExt)
        End Get
    End Property

    Public ReadOnly Property strCustomerPathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportCustFile & strImportCustFileExt)
        End Get
    End Property


    Public ReadOnly Property strUPCPathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportUPCFile & strImportUPCFileExt)
        End Get
    End Property

    ''' <summary>
    ''' Uses the price stem with a fixed .ZIP extension and does not use strImportPriceFileExt. The
    ''' defaults give ...\PRICE.ZIP beside the ...\PRICE.PRC of strPricePathFile.
    ''' </summary>
    Public ReadOnly Property strZippedPricePathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportPriceFile & ".ZIP")
        End Get
    End Property

    Public ReadOnly Property strPricePathFile() As String
        Get
            Return (strLocalImportPath & "\" & strImportPriceFile & strImportPriceFileExt)
        End Get
    End Property

    Public ReadOnly Property strOrderPathFile() As String
        Get
            ' The file name is fixed; only the export folder part changes.
            Return (strLocalExportPath & "\S01L.100")
        End Get
    End Property

    Public ReadOnly Property strTestPathFile() As String
        Get
            ' Rebuilt from the current export folder on each read. CreateLocalTestFile,
            ' DeleteLocalTestFile and the test-file senders all use this property, so they agree
            ' on the file.
            Return (strLocalExportPath & "\" & mstrTestFile)
        End Get
    End Property

    Public ReadOnly Property strTestFile() As String
        Get
            Return (mstrTestFile)
        End Get
    End Property


#End Region

#Region " clsSLROExpressSettings "

    Public Property blnNewVersion() As Boolean 'new version of host rules'
        Get
            Return mblnNewVersion
        End Get
        Set(ByVal value As Boolean)
            mblnNewVersion = value
        End Set
    End Property


    ''' <summary>
    ''' Only stored, loaded and saved in this class; WriteToLogFile appends to the in-memory log
    ''' without checking it.
    ''' </summary>
    Public Property blnWriteToLog() As Boolean
        Get
            Return mblnWriteToLog
        End Get
        Set(ByVal value As Boolean)
            mblnWriteToLog = value
        End Set
    End Property

    Public Property blnTestCnnOnStart() As Boolean
        Get
            Return mblnTestCnnOnStart
        End Get
        Set(ByVal value As Boolean)
            mblnTestCnnOnStart = value
        End Set
    End Property

    Public Property strHostFTPSite() As String
        Get
            Return mstrHostFTPSite
        End Get
        Set(ByVal value As String)
            mstrHostFTPSite = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, and the senders decide from it whether a port goes into the URL. Most use Val
    ''' and treat 0 or blank as no port; SendLocalTestFile and SendLocalTestFileNew also skip 21;
    ''' SendScansFile, SendItemsFile and SendCustsFile compare the text with "0".
    ''' </summary>
    Public Property strHostFTPPort() As String
        Get
            Return mstrHostFTPPort
        End Get
        Set(ByVal value As String)
            mstrHostFTPPort = value
        End Set
    End Property

    Public Property strHostCnnTimeout() As String
        Get
            ' A blank or all-space value is replaced by "10000" and stored back, so this getter
            ' never returns blank text. The stored text is not checked to be a number.
            If mstrHostCnnTimeout.Trim.Length = 0 Then
                mstrHostCnnTimeout = "10000"
            End If
            Return mstrHostCnnTimeout
        End Get
        Set(ByVal value As String)
            mstrHostCnnTimeout = value
        End Set
    End Property

    Public Property strHostDACFolder() As String
        Get
            Return mstrHostDACFolder
        End Get
        Set(ByVal value As String)
            mstrHostDACFolder = value
        End Set
    End Property

    Public ReadOnly Property strHostDACFolderIn() As String
        Get
            ' Joins the two folder parts, so the defaults give "/WelvaZo/IN".
            Return (mstrHostDACFolder + mstrHostDACFolderIn)
        End Get

    End Property

    Public ReadOnly Property strHostDACFolderOut() As String
        Get
            ' Joins the two folder parts, so the defaults give "/WelvaZo/OUT".
            Return (mstrHostDACFolder + mstrHostDACFolderOut)
        End Get

    End Property

    Public ReadOnly Property strHostDACFolderDevices() As String
        Get
            ' Joins the two folder parts, so the defaults give "/WelvaZo/Devices".
            Return (mstrHostDACFolder + mstrHostDACFolderDevices)
        End Get
    End Property

    Public Property blnHostUsePassive() As Boolean
        Get
            Return mblnHostUsePassive
        End Get
        Set(ByVal value As Boolean)
            mblnHostUsePassive = value
        End Set
    End Property

    Public Property blnHostUseBinary() As Boolean
        Get
            Return mblnHostUseBinary
        End Get
        Set(ByVal value As Boolean)
            mblnHostUseBinary = value
        End Set
    End Property

    Public Property blnHostKeepAlive() As Boolean
        Get
            Return mblnHostKeepAlive
        End Get
        Set(ByVal value As Boolean)
            mblnHostKeepAlive = value
        End Set
    End Property

    Public Property blnHostEnableSSL() As Boolean
        Get
            Return mblnHostEnableSSL
        End Get
        Set(ByVal value As Boolean)
            mblnHostEnableSSL = value
        End Set
    End Property


    Public Property strHostUsername() As String
        Get
            Return mstrHostUsername
        End Get
        Set(ByVal value As String)
            mstrHostUsername = value
        End Set
    End Property

    ''' <summary>
    ''' Held as plain text in memory and returned as it is.
    ''' </summary>
    Public Property strHostPassword() As String
        Get
            Return mstrHostPassword
        End Get
        Set(ByVal value As String)
            mstrHostPassword = value
        End Set
    End Property

    Public Property strAppName() As String
        Get
            Return mstrAppName
        End Get
        Set(ByVal value As String)
            mstrAppName = value
        End Set
    End Property

    ''' <summary>
    ''' Export folder for the test, inventory, sales and order files. CreateLocalTestFile creates it
    ''' when it is missing.
    ''' </summary>
    Public Property strLocalExportPath() As String
        Get
            Return mstrLocalExportPath
        End Get
        Set(ByVal value As String)
            mstrLocalExportPath = value
        End Set
    End Property

    ''' <summary>
    ''' Folder part of every import path: items, classes, customers, scans and both price files.
    ''' </summary>
    Public Property strLocalImportPath() As String
        Get
            Return mstrLocalImportPath
        End Get
        Set(ByVal value As String)
            mstrLocalImportPath = value
        End Set
    End Property

    Public Property strLocalSavePath() As String
        Get
            Return mstrLocalSavePath
        End Get
        Set(ByVal value As String)
            mstrLocalSavePath = value
        End Set
    End Property


    '========================   FileName settings

    Public ReadOnly Property strItemFilename() As String
        Get
            ' Stem plus extension with no folder. SendItemsFile uses it as the remote file name.
            Return (strImportItemFile & strImportItemFileExt)
        End Get
    End Property

    Public Property strImportItemFile() As String
        Get
            Return mstrImportItemFile
        End Get
        Set(ByVal value As String)
            mstrImportItemFile = value
        End Set
    End Property

    Public Property strImportItemFileExt() As String
        Get
            Return mstrImportItemFileExt
        End Get
        Set(ByVal value As String)
            mstrImportItemFileExt = value
        End Set
    End Property


    Public Property strImportClassesFile() As String
        Get
            Return mstrImportClassesFile
        End Get
        Set(ByVal value As String)
            mstrImportClassesFile = value
        End Set
    End Property

    Public Property strImportClassesFileExt() As String
        Get
            Return mstrImportClassesFileExt
        End Get
        Set(ByVal value As String)
            mstrImportClassesFileExt = value
        End Set
    End Property

    Public ReadOnly Property strClassesFilename() As String
        Get
            Return (strImportClassesFile & strImportClassesFileExt)
        End Get
    End Property

    Public ReadOnly Property strInventoryFilename() As String
        Get
            ' Built from today's date on each read: the year, then the month and day padded to two
            ' digits, so month 3 and day 5 give INVyyyy0305.CSV. Reads on either side of midnight
            ' give different names, so a caller that needs one name should read it once.
            Return ("INV" & Now.Date.Year & Now.Date.Month.ToString.PadLeft(2, "0") & Now.Date.Day.ToString.PadLeft(2, "0") & ".CSV")
        End Get
    End Property

    Public ReadOnly Property strInventoryPathFile() As String
        Get
            Return (strLocalExportPath & "\" & strInventoryFilename)
        End Get
    End Property

    Public ReadOnly Property strSalesFilename() As String
        Get
            ' Same date pattern as strInventoryFilename with a SALES prefix, and it also changes
            ' at midnight.
            Return ("SALES" & Now.Date.Year & Now.Date.Month.ToString.PadLeft(2, "0") & Now.Date.Day.ToString.PadLeft(2, "0") & ".CSV")
        End Get
    End Property
    Public ReadOnly Property strSalesPathFile() As String
        Get
            Return (strLocalExportPath & "\" & strSalesFilename)
        End Get
    End Property
    Public ReadOnly Property strCustomerFilename() As String
        Get
            Return (strImportCustFile & strImportCustFileExt)
        End Get
    End Property

    Public Property strImportCustFile() As String
        Get
            Return mstrImportCustFile
        End Get
        Set(ByVal value As String)
            mstrImportCustFile = value
        End Set
    End Property

    Public Property strImportCustFileExt() As String
        Get
            Return mstrImportCustFileExt
        End Get
        Set(ByVal value As String)
            mstrImportCustFileExt = value
        End Set
    End Property

    Public ReadOnly Property strUPCFilename() As String
        Get
            Return (strImportUPCFile & strImportUPCFileExt)
        End Get
    End Property

    Public Property strImportUPCFile() As String
        Get
            Return mstrImportUPCFile
        End Get
        Set(ByVal value As String)
            mstrImportUPCFile = value
        End Set
    End Property

    Public Property strImportUPCFileExt() As String
        Get
            Return mstrImportUPCFileExt
        End Get
        Set(ByVal value As String)
            mstrImportUPCFileExt = value
        End Set
    End Property


    Public ReadOnly Property strPriceFilename() As String
        Get
            Return (strImportPriceFile & strImportPriceFileExt)
        End Get
    End Property

    Public Property strImportPriceFile() As String
        Get
            Return mstrImportPriceFile
        End Get
        Set(ByVal value As String)
            mstrImportPriceFile = value
        End Set
    End Property

    Public Property strImportPriceFileExt() As String
        Get
            Return mstrImportPriceFileExt
        End Get
        Set(ByVal value As String)
            mstrImportPriceFileExt = value
        End Set
    End Property

    '=======  Drop Down Lists

    Public Property intUploadMethodIndex() As Integer
        Get
            Return mintUploadMethodIndex
        End Get
        Set(ByVal value As Integer)
            mintUploadMethodIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Declared Default, so indexing an instance directly, as in settings(2), returns this text.
    ''' Any number outside 0 to 3 gives "Method Undefined". The text is stored in mstrUploadMethod
    ''' before it is returned.
    ''' </summary>
    Default Public ReadOnly Property strUploadMethod(ByVal pint As Integer) As String
        Get
            Select Case pint
                Case enumUploadMethod.inte1FTPWebReq
                    mstrUploadMethod = "Use Method 1- FTPWebRequest"
                Case enumUploadMethod.inte2WebClient
                    mstrUploadMethod = "Use Method 2- WebClient"
                Case enumUploadMethod.inte3DOS
                    mstrUploadMethod = "Use Method 3-DOS"
                Case enumUploadMethod.inte4FTPControl
                    mstrUploadMethod = "Use Method 4-FTP Control"
                Case Else
                    mstrUploadMethod = "Method Undefined"
            End Select
            Return mstrUploadMethod
        End Get
    End Property

    ''' <summary>
    ''' Clears the combo and then adds one text for each value from 0 to inteCount - 1, four in all,
    ''' in enum order. A combo's SelectedIndex therefore equals the enumUploadMethod value, and
    ''' calling this again does not duplicate items.
    ''' </summary>
    Public Function LoadUploadMethodCBO(ByRef pcbo As ComboBox) As Boolean
        Try
            mstrMessage = ""
            pcbo.Items.Clear()
            For intI As Integer = 0 To clsSLSettings.enumUploadMethod.inteCount - 1
                pcbo.Items.Add(strUploadMethod(intI))
            Next

            mstrMessage = "CBO loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Property intDownloadMethodIndex() As Integer 'this is smaller INT number'
        Get
            Return mintDownloadMethodIndex
        End Get
        Set(ByVal value As Integer)
            mintDownloadMethodIndex = value
        End Set
    End Property

    Public ReadOnly Property strDownloadMethod(ByVal pint As Integer) As String
        Get
            ' The texts are numbered one above the enum values, so value 5 gives "Use Method 6-FTP
            ' Control". Any number outside 0 to 5 gives the undefined text.
            Select Case pint
                Case enumDownloadMethod.inte1NetThenWeb
                    mstrDownloadMethod = "Use Method 1-Net Combo"
                Case enumDownloadMethod.inte2WebThenNet
                    mstrDownloadMethod = "Use Method 2-MyC Combo"
                Case enumDownloadMethod.inte3WebOnly
                    mstrDownloadMethod = "Use Method 3-MyC"
                Case enumDownloadMethod.inte4NetOnly
                    mstrDownloadMethod = "Use Method 4-Net"
                Case enumDownloadMethod.inte5Dos
                    mstrDownloadMethod = "Use Method 5-Dos"
                Case enumDownloadMethod.inte6FTPControl
                    mstrDownloadMethod = "Use Method 6-FTP Control"
                Case Else
                    mstrDownloadMethod = "Use Method Undefined"

            End Select
            Return mstrDownloadMethod
        End Get
    End Property

    ''' <summary>
    ''' Same steps as LoadUploadMethodCBO with six entries, so the default index 5 points at the
    ''' last one.
    ''' </summary>
    Public Function LoadDownloadMethodCBO(ByRef pcbo As ComboBox) As Boolean
        Try
            mstrMessage = ""
            pcbo.Items.Clear()
            For intI As Integer = 0 To clsSLSettings.enumDownloadMethod.inteCount - 1
                pcbo.Items.Add(strDownloadMethod(intI))
            Next

            mstrMessage = "CBO loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    '================================================================== LOAD/SAVE HOST CONNECT SETTINGS
    Public Function LoadHostConnectSettings() As Boolean
        ' Reads each host key with LoadRegistryValue, passing the current field as the third
        ' argument. A False from any read throws, so the keys after it keep their earlier values
        ' and the function returns False with that read's error. An empty result leaves a field as
        ' it was, except AppName, which falls back to "Express". Booleans go through
        ' ConvertBoolean, and the two method indexes are converted from text implicitly.
        Dim lstrValue As String
        Try
            'clsSLROGlobalSettings'
            lstrValue = ""
            mstrMessage = ""
            If Not LoadRegistryValue("NewVersion", lstrValue, mblnNewVersion, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnNewVersion = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("WriteToLog", lstrValue, mblnWriteToLog, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnWriteToLog = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("TestCnnOnStart", lstrValue, mblnTestCnnOnStart, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnTestCnnOnStart = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("HostFTPSite", lstrValue, mstrHostFTPSite, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostFTPSite = lstrValue

            If Not LoadRegistryValue("HostFTPPort", lstrValue, mstrHostFTPPort, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostFTPPort = lstrValue

            If Not LoadRegistryValue("HostCnnTimeout", lstrValue, mstrHostCnnTimeout, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostCnnTimeout = lstrValue

            If Not LoadRegistryValue("HostDACFolder", lstrValue, mstrHostDACFolder, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostDACFolder = lstrValue

            If Not LoadRegistryValue("HostUsername", lstrValue, mstrHostUsername, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostUsername = lstrValue

            If Not LoadRegistryValue("HostPassword", lstrValue, mstrHostPassword, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrHostPassword = lstrValue

            If Not LoadRegistryValue("HostUsePassive", lstrValue, mblnHostUsePassive, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnHostUsePassive = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("HostUseBinary", lstrValue, mblnHostUseBinary, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnHostUseBinary = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("HostKeepAlive", lstrValue, mblnHostKeepAlive, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnHostKeepAlive = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("HostEnableSSL", lstrValue, mblnHostEnableSSL, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mblnHostEnableSSL = ConvertBoolean(lstrValue)

            If Not LoadRegistryValue("DownloadMethodIndex", lstrValue, mintDownloadMethodIndex, mstrError) Then Throw New Exception(mstrError)
            ' Implicit conversion from text to Integer: "3" gives 3, "2.5" rounds to 2, and
            ' non-numeric text throws into the Catch, leaving the remaining keys unread.
            If lstrValue <> "" Then mintDownloadMethodIndex = lstrValue

            If Not LoadRegistryValue("UploadMethodIndex", lstrValue, mintUploadMethodIndex, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mintUploadMethodIndex = lstrValue

            If Not LoadRegistryValue("AppName", lstrValue, mstrAppName, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrAppName = lstrValue Else mstrAppName = "Express"
            'removed path from product

            If Not LoadRegistryValue("LocalImportPath", lstrValue, mstrLocalImportPath, mstrError) Then Throw New Exception(mstrError)
            ' These keys can override the folders the constructor set. An empty value keeps the
            ' constructor's or initializer's path.
            If lstrValue <> "" Then mstrLocalImportPath = lstrValue

            If Not LoadRegistryValue("LocalExportPath", lstrValue, mstrLocalExportPath, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrLocalExportPath = lstrValue

            If Not LoadRegistryValue("LocalSavePath", lstrValue, mstrLocalSavePath, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrLocalSavePath = lstrValue

            'mstrImportItemFile mstrImportItemFileExt'
            If Not LoadRegistryValue("ImportItemFile", lstrValue, mstrImportItemFile, mstrError) Then Throw New Exception(mstrError)
            ' Only the item, customer and scan file names are read here. The classes and price
            ' file names are not read and keep their current values.
            If lstrValue <> "" Then mstrImportItemFile = lstrValue

            If Not LoadRegistryValue("ImportItemFileExt", lstrValue, mstrImportItemFileExt, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrImportItemFileExt = lstrValue


            If Not LoadRegistryValue("ImportCustFile", lstrValue, mstrImportCustFile, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrImportCustFile = lstrValue

            If Not LoadRegistryValue("ImportCustFileExt", lstrValue, mstrImportCustFileExt, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrImportCustFileExt = lstrValue


            If Not LoadRegistryValue("ImportUPCFile", lstrValue, mstrImportUPCFile, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrImportUPCFile = lstrValue

            If Not LoadRegistryValue("ImportUPCFileExt", lstrValue, mstrImportUPCFileExt, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrImportUPCFileExt = lstrValue

            mstrMessage = "Settings loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function ConvertBoolean(ByVal pstr As String) As Boolean
        Try
            ' Case-insensitive match on "TRUE": "true" and "True" give True, while "1", "yes" or
            ' any other text gives False. A Nothing argument makes ToUpper throw; that is caught,
            ' recorded in mstrError, and also gives False.
            If pstr.ToUpper = "TRUE" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function SaveHostConnectSettings() As Boolean
        ' Writes the keys in the order LoadHostConnectSettings reads them, through the encrypting
        ' writer. The first write that returns False stops the save, so the keys after it keep
        ' whatever was stored before, and the stored set can mix old and new values.
        Dim lstrValue As String
        Try
            'clsSLROGlobalSettings'
            lstrValue = ""
            mstrMessage = ""
            If Not SetRegistryValueWithEncryption("NewVersion", mblnNewVersion, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("WriteToLog", mblnWriteToLog, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("TestCnnOnStart", mblnTestCnnOnStart, mstrError) Then Throw New Exception(mstrError)

            If Not SetRegistryValueWithEncryption("HostFTPSite", mstrHostFTPSite, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostFTPPort", mstrHostFTPPort, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostCnnTimeout", mstrHostCnnTimeout, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostDACFolder", mstrHostDACFolder, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostUsername", mstrHostUsername, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostPassword", mstrHostPassword, mstrError) Then Throw New Exception(mstrError)

            If Not SetRegistryValueWithEncryption("HostUsePassive", mblnHostUsePassive, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostUseBinary", mblnHostUseBinary, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostKeepAlive", mblnHostKeepAlive, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("HostEnableSSL", mblnHostEnableSSL, mstrError) Then Throw New Exception(mstrError)

            If Not SetRegistryValueWithEncryption("DownloadMethodIndex", mintDownloadMethodIndex, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("UploadMethodIndex", mintUploadMethodIndex, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("AppName", mstrAppName, mstrError) Then Throw New Exception(mstrError)

            'removed path from product'
            If Not SetRegistryValueWithEncryption("LocalImportPath", mstrLocalImportPath, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("LocalExportPath", mstrLocalExportPath, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("LocalSavePath", mstrLocalSavePath, mstrError) Then Throw New Exception(mstrError)

            'mstrImportItemFile mstrImportItemFileExt'
            If Not SetRegistryValueWithEncryption("ImportItemFile", mstrImportItemFile, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("ImportItemFileExt", mstrImportItemFileExt, mstrError) Then Throw New Exception(mstrError)

            If Not SetRegistryValueWithEncryption("ImportCustFile", mstrImportCustFile, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("ImportCustFileExt", mstrImportCustFileExt, mstrError) Then Throw New Exception(mstrError)

            If Not SetRegistryValueWithEncryption("ImportUPCFile", mstrImportUPCFile, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("ImportUPCFileExt", mstrImportUPCFileExt, mstrError) Then Throw New Exception(mstrError)

            mstrMessage = "Settings saved."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    '================================ LOAD/SAVE HOST DICITONARY SETTINGS
    Public Function TestFTPConnectionAll() As Boolean 'result = mstrError
        ' Creates the local test file and then uploads it to four host folders through
        ' SendLocalTestFileAll. On failure the fixed texts thrown here replace the inner error in
        ' strError. A failed upload has already shown a message box from SendLocalTestFileAll.
        Dim lstrKey As String = ""
        Try
            mstrMessage = ""
            If Not CreateLocalTestFile() Then Throw New Exception("Could not create local test file.")
            If Not SendLocalTestFileAll() Then Throw New Exception("Could not send test file to remote server. ")

            mstrMessage = "Test files were sent to all DACEXP folders."

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Clears both status fields, creates the test file, then uploads it through SendLocalTestFile,
    ''' which retries once. The upload error is appended to the thrown text, so strError keeps the
    ''' inner reason. pblnDebug is passed through to UploadViaFTP.
    ''' </summary>
    Public Function TestFTPConnection(Optional ByVal pblnDebug As Boolean = False) As Boolean 'result = mstrError
        Dim lstrKey As String = ""
        Try
            mstrMessage = ""
            mstrError = ""

            If Not CreateLocalTestFile() Then Throw New Exception("Could not create local test file.")
            If Not SendLocalTestFile(pblnDebug) Then Throw New Exception("Could not send test file to remote server: " & mstrError) 'DEBUG changes directory'

            mstrMessage = "Test file was sent."

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the export folder exists and writes a file containing "test" at strTestPathFile
    ''' only when no file is there; an existing file is left as it is. mstrMessage collects one
    ''' phrase per step, for example "Creating Directory. Creating File." on a first run.
    ''' </summary>
    Public Function CreateLocalTestFile() As Boolean
        Dim lstrMessage As String = ""
        Try
            mstrMessage = ""
            'create path'
            If Not Directory.Exists(mstrLocalExportPath) Then
                mstrMessage += "Creating Directory. "
                Directory.CreateDirectory(mstrLocalExportPath)
            End If
            If File.Exists(strTestPathFile) Then
                mstrMessage += "File already exists so do nothing. "
            Else
                lstrMessage = "test"
                File.WriteAllText(strTestPathFile, lstrMessage)
                mstrMessage += "Creating File. "
            End If
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function SendLocalTestFileNew(Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim lstrMessage As String = ""
        Try
            mstrMessage = ""
            mstrError = ""

            Dim lstrRootFTP As String = "ftp://" & strHostFTPSite & strHostDACFolder & "/" & mstrHostAccount & "/"
            If mstrHostFTPPort.Trim.Length > 0 Then
                Select Case Val(mstrHostFTPPort)
                    Case "0", "21" : 'do nothing.
                    Case Else
                        lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & strHostDACFolder & "/" & mstrHostAccount & "/"
                End Select
            End If

            Dim lstrLocalPath As String = strTestPathFile
            Dim lstrLocalFile As String = strTestFile

            ' A failed upload is retried once with the same arguments, and only a second failure
            ' throws. mstrError then holds the second attempt's error.
            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrLocalFile, mstrError, pblnDebug) Then
                If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrLocalFile, mstrError, pblnDebug) Then
                    Throw New Exception(mstrError)
                End If
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same port rule as SendLocalTestFileNew. A host folder of exactly "/" sends to the
    ''' site root with no account folder, with or without a port. The retry also applies, and a
    ''' second failure is reported with the prefix "Error: Upload Failed.".
    ''' </summary>
    Public Function SendLocalTestFile(Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim lstrMessage As String = ""
        Try
            mstrMessage = ""
            mstrError = ""

            Dim lstrRootFTP As String = "ftp://" & strHostFTPSite & strHostDACFolder & "/" & mstrHostAccount & "/"
            ' Checked before the port so that the root-only URL stays when the port is blank, 0 or
            ' 21. The port branch below repeats the same root test when it inserts a port.
            If strHostDACFolder = "/" Then lstrRootFTP = "ftp://" & strHostFTPSite & "/"
            If mstrHostFTPPort.Trim.Length > 0 Then
                Select Case Val(mstrHostFTPPort)
                    Case "0", "21" : 'do nothing.
                    Case Else
                        If strHostDACFolder = "/" Then
                            lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/"
                        Else
                            lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & strHostDACFolder & "/" & mstrHostAccount & "/"
                        End If
                End Select
            End If

            Dim lstrLocalPath As String = strTestPathFile
            Dim lstrRemoteFile As String = strTestFile

            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, pblnDebug) Then
                If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, pblnDebug) Then
                    Throw New Exception("Error: Upload Failed. " & mstrError)
                End If
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uploads the one test file to four places in turn: the account folder under the host folder,
    ''' then the Devices, IN and OUT folders. The URL is rebuilt for each step, and the first
    ''' failure stops the rest, so mstrMessage names the last folder that succeeded and the message
    ''' box shows the URL that failed. The first URL is built before the Try, so an exception there
    ''' is not caught here.
    ''' </summary>
    Public Function SendLocalTestFileAll() As Boolean
        Dim lstrLocalPath, lstrRemoteFile As String
        Dim lstrRootFTP As String
        mstrMessage = "" 'this results in = to when all done'
        mstrError = ""
        lstrRootFTP = "ftp://" & strHostFTPSite & strHostDACFolder & "/" & mstrHostAccount & "/"
        ' In this method the port is inserted whenever the port text is not blank and not 0, with
        ' no 21 exception.
        If mstrHostFTPPort.Trim.Length > 0 AndAlso Val(mstrHostFTPPort) <> 0 Then lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & strHostDACFolder & "/" & mstrHostAccount & "/"
        lstrLocalPath = strTestPathFile
        lstrRemoteFile = strTestFile

        Try
            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Test File was sent to the DACEXP folder."

            ' From here on the account folder is not used: each URL is the site, a slash, and one
            ' of the joined host folder properties.
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderDevices & "/"
            If mstrHostFTPPort.Trim.Length > 0 AndAlso Val(mstrHostFTPPort) <> 0 Then lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderDevices & "/"
            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Test File was sent to the DACEXP Devices folder."

            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderIn & "/"
            If mstrHostFTPPort.Trim.Length > 0 AndAlso Val(mstrHostFTPPort) <> 0 Then lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderIn & "/"
            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Test File was sent to the DACEXP IN folder."

            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderOut & "/"
            If mstrHostFTPPort.Trim.Length > 0 AndAlso Val(mstrHostFTPPort) <> 0 Then lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderOut & "/"
            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Test File was sent to the DACEXP OUT folder."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Uploaded Failed: " & lstrRootFTP & ". Message=" & ex.Message & ".")
            Return False
        End Try
    End Function

    Public Function DeleteRemoteTestFile() As Boolean
        Dim lstrMessage As String = ""
        Try
            mstrMessage = ""

            '======== leave file there to accumulate problems. 

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function DeleteLocalTestFile() As Boolean
        Dim lstrMessage As String = ""
        Try
            mstrMessage = ""

            If File.Exists(strTestPathFile) Then
                ' Deletes the test file in the export folder. A missing file is reported in
                ' mstrMessage and still returns True.
                File.Delete(strTestPathFile)
                mstrMessage = "Local test file deleted." 'clear message and returned complete message
            Else
                mstrMessage = "Local test file doesn't exist."
            End If

            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uploads the scans file to the host OUT folder under the same name. The local path is the
    ''' import folder plus the scan stem and extension. The port is inserted whenever its text is
    ''' not blank and not exactly "0", so "21" or "00" is inserted. On failure a message box shows
    ''' the URL and the error.
    ''' </summary>
    Public Function SendScansFile() As Boolean
        Dim lstrLocalPath, lstrRemoteFile As String
        Dim lstrRootFTP As String
        mstrMessage = ""
        mstrError = ""

        lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolder & "/"
        If mstrHostFTPPort.Trim.Length > 0 Then
            If mstrHostFTPPort <> "0" Then
                If strHostDACFolder.Trim.Length > 1 Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolder & "/"
                Else
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/"
                End If
            End If
        End If

        lstrLocalPath = strUPCPathFile
        lstrRemoteFile = strUPCFilename

        Try
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderOut & "/"
            If mstrHostFTPPort.Trim.Length > 0 Then
                If mstrHostFTPPort <> "0" Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderOut & "/"
                End If
            End If

            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Scan File was sent to the Host OUT folder."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Uploaded Failed: " & lstrRootFTP & ". Message=" & ex.Message & ".")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as SendScansFile, sending the items file at strItemPathFile to the host OUT
    ''' folder as strItemFilename.
    ''' </summary>
    Public Function SendItemsFile() As Boolean
        Dim lstrLocalPath, lstrRemoteFile As String
        Dim lstrRootFTP As String
        mstrMessage = ""
        mstrError = ""

        lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolder & "/"
        If mstrHostFTPPort.Trim.Length > 0 Then
            If mstrHostFTPPort <> "0" Then
                If strHostDACFolder.Trim.Length > 1 Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolder & "/"
                Else
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/"
                End If
            End If
        End If

        lstrLocalPath = strItemPathFile
        lstrRemoteFile = strItemFilename

        Try
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderOut & "/"
            If mstrHostFTPPort.Trim.Length > 0 Then
                If mstrHostFTPPort <> "0" Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderOut & "/"
                End If
            End If

            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Item File was sent to the Host OUT folder."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Uploaded Failed: " & lstrRootFTP & ". Message=" & ex.Message & ".")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as SendScansFile, sending the customer file at strCustomerPathFile to the host
    ''' OUT folder as strCustomerFilename.
    ''' </summary>
    Public Function SendCustsFile() As Boolean
        Dim lstrLocalPath, lstrRemoteFile As String
        Dim lstrRootFTP As String = ""
        mstrMessage = ""
        mstrError = ""

        If strHostDACFolder.Trim.Length > 1 Then
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolder & "/"
        Else
            lstrRootFTP = "ftp://" & strHostFTPSite & "/"
        End If
        If mstrHostFTPPort.Trim.Length > 0 Then
            If mstrHostFTPPort <> "0" Then
                If strHostDACFolder.Trim.Length > 1 Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolder & "/"
                Else
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/"
                End If
            End If
        End If
        lstrLocalPath = strCustomerPathFile
        lstrRemoteFile = strCustomerFilename

        Try
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderOut & "/"
            If mstrHostFTPPort.Trim.Length > 0 Then
                If mstrHostFTPPort <> "0" Then
                    lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderOut & "/"
                End If
            End If

            If Not UploadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Customer File was sent to the Host OUT folder."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Uploaded Failed: " & lstrRootFTP & ". Message=" & ex.Message & ".")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Downloads a host file with a fixed name from the host IN folder into strOrderPathFile in the
    ''' export folder. The IN URL uses the Val test, so a blank port or a port of 0 is left out. On
    ''' failure a message box shows the URL and the error.
    ''' </summary>
    Public Function GetOrderFile() As Boolean
        Dim lstrLocalPath, lstrRemoteFile, lstrRootFTP As String

        mstrMessage = ""
        mstrError = ""

        MsgBox("TODO: determine what files are out there.")

        lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolder & "/"
        If mstrHostFTPPort.Trim.Length > 0 Then
            lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolder & "/"
        End If
        lstrLocalPath = strOrderPathFile
        lstrRemoteFile = "SSAML.100"

        Try
            lstrRootFTP = "ftp://" & strHostFTPSite & "/" & strHostDACFolderIn & "/"
            If mstrHostFTPPort.Trim.Length > 0 AndAlso Val(mstrHostFTPPort) <> 0 Then
                lstrRootFTP = "ftp://" & strHostFTPSite & ":" & mstrHostFTPPort.Trim & "/" & strHostDACFolderIn & "/"
            End If

            If Not DownloadViaFTP(lstrRootFTP, lstrLocalPath, lstrRemoteFile, mstrError, False) Then Throw New Exception(mstrError)
            mstrMessage = "Order File was retreived from the Host IN folder."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            MsgBox("Download Failed: " & lstrRootFTP & ". Message=" & ex.Message & ".")
            Return False
        End Try
    End Function

#End Region

#Region " clsSLROPersonnel " 'Load and Save module
    ''' <summary>
    ''' Stored position in the mode combo. The default 1 is enumMode.inteSalesrep.
    ''' </summary>
    Public Property intModeIndex() As Integer
        Get
            Return mintModeIndex
        End Get
        Set(ByVal value As Integer)
            mintModeIndex = value
        End Set
    End Property
    Public ReadOnly Property strMode(ByVal pint As Integer) As String
        Get
            Select Case pint
                Case enumMode.inteCustomer
                    mstrMode = "Customer Mode"
                Case enumMode.inteSalesrep
                    mstrMode = "Salesrep Mode"
                Case enumMode.inteCorporate
                    mstrMode = "Corporate Mode"
                Case Else
                    mstrMode = "Mode Undefined"
            End Select
            Return mstrMode
        End Get
    End Property
    ''' <summary>
    ''' Clears the combo and adds the three mode texts in enum value order, so a combo position
    ''' equals the enumMode value.
    ''' </summary>
    Public Function LoadModeCBO(ByRef pcbo As ComboBox) As Boolean
        Try
            mstrMessage = ""
            pcbo.Items.Clear()
            For intI As Integer = 0 To clsSLSettings.enumMode.inteCount - 1
                pcbo.Items.Add(strMode(intI))
            Next
            mstrMessage = "CBO loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
#End Region

#Region " clsSLRODevices " 'SAVE/LOAD MODULE'
    ''' <summary>
    ''' Fills the combo with 36 fixed single-character entries, A to Z, then 1 to 9, then 0, and
    ''' selects the first, "A". Clear leaves no selection, so setting SelectedIndex to 0 raises the
    ''' combo's SelectedIndexChanged event and its handlers run during this call.
    ''' </summary>
    Public Function LoadDeviceCBO(ByRef pcbo As ComboBox) As Boolean
        Try
            mstrMessage = ""
            pcbo.Items.Clear()
            pcbo.Items.Add("A")
            pcbo.Items.Add("B")
            pcbo.Items.Add("C")
            pcbo.Items.Add("D")
            pcbo.Items.Add("E")
            pcbo.Items.Add("F")
            pcbo.Items.Add("G")
            pcbo.Items.Add("H")
            pcbo.Items.Add("I")
            pcbo.Items.Add("J")
            pcbo.Items.Add("K")
            pcbo.Items.Add("L")
            pcbo.Items.Add("M")
            pcbo.Items.Add("N")
            pcbo.Items.Add("O")
            pcbo.Items.Add("P")
            pcbo.Items.Add("Q")
            pcbo.Items.Add("R")
            pcbo.Items.Add("S")
            pcbo.Items.Add("T")
            pcbo.Items.Add("U")
            pcbo.Items.Add("V")
            pcbo.Items.Add("W")
            pcbo.Items.Add("X")
            pcbo.Items.Add("Y")
            pcbo.Items.Add("Z")
            pcbo.Items.Add("1")
            pcbo.Items.Add("2")
            pcbo.Items.Add("3")
            pcbo.Items.Add("4")
            pcbo.Items.Add("5")
            pcbo.Items.Add("6")
            pcbo.Items.Add("7")
            pcbo.Items.Add("8")
            pcbo.Items.Add("9")
            pcbo.Items.Add("0")
            pcbo.SelectedIndex = 0
            mstrMessage = "CBO loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Property strColDevPort() As String
        Get
            Return mstrColDevPort
        End Get
        Set(ByVal value As String)
            mstrColDevPort = value
        End Set
    End Property
    Public Property intScanType() As Integer
        Get
            Return mintScanType
        End Get
        Set(ByVal value As Integer)
            mintScanType = value
        End Set
    End Property
    Public ReadOnly Property strPathFileLoadText As String
        Get
            Return mstrPathFileLoadText
        End Get
    End Property

    Public ReadOnly Property strPathFileLoadCSV As String
        Get
            Return mstrPathFileLoadCSV
        End Get
    End Property


    ''' <summary>
    ''' Reads ColDevPort and then ScanType; a failed read throws, so ScanType is not read after a
    ''' failed port read. ScanType text is converted implicitly to Integer, and non-numeric text
    ''' throws into the Catch.
    ''' </summary>
    Public Function LoadCollectionDeviceSettings() As Boolean
        Dim lstrValue As String
        Try
            lstrValue = ""
            mstrMessage = ""

            If Not LoadRegistryValue("ColDevPort", lstrValue, mstrColDevPort, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mstrColDevPort = lstrValue

            If Not LoadRegistryValue("ScanType", lstrValue, mintScanType, mstrError) Then Throw New Exception(mstrError)
            If lstrValue <> "" Then mintScanType = lstrValue

            mstrMessage = "Settings loaded."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the same two keys through the encrypting writer and stops at the first write that
    ''' returns False.
    ''' </summary>
    Public Function SaveCollectionDeviceSettings() As Boolean
        Dim lstrValue As String
        Try
            lstrValue = ""
            mstrMessage = ""

            If Not SetRegistryValueWithEncryption("ColDevPort", mstrColDevPort, mstrError) Then Throw New Exception(mstrError)
            If Not SetRegistryValueWithEncryption("ScanType", mintScanType, mstrError) Then Throw New Exception(mstrError)

            mstrMessage = "Settings saved."
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Log text kept only in memory: WriteToLogFile appends to it, ClearLogFile empties it and
    ''' strLogFile returns the whole text. No method in this class writes it to disk.
    ''' </summary>
    Dim mstrLogFile As String = ""

    ReadOnly Property strLogFile() As String
        Get
            Return mstrLogFile
        End Get
    End Property

    Public Function ClearLogFile() As Boolean
        Try
            mstrLogFile = ""
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function WriteToLogFile(pintLevel As Integer, pstrText As String) As Boolean
        Try
            ' Each call adds the text and a line break, so writing "a" and then "b" leaves "a" &
            ' vbNewLine & "b" & vbNewLine.
            mstrLogFile += pstrText & vbNewLine
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function WriteToLogFile(pstrText As String) As Boolean
        Try
            mstrLogFile += pstrText & vbNewLine
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Public Function LoadGlobalFilterSettings() As Boolean
        Try
            ' Tries the XML file first and calls LoadGlobalDefaults when it cannot be read. The
            ' result is True either way, so a missing file is not reported to the caller, although
            ' mstrError still says "No file to load." after the fallback.
            If Not LoadGlobalFromXML() Then LoadGlobalDefaults()
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    Private Function LoadGlobalFromXML() As Boolean
        Dim lstrFileName As String
        Dim lxmlTransMaster As XDocument
        Dim lxelTrans As XElement

        Dim lxnStatus As XNamespace = XNamespace.Get("")

        Dim lxnName As XName = lxnStatus.GetName("root")
        Try
            ' The replacements remove backslashes, dots and spaces from the fixed stem, which
            ' contains none. The file is therefore the install path plus "xSLGlobalFilter.xml".
            lstrFileName = "SLGlobalFilter" : lstrFileName = lstrFileName.Replace("\", "") : lstrFileName = lstrFileName.Replace(".", "") : lstrFileName = lstrFileName.Replace(" ", "") 'take illegal characters
            lstrFileName = gclsSLSettings.strInstallPath & "\x" & lstrFileName & ".xml"

            lxmlTransMaster = New XDocument
            Try
                ' DTD processing is prohibited and no resolver is set, so a document with a DTD
                ' fails to load and no outside resource is fetched while reading. Any load
                ' failure, including a missing file, returns False with "No file to load.".
                Using lxrReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(lstrFileName, New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing})
                    lxmlTransMaster = XDocument.Load(lxrReader)
                End Using
            Catch ex As Exception
                mstrError = "No file to load." : Return False
            End Try

            For Each lxelTrans In lxmlTransMaster.Descendants(lxnName)
            Next
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only makes sure the global gclsSLSettings exists. When the global is missing, a new instance
    ''' gets its initializer and constructor values; an existing global is left unchanged. A failure
    ''' is recorded in mstrError and shown in a message box.
    ''' </summary>
    Private Sub LoadGlobalDefaults()
        Try
            'In actual code load defaults from Application values if included
            If gclsSLSettings Is Nothing Then gclsSLSettings = New clsSLSettings
            'do nothing more... leave defaults alone.
        Catch ex As Exception
            mstrError = ex.Message : MsgBox(mstrError)
        End Try
    End Sub

    ''' <summary>
    ''' Writes an XML document with one empty root element to xDOGlobalFilter.xml in the install
    ''' path. WriteAllText is called with append set to False, so any existing file is replaced.
    ''' PerformPathFileValidation runs first so that a missing install folder is created before the
    ''' write.
    ''' </summary>
    Public Function SaveGlobalFilterSettings() As Boolean
        Dim lstrFileName As String
        Dim lxmlTransMaster As XDocument

        Dim lxelTrans1 As XElement
        Dim lxnStatus As XNamespace = XNamespace.Get("")

        Dim lxnName As XName = lxnStatus.GetName("root")
        Try
            ' The declaration has version 1.0 and no encoding or standalone value.
            lxmlTransMaster = New XDocument(New XDeclaration("1.0", Nothing, Nothing))
            lxelTrans1 = New XElement(lxnName, "")
            lxmlTransMaster.Add(lxelTrans1)
            'no sort is being used at all'
            lstrFileName = "DOGlobalFilter" : lstrFileName = lstrFileName.Replace("\", "") : lstrFileName = lstrFileName.Replace(".", "") : lstrFileName = lstrFileName.Replace(" ", "") 'take illegal characters
            lstrFileName = gclsSLSettings.strInstallPath & "\x" & lstrFileName & ".xml"
            If Not PerformPathFileValidation(gclsSLSettings.strInstallPath, lstrFileName, mstrError) Then Throw New Exception(mstrError)
            My.Computer.FileSystem.WriteAllText(lstrFileName, lxmlTransMaster.ToString, False)
            Return True
        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates pstrPath when it does not exist and then returns True; only the folder affects the
    ''' result. A creation failure returns False, with the exception text prefixed by the method
    ''' name in pstrError.
    ''' </summary>
    Public Function PerformPathFileValidation(pstrPath As String, pstrPathFile As String, ByRef pstrError As String) As Boolean
        Dim lstrMessage As String = ""
        Try
            'create path'
            If Directory.Exists(pstrPath) Then
            Else
                Directory.CreateDirectory(pstrPath)
            End If
            'create file'
            If Not File.Exists(pstrPathFile) Then
            Else
            End If
            Return True
        Catch ex As Exception
            lstrMessage = "PerformPathFileValidation: " & ex.Message
            pstrError = lstrMessage
            Return False
        End Try
    End Function

    Public Function PerformPathFileValidation(pstrPathFilename As String, ByRef pstrError As String) As Boolean
        Dim lstrMessage As String = ""
        Try
            'create path'
            Dim lintPos As Integer = pstrPathFilename.LastIndexOf("\")
            Dim lstrPath As String = pstrPathFilename.Substring(0, lintPos)
            ' A failure while creating the folder is caught by this inner Try and ignored, so the
            ' method still returns True even when the folder could not be created.
            Try
                If Directory.Exists(lstrPath) Then
                Else
                    Directory.CreateDirectory(lstrPath)
                End If
            Catch ex As Exception

            End Try
            'create file'
            If Not File.Exists(pstrPathFilename) Then
            Else
            End If
            Return True
        Catch ex As Exception
            lstrMessage = "PerformPathFileValidation: " & ex.Message
            pstrError = lstrMessage
            Return False
        End Try
    End Function

End Class
