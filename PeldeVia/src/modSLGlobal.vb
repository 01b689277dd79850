' Holds the program-wide state that the rest of the program reads: class and pricing enumerations,
' "no value" sentinels, connection settings, and one shared SqlConnection and SqlCommand.
' Connection strings are built on each read from gclsSLSettings, the gstrDBUser and gblnCnnTrusted
' flags, and passwords read from the registry through LoadRegistryValue. The public FTP entry
' points pick a transfer variant and report failure through a ByRef error string instead of
' throwing; most other helpers do the same through gstrError. The registry helpers protect written
' values with DPAPI and unprotect them when they are read back. gstrDBUser has to be set before
' the first connection string is read, because a non-blank user turns gblnCnnTrusted off for good.
Imports System.Data.SqlClient
Imports PeldeVia.clsSLGlobal

Module modSLGlobal

#Region " Types/Enumerations "

    'BEGIN-CLASS-LIST
    Enum enumSELTAVOClassID
        ''' <summary>
        ''' Members without an explicit value count up by one from here, so this one is 0 and
        ''' inteSELTAVOReportFormatClass ends up as 94. Inserting a member in this run shifts the
        ''' number of every implicit member after it.
        ''' </summary>
        inteSELTAVONoClass = 0
        inteSELTAVOObjectClass
        inteSELTAVOItemClass
        inteSELTAVOCategoryClass
        inteSELTAVOClassClass
        inteSELTAVOManufacturerClass
        inteSELTAVOTaxClassClass
        inteSELTAVOTaxTypeClass
        inteSELTAVOStateClass
        inteSELTAVOPaymentTermClass
        inteSELTAVOScancodeClass
        inteSELTAVOTaxJurisdictionClass
        inteSELTAVOTaxAuthorityClass
        inteSELTAVOTaxStampClass
        inteSELTAVOSalesTaxClass
        inteSELTAVOCustomerClass
        inteSELTAVOSalesRepClass
        inteSELTAVOSellingContractClass
        inteSELTAVOSellingAllowanceClass
        inteSELTAVOPricingGroupClass
        inteSELTAVOTaxRateClass
        inteSELTAVOTaxCollectedClass
        inteSELTAVOSalesOrderClass
        inteSELTAVOSalesOrderDetailClass
        inteSELTAVOSalesOrderDetailTaxClass
        inteSELTAVOInvTranReasonClass
        inteSELTAVODailyMovementItemClass
        inteSELTAVOInvItemClass
        inteSELTAVOInvTranItemClass
        inteSELTAVOContactClass
        inteSELTAVOMenuFunctionClass
        inteSELTAVOMenuOptionClass
        inteSELTAVOSystemUserClass
        inteSELTAVOTaxJurisdictionTypeClass
        inteSELTAVOVendorClass
        inteCDRUDAClass
        inteCDRUDAObjectValueClass
        inteCDRUDAValueClass
        inteSELTAVOInvValueItemClass
        inteSELTAVOInvBatchClass
        inteSELTAVOInvBatchDetailClass
        inteSELTAVOCompanyClass
        inteSELTAVOCreditReasonClass
        inteSELTAVODeliveryRouteClass
        inteSELTAVODeliveryRouteStopClass
        inteSELTAVOWeeklySalesClass
        inteSELTAVOWeeklyCustomerSalesClass
        inteSELTAVOWeeklyCategorySalesClass
        inteSELTAVOWeeklyClassSalesClass
        inteSELTAVOWeeklyItemSalesClass
        inteSELTAVOWeeklySalesRepSalesClass
        inteSELTAVOMonthlySalesClass
        inteSELTAVOMonthlyCategorySalesClass
        inteSELTAVOMonthlyClassSalesClass
        inteSELTAVOMonthlyCustomerSalesClass
        inteSELTAVOMonthlyItemSalesClass
        inteSELTAVOMonthlySalesRepSalesClass
        inteSELTAVOBrandClass
        inteSELTAVOComboItemComponentClass
        inteSELTAVOShiftClass
        inteSELTAVOSystemOptionsClass
        inteSELTAVOItemInventoryTransClass
        inteSELTAVOReportClass
        inteSELTAVOManufacturerReportingClass
        inteSELTAVOWeeklyMnfrSalesClass
        inteSELTAVOWeeklyBrandSalesClass
        inteSELTAVOItemInventoryClass
        inteSELTAVOArAdjustmentReasonClass
        inteSELTAVOCustomerARClass
        inteSELTAVOItemInventoryLocationClass
        inteSELTAVOItemCostingClass
        inteCDRRWReportClass
        inteCDRRWSectionClass
        inteCDRRWSectionGroupingClass
        inteCDRRWSectionSelectionClass
        inteCDRRWSectionOrderingClass
        inteCDRRWSectionSummaryClass
        inteCDRRWUserPromptClass
        inteSELTAVOSystemNotificationClass
        inteSELTAVOVendorPaymentTermClass
        inteCDRPOAdjustmentReasonClass
        inteSELTAVOBuyingAllowanceClass
        inteVELVEVODatabaseClass
        inteSELTAVOPurchaseOrderClass
        inteSELTAVOMonthlyMnfrSalesClass
        inteSELTAVOMonthlyBrandSalesClass
        inteCDRARTransaction
        inteCDRARTransAppliedTo
        inteSELTAVOItemInventoryOnHand
        inteSELTAVOItemInventorySold
        inteSELTAVOItemInventoryPurchased
        inteCDRPOSPayments
        inteSELTAVOUpdateCustomerInfo
        inteVELVEVODatabase
        inteSELTAVOReportFormatClass
        ''' <summary>
        ''' Explicit numbering starts again at 100, which leaves 95 to 99 unassigned. Implicit
        ''' members added after ReportFormatClass would take those values before they reach 100.
        ''' </summary>
        inteSELTAVOUnitSurchargeClass = 100
        inteSELTAVOCustomerItemPricingClass = 101
        inteSELTAVOTaxStampDenomClass = 102
        inteCDRPOExpenseClass = 103
        inteCDRSOExpenseClass = 104

        ''' <summary>
        ''' Set to one more than the highest member (104), so it can be used as an exclusive upper
        ''' bound when looping over the class IDs.
        ''' </summary>
        inteSELTAVOLastClass = 105
    End Enum
    'END-CLASS-LIST

    Enum enumSELTAVOContractAmountTypes
        inteSELTAVOContractAmount = 0
        inteSELTAVOContractPercentage = 1
    End Enum

    Enum enumSELTAVOContractDisplayTypes
        inteSELTAVOContractCostPlusPercentage = 0
        inteSELTAVOContractCostPlusAmount = 1
        inteSELTAVOContractListLessPercentage = 2
        inteSELTAVOContractListLessAmount = 3
        inteSELTAVOContractFixedPrice = 4
    End Enum

    Enum enumSELTAVOContractDBTypes
        inteSELTAVOContractDBCostPlus = 0
        inteSELTAVOContractDBListLess = 1
        inteSELTAVOContractDBFixedPrice = 2
    End Enum

    Enum enumComboPricedAs
        inteComboListComboContract = 0
        inteComponentsListComboContract = 1
        inteComponentsListComponentsContract = 2
    End Enum

    Enum enumComboReportedAs
        inteReportedComboItem = 0
        inteReportedComponentItems = 1
    End Enum

    Enum enumComboPickedAs
        intePickedComboItem = 0
        intePickedComponentItems = 1
    End Enum

    Enum enumComboReceivedAs
        inteReceivedComboItem = 0
        inteReceivedComponentItems = 1
    End Enum


    'OLD ENUMs #########################################################
    Enum genuEventLog
        inteDEStarted = 100
        inteDEUpload = 200
        inteDEDownload = 300
        inteDEWarning = 400
        inteDEError = 500
        inteDEMessage = 600
        inteDEStopped = 900
    End Enum

#End Region

#Region " Global Object Variables "

    ''' <summary>
    ''' Created and opened only by cnn(), and kept for the life of the process so that every caller
    ''' shares one connection.
    ''' </summary>
    Private gcnn As SqlClient.SqlConnection
    ''' <summary>
    ''' Created on first read of cmd() and replaced through its setter.
    ''' </summary>
    Private gcmd As SqlClient.SqlCommand

#End Region

#Region " Constants "

    '=========================SELTAVO Constants=========================

    Public lngcSELTAVONull As Long = -999999
    ''' <summary>
    ''' Sentinels meaning "no value", one for each data type. They are Public fields rather than
    ''' Const, so code can reassign them. The date and string sentinels are different from gdateNull
    ''' and gstrnull, so a comparison has to use the matching pair.
    ''' </summary>
    Public intcSELTAVONull As Integer = -999
    Public curcSELTAVONull As Double = -999.99
    Public datecSELTAVONull As Date = #1/1/1900#
    Public strcSELTAVONull As String = "::NULL::"
    Public intcSELTAVOTrue As Short = 1
    Public intcSELTAVOFalse As Short = 0

    'END-CONSTANTS

    ' the following will typically be set to true
    ' unless you enter a username (e.g. sa)...then it goes to false
    Public gblnCnnTrusted As Boolean = True

    ' applicable only if gblnCnnTrusted = False
    ' in this case, SQL LOGIN will be performed against your login information
    ' SELTAVO recommends that the db be accessed using dbo where Windows LOGIN will be challenged
    Public gstrDBUser As String = ""
    ''' <summary>
    ''' Used only by gstrCnn, and only when gstrDBUser is not blank.
    ''' </summary>
    Public gstrDBPass As String = ""

    ' Get/hold the current error message
    Public gstrError As String = ""

    ''' <summary>
    ''' Because this field starts out holding an instance, objSettings calls LoadSettings only after
    ''' something has set the field to Nothing.
    ''' </summary>
    Public gclsSLSettings As New clsSLSettings

    ''' <summary>
    ''' CDate parses this text with the current culture when the module is initialised.
    ''' </summary>
    Public gdateExpiration As Date = CDate("5/31/2050")
    Public gdateNull As Date = CDate("1/1/2000")
    Public gstrnull As String = "__NULL__"

    Public gstrAdminUsername As String = ""
    Public gstrAdminPassword As String = ""

    Public gblnAdminLoggedIn As Boolean = False
    Public gintBackupTime As Integer = 11

    ''' <summary>
    ''' Declared without As, so these two are typed Object and hold a Boolean.
    ''' </summary>
    Public gblnUsePriceMethodV2 = False
    Public gblnExcludePriceFile = False

#End Region

#Region " Public ReadOnly Properties "

    ''' <summary>
    ''' Like gclsSLSettings, this starts out holding an instance, so objSystemOptions calls
    ''' LoadObject only after the field has been set to Nothing.
    ''' </summary>
    Public gobjSystemOptions As New clsSLSystemOptions
    ''' <summary>
    ''' Always logs in as sa to the Master database on the configured server, whatever
    ''' gblnCnnTrusted and gstrDBUser hold. The password is the registry value DBAdminPass.
    ''' </summary>
    Public ReadOnly Property gstrMasterCnn() As String
        Get
            Dim strcnn As String = _
                "Data Source=" & gclsSLSettings.strDBServerName & _
                ";Database=Master;User ID=sa; password=" & strLoginPassword("DBAdminPass") & ";"
            Return strcnn
        End Get
    End Property


    ''' <summary>
    ''' Unlike gstrCnn, the non-trusted path always uses sa with the DBAdminPass registry value,
    ''' even when gstrDBUser names another login.
    ''' </summary>
    Public ReadOnly Property gstrAdminCnn() As String
        Get
            ' Side effect: a non-blank gstrDBUser sets gblnCnnTrusted to False, and nothing in
            ' this module sets it back to True.
            If gstrDBUser.Trim <> "" Then gblnCnnTrusted = False
            If gblnCnnTrusted Then Return gstrCnnTrusted

            Dim strcnn As String = _
                "Data Source=" & gclsSLSettings.strDBServerName & _
                ";Database=" & gclsSLSettings.strDatabaseName & _
                ";User ID=sa; password=" & strLoginPassword("DBAdminPass") & ";"
            Return strcnn
        End Get
    End Property

    ''' <summary>
    ''' The password of a built-in SQL login, read from the settings (DBAdminPass for sa, DBLoginPass
    ''' for seltavo) rather than kept in the program.
    ''' </summary>
    Private Function strLoginPassword(ByVal pstrName As String) As String
        ' A missing registry value leaves the empty default. If the read fails, its message goes
        ' to gstrError and an empty string is returned.
        Dim strValue As String = ""
        LoadRegistryValue(pstrName, strValue, "", gstrError)
        Return strValue
    End Function

    ''' <summary>
    ''' Uses Windows authentication against the configured server and database. No user or password
    ''' is read.
    ''' </summary>
    Public ReadOnly Property gstrCnnTrusted() As String
        Get
            Dim strcnn As String _
                = "Data Source=" & gclsSLSettings.strDBServerName _
                & ";Database=" & gclsSLSettings.strDatabaseName _
                & ";Trusted_Connection=True;"
            Return strcnn
        End Get
    End Property

    Public ReadOnly Property gstrCnn() As String
        Get
            ' Same side effect as gstrAdminCnn. Trusted mode uses Windows authentication,
            ' otherwise a SQL login is made with gstrDBUser and gstrDBPass, or a fixed login
            ' when gstrDBUser is blank.
            If gstrDBUser.Trim <> "" Then gblnCnnTrusted = False
            ' The line above has already run, so a non-blank user never reaches this return.
            If gblnCnnTrusted Then Return gstrCnnTrusted

            If gstrDBUser.Trim <> "" Then
                Return "Data Source=" & gclsSLSettings.strDBServerName & _
                    ";Database=" & gclsSLSettings.strDatabaseName & _
                    ";User ID=" & gstrDBUser & "; password=" & gstrDBPass & ";"
            End If

            ' Reached only when gblnCnnTrusted was already False and gstrDBUser is blank, so the
            ' line above cannot have changed the flag.
            Dim strcnn As String = _
                "Data Source=" & gclsSLSettings.strDBServerName & _
                ";Database=" & gclsSLSettings.strDatabaseName & _
                ";User ID=seltavo; password=" & strLoginPassword("DBLoginPass") & ";"
            Return strcnn
        End Get
    End Property

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' One connection is shared by the whole module. Its connection string is assigned from gstrCnn
    ''' and it is opened only if not already open. Any exception's message is kept in gstrError, and
    ''' the caller then receives a new connection that is not open and has no connection string.
    ''' </summary>
    Public Function cnn() As SqlClient.SqlConnection
        Try
            If gcnn Is Nothing Then gcnn = New SqlClient.SqlConnection
            ' The connection string is assigned again from gstrCnn before every reopen. Changes to
            ' settings or credentials therefore take effect the next time the shared connection is
            ' not open.
            If gcnn.State <> ConnectionState.Open Then
                gcnn.ConnectionString = gstrCnn
                gcnn.Open()
            End If
            Return gcnn
        Catch exp As Exception
            gstrError = exp.Message
            ' Callers get no exception. They have to check gstrError or the state of the returned
            ' connection.
            Return New SqlClient.SqlConnection
        End Try
    End Function

    Public Property cmd() As SqlClient.SqlCommand
        Get
            ' Setting cmd to Nothing makes the next read create a new command.
            If gcmd Is Nothing Then gcmd = New SqlClient.SqlCommand
            Return gcmd
        End Get
        Set(ByVal value As SqlClient.SqlCommand)
            gcmd = value
        End Set
    End Property

#End Region

#Region "Constructors/Destructors "

    Public Function FormatDACDateToDate(ByVal pstrDate As String) As Date
        Dim datenow As Date = gdateNull
        Dim strdate As String = ""
        Try
            ' Shorter input returns gdateNull (1/1/2000), not datecSELTAVONull. A Nothing
            ' argument throws here and unparsable text throws in CDate. Both land in the catch,
            ' which also returns gdateNull because datenow still holds it.
            If pstrDate.Length < 6 Then Return gdateNull
            If pstrDate.Length < 7 Then '071210

                ' Six characters are rearranged as characters 3–4, 5–6, then 1–2, joined by
                ' slashes. For example, "071210" becomes "12/10/07" before CDate parses it with
                ' the current culture.
                strdate = Mid(pstrDate, 3, 2)
                strdate = strdate & "/" & Mid(pstrDate, 5, 2)
                strdate = strdate & "/" & Mid(pstrDate, 1, 2)
                datenow = CDate(strdate)
                Return datenow
            Else '1071210
                ' The first character is skipped and the same rearrangement is applied to
                ' characters 2–7. So "1071210" also becomes "12/10/07", and any characters after
                ' the seventh are ignored.
                strdate = Mid(pstrDate, 4, 2)
                strdate = strdate & "/" & Mid(pstrDate, 6, 2)
                strdate = strdate & "/" & Mid(pstrDate, 2, 2)
                datenow = CDate(strdate)
                Return datenow
            End If
        Catch exp As Exception
            Return datenow
        End Try
    End Function

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Loads settings only when the field is Nothing. A load failure is recorded in gstrError, but
    ''' the partly loaded object is still returned.
    ''' </summary>
    Public ReadOnly Property objSettings() As clsSLSettings
        Get
            If gclsSLSettings Is Nothing Then
                gclsSLSettings = New clsSLSettings
                If gclsSLSettings.LoadSettings = False Then gstrError = gclsSLSettings.strError
            End If
            Return gclsSLSettings
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as objSettings: LoadObject runs only on a Nothing field, and a failure is
    ''' copied to gstrError while the object is still returned.
    ''' </summary>
    Public ReadOnly Property objSystemOptions() As clsSLSystemOptions
        Get
            If gobjSystemOptions Is Nothing Then
                gobjSystemOptions = New clsSLSystemOptions
                If gobjSystemOptions.LoadObject = False Then gstrError = gobjSystemOptions.strError
            End If
            Return gobjSystemOptions
        End Get
    End Property

    ''' <summary>
    ''' Always goes through the FTP-control variant (v4); the download side chooses its method from
    ''' settings instead. pblnQuiet arrives there as pblnDebug and is then replaced by the
    ''' blnWriteToLog setting.
    ''' </summary>
    Function UploadViaFTP(ByVal pstrURI As String _
                , ByVal pstrPathFile As String _
                , ByVal pstrFile As String _
                , ByRef pstrError As String _
                , Optional ByVal pblnQuiet As Boolean = False) As Boolean
        Dim strLog As String = "Upload File To DAC " & vbCrLf
        Try
            Dim bln As Boolean = False
            bln = UploadViaFTPv4(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)

            Return bln
        Catch exp As Exception
            pstrError = exp.Message
            strLog = strLog & "ERROR: " & pstrError

            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' A False from clsFTPUploadV1.Upload is turned into an exception carrying that class's
    ''' strError. The catch then copies that message into pstrError, replacing whatever Upload had
    ''' put there.
    ''' </summary>
    Function UploadViaFTPv1(ByVal pstrURI As String _
                            , ByVal pstrPathFile As String _
                            , ByVal pstrFile As String _
                            , ByRef pstrError As String _
                            , ByRef pstrLog As String _
                            , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Upload File To DAC (1-FTPWebRequest)" & vbCrLf
        Try
            Dim ftpUploadV1 As New clsFTPUploadV1

            If ftpUploadV1.Upload(pstrURI, pstrPathFile, pstrFile, pstrError, pstrLog, pblnDebug) Then
                strLog += "Upload success on " & Now() & vbCrLf
            Else
                strLog += "Upload failed on " & Now() & vbCrLf
                Throw New System.Exception(ftpUploadV1.strError)
            End If

            Return True
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function

    Function UploadViaFTPv2(ByVal pstrURI As String _
                            , ByVal pstrPathFile As String _
                            , ByVal pstrFile As String _
                            , ByRef pstrError As String _
                            , ByRef pstrLog As String _
                            , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Upload File To DAC (2-WebClient)" & vbCrLf
        Try
            Throw New System.Exception("Method not available at this time.")
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The ByRef order here is pstrLog then pstrError, the reverse of v1 and v4, so positional
    ''' callers must follow this order.
    ''' </summary>
    Function UploadViaFTPv3(ByVal pstrURI As String _
                            , ByVal pstrPathFile As String _
                            , ByVal pstrFile As String _
                            , ByRef pstrLog As String _
                            , ByRef pstrError As String _
                            , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Upload File To DAC (3-DOS)" & vbCrLf
        Try
            Dim ftpUploadV3 As New clsFTPUploadV3
            'allows debug to be set in config file to write to log
            pblnDebug = objSettings.blnWriteToLog

            If ftpUploadV3.Upload(pstrURI, pstrPathFile, pstrFile, pstrError, pstrLog, pblnDebug) Then
                strLog += "Upload success on " & Now() & vbCrLf
            Else
                strLog += "Upload failed on " & Now() & vbCrLf
                Throw New System.Exception(ftpUploadV3.strError)
            End If
            Return True
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function

    Function UploadViaFTPv4(ByVal pstrURI As String _
                            , ByVal pstrPathFile As String _
                            , ByVal pstrFile As String _
                            , ByRef pstrError As String _
                            , ByRef pstrLog As String _
                            , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Upload File To DAC (4-FTP Control)" & vbCrLf
        Try
            Dim ftpUploadV4 As New clsFTPUploadV4
            'allows debug to be set in config file to write to log
            pblnDebug = objSettings.blnWriteToLog

            ' pstrURI is not passed to clsFTPUploadV4.Upload; only the local path and file name
            ' are.
            If ftpUploadV4.Upload(pstrPathFile, pstrFile, pstrError, pstrLog, pblnDebug) Then
                strLog += "Upload success on " & Now() & vbCrLf
            Else
                strLog += "Upload failed on " & Now() & vbCrLf
                Throw New System.Exception(ftpUploadV4.strError)
            End If
            Return True
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The method is chosen by objSettings.intDownloadMethodIndex. Indexes 0, 3 and any unlisted
    ''' value use FtpWebRequest (v2), 1 and 2 use My.Computer.Network (v1), 4 uses clsFTPUploadV3
    ''' and 5 uses clsFTPUploadV4.
    ''' </summary>
    Public Function DownloadViaFTP(ByVal pstrURI As String _
                , ByVal pstrPathFile As String _
                , ByVal pstrFile As String _
                , ByRef pstrError As String _
                , Optional ByVal pblnQuiet As Boolean = False) As Boolean
        Dim strLog As String = "Download File From DAC " & vbCrLf
        Try
            Dim bln As Boolean = False
            Select Case objSettings.intDownloadMethodIndex
                Case 0
                    bln = DownloadViaFTPv2(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)
                Case 1
                    bln = DownloadViaFTPv1(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)
                Case 2
                    bln = DownloadViaFTPv1(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)
                Case 3
                    bln = DownloadViaFTPv2(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)
                Case 4
                    ' v3 and v4 take the log before the error, and these two calls pass the
                    ' arguments in that order.
                    bln = DownloadViaFTPv3(pstrURI, pstrPathFile, pstrFile, strLog, pstrError, pblnQuiet)
                Case 5
                    bln = DownloadViaFTPv4(pstrURI, pstrPathFile, pstrFile, strLog, pstrError, pblnQuiet)
                Case Else
                    bln = DownloadViaFTPv2(pstrURI, pstrPathFile, pstrFile, pstrError, strLog, pblnQuiet)
            End Select
            Return bln
        Catch exp As Exception
            pstrError = exp.Message
            strLog = strLog & "ERROR: " & pstrError

            Return False
        Finally
        End Try
    End Function

#Region "V1 Methods"
    Private Function DownloadViaFTPv1(ByVal pstrURI As String _
                , ByVal pstrPathFile As String _
                , ByVal pstrFile As String _
                , ByRef pstrError As String _
                , ByRef pstrLog As String _
                , Optional ByVal pblnQuiet As Boolean = False) As Boolean
        Try
            ' The remote address is a plain concatenation, so pstrURI must already end with the
            ' separator that comes before the file name.
            Dim strURI As String = pstrURI & pstrFile
            Dim strUsername As String = objSettings.strHostUsername
            Dim strPassword As String = objSettings.strHostPassword
            Dim blnShowUI As Boolean = Not pblnQuiet

            pstrLog += "Download Method (1):My.Computer.Network.DownloadFile" & vbCrLf
            pstrLog += "...URI=" & strURI & vbCrLf
            pstrLog += "...PathFile=" & pstrPathFile & vbCrLf
            pstrLog += "...File=" & pstrFile & vbCrLf

            ' The host timeout setting is read as milliseconds, and a non-numeric value makes CInt
            ' throw into the catch. The final True overwrites an existing local file.
            My.Computer.Network.DownloadFile(strURI, pstrPathFile, strUsername, strPassword, blnShowUI, CInt(objSettings.strHostCnnTimeout), True)

            If System.IO.File.Exists(pstrPathFile) Then
                ' get file info
                Dim ffi As New System.IO.FileInfo(pstrPathFile)
                ' show file info
                Dim strMessage As String = ""
                strMessage = "Download File: " & vbTab & ffi.Name & vbCrLf
                strMessage = strMessage & "      Created: " & vbTab & ffi.CreationTime & vbCrLf
                strMessage = strMessage & "  Last Access: " & vbTab & ffi.LastAccessTime & vbCrLf
                strMessage = strMessage & "   Last Write: " & vbTab & ffi.LastWriteTime & vbCrLf
                strMessage = strMessage & "         Size: " & vbTab & ffi.Length & vbCrLf

                ' The message box appears only when the caller is not quiet; the same file details
                ' are always added to the log.
                If blnShowUI Then
                    MsgBox(strMessage, MsgBoxStyle.OkOnly, "Download Success")
                End If
                pstrLog += WriteFileInfoToLogFile(ffi)
            End If

            pstrLog += "Download success" & vbCrLf
            Return True
        Catch exp As Exception
            pstrError = exp.Message
            pstrLog += "Download Failed...try again to use a different download method." & vbCrLf
            Return False
        End Try
    End Function
#End Region

#Region "V2 Methods"
    Private Function DownloadViaFTPv2(ByVal pstrURI As String _
                            , ByVal pstrPathFile As String _
                            , ByVal pstrFile As String _
                            , ByRef pstrError As String _
                            , ByRef pstrLog As String _
                            , Optional ByVal pblnQuiet As Boolean = False) As Boolean
        Try
            Dim flserver As System.Net.FtpWebRequest
            Dim ftpResponse As System.Net.FtpWebResponse = Nothing
            Dim receivestream As System.IO.Stream
            Dim rstream As System.IO.StreamReader = Nothing
            Dim sResponse As String
            Dim fiDownload As System.IO.StreamWriter = Nothing
            Dim blnShowUI As Boolean = Not pblnQuiet

            pstrLog += "Download Method (2):System.Net.FtpWebRequest" & vbCrLf
            pstrLog += "...URI=" & pstrURI & vbCrLf
            pstrLog += "...PathFile=" & pstrPathFile & vbCrLf
            pstrLog += "...File=" & pstrFile & vbCrLf

            flserver = DirectCast(System.Net.WebRequest.Create(pstrURI & pstrFile), System.Net.FtpWebRequest)
            flserver.Credentials = New System.Net.NetworkCredential(objSettings.strHostUsername, objSettings.strHostPassword)
            ' Clearing the proxy makes the request connect straight to the host.
            flserver.Proxy = Nothing
            flserver.Method = "RETR"
            flserver.UsePassive = objSettings.blnHostUsePassive
            flserver.UseBinary = objSettings.blnHostUseBinary
            flserver.KeepAlive = objSettings.blnHostKeepAlive
            flserver.EnableSsl = objSettings.blnHostEnableSSL
            ' One setting supplies both the connect and the read/write timeout, in milliseconds.
            flserver.ReadWriteTimeout = CInt(objSettings.strHostCnnTimeout)
            flserver.Timeout = CInt(objSettings.strHostCnnTimeout)

            pstrLog += WriteFTPWebRequestToLogFile(flserver)

            Try

            'declare your object of FTPWebResponse
            ftpResponse = DirectCast(flserver.GetResponse(), System.Net.FtpWebResponse)
            'declare your stream to read from server

            receivestream = ftpResponse.GetResponseStream()
            rstream = New System.IO.StreamReader(receivestream)

            ' The response is decoded as text and trimmed, and WriteLine adds a line ending. The
            ' saved file is therefore the trimmed text plus one new line, not the raw bytes.
            sResponse = rstream.ReadToEnd().Trim()
            rstream.Close()

            ' And evaluates both sides. Trim never returns Nothing, so this effectively tests for
            ' a non-empty response. An empty response writes nothing, leaves any existing local
            ' file as it was, and still returns True.
            If Not sResponse Is Nothing And sResponse.Length > 0 Then

                fiDownload = New System.IO.StreamWriter(pstrPathFile, False)
                fiDownload.WriteLine(sResponse)
                fiDownload.Close()
                fiDownload = Nothing
            End If

            If blnShowUI Then
                MsgBox("Download Complete, status " & ftpResponse.StatusDescription)
            End If
            rstream.Close()
            ftpResponse.Close()
            pstrLog += "Download success" & vbCrLf
            Return True
            Finally
                ' Closes whatever is still open when an exception leaves the inner block early;
                ' the outer catch then reports the failure.
                If fiDownload IsNot Nothing Then fiDownload.Close()
                If rstream IsNot Nothing Then rstream.Close()
                If ftpResponse IsNot Nothing Then ftpResponse.Close()
            End Try
        Catch exp As Exception
            pstrError = exp.Message
            pstrLog += "Download Failed...try again to use a different download method." & vbCrLf
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Delegates to clsFTPUploadV3.Download. A False result becomes an exception whose message ends
    ''' up in pstrError, and the caller's debug flag is replaced by blnWriteToLog.
    ''' </summary>
    Private Function DownloadViaFTPv3(ByVal pstrURI As String _
                        , ByVal pstrPathFile As String _
                        , ByVal pstrFile As String _
                        , ByRef pstrLog As String _
                        , ByRef pstrError As String _
                        , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Download Method (3):Use DOS FTP" & vbCrLf
        Try
            Dim ftpUploadV3 As New clsFTPUploadV3
            'allows debug to be set in config file to write to log
            pblnDebug = objSettings.blnWriteToLog

            If ftpUploadV3.Download(pstrURI, pstrPathFile, pstrFile, pstrError, pstrLog, pblnDebug) Then
                strLog += "Download success on " & Now() & vbCrLf
            Else
                strLog += "Download failed on " & Now() & vbCrLf
                Throw New System.Exception(ftpUploadV3.strError)
            End If
            Return True
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function
#End Region

#Region "V4 Methods"
    ''' <summary>
    ''' Same flow as v3 but through clsFTPUploadV4, which here does receive the URI.
    ''' </summary>
    Private Function DownloadViaFTPv4(ByVal pstrURI As String _
                        , ByVal pstrPathFile As String _
                        , ByVal pstrFile As String _
                        , ByRef pstrLog As String _
                        , ByRef pstrError As String _
                        , Optional ByVal pblnDebug As Boolean = False) As Boolean
        Dim strLog As String = "Download Method (4):Use FTP Control" & vbCrLf
        Try
            Dim ftpUploadV4 As New clsFTPUploadV4
            'allows debug to be set in config file to write to log
            pblnDebug = objSettings.blnWriteToLog

            If ftpUploadV4.Download(pstrURI, pstrPathFile, pstrFile, pstrError, pstrLog, pblnDebug) Then
                strLog += "Download success on " & Now() & vbCrLf
            Else
                strLog += "Download failed on " & Now() & vbCrLf
                Throw New System.Exception(ftpUploadV4.strError)
            End If
            Return True
        Catch exp As Exception
            pstrError = exp.Message
            strLog += pstrError & vbCrLf
            Return False
        End Try
    End Function
#End Region

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Returns the transfer flags as text for the download log; any exception's message is appended
    ''' rather than thrown.
    ''' </summary>
    Private Function WriteFTPWebRequestToLogFile(ByVal pftp As System.Net.FtpWebRequest) As String
        Dim strFile As String = "FTP Method=System.Net.FTPWebRequest" & vbCrLf
        Try
            strFile += "...Use Passive=" & pftp.UsePassive & vbCrLf
            strFile += "...Use Binary=" & pftp.UseBinary & vbCrLf
            strFile += "...Keep Alive=" & pftp.KeepAlive & vbCrLf
            strFile += "...Enable SSL=" & pftp.EnableSsl & vbCrLf
            Return strFile
        Catch exp As Exception
            strFile += exp.Message
            Return strFile
        End Try
    End Function

    ''' <summary>
    ''' For a one-dimensional array Rank is 1. A Nothing array throws on the first property, and the
    ''' message is appended instead.
    ''' </summary>
    Private Function WriteByteToLogFile(ByVal pByte() As Byte) As String
        Dim strFile As String = vbCrLf
        Try
            strFile += "...Rank=" & pByte.Rank & vbCrLf
            strFile += "...Length=" & pByte.Length & vbCrLf
            Return strFile
        Catch exp As Exception
            strFile += exp.Message
            Return strFile
        End Try
    End Function
    Private Function WriteStreamToLogFile(ByVal pstream As System.IO.Stream) As String
        Dim strFile As String = "Type:System.IO.Stream" & vbCrLf
        Try
            strFile += "...CanRead=" & pstream.CanRead & vbCrLf
            strFile += "...CanWrite=" & pstream.CanWrite & vbCrLf
            Return strFile
        Catch exp As Exception
            strFile += exp.Message
            Return strFile
        End Try
    End Function

    ''' <summary>
    ''' Produces the same lines as the download message box in v1, so the log matches what the user
    ''' saw.
    ''' </summary>
    Private Function WriteFileInfoToLogFile(ByVal pfi As System.IO.FileInfo) As String
        Dim strFile As String = ""
        Try
            strFile = "Download File: " & vbTab & pfi.Name & vbCrLf
            strFile += "      Created: " & vbTab & pfi.CreationTime & vbCrLf
            strFile += "  Last Access: " & vbTab & pfi.LastAccessTime & vbCrLf
            strFile += "   Last Write: " & vbTab & pfi.LastWriteTime & vbCrLf
            strFile += "         Size: " & vbTab & pfi.Length & vbCrLf

            Return strFile
        Catch exp As Exception
            strFile += exp.Message
            Return strFile
        End Try
    End Function

#End Region

    Dim mstrError As String = ""
    ''' <summary>
    ''' Searches only the top level of the directory. Without a dot in pstrBegins the pattern is
    ''' pstrBegins &amp; ".gif", so the default "*" gives "*.gif" and "img" gives the exact name
    ''' "img.gif". With a dot, the text is used as the whole pattern, for example "*.tmp".
    ''' </summary>
    Public Function RecursiveDelete(ByVal pstrDirectory As String _
                                    , Optional ByVal pstrBegins As String = "*") As Boolean
        Dim blnSuccess As Boolean = False
        Dim strFileList() As String
        Dim strFileName As String
        Try
            If System.IO.Directory.Exists(pstrDirectory) = False Then
                blnSuccess = False
                ' A missing directory goes to the catch, which returns False and leaves this
                ' message in gstrError.
                Throw New System.IO.DirectoryNotFoundException(pstrDirectory & " cannot be found! Please retry your request")
            End If

            strFileList = System.IO.Directory.GetFiles(pstrDirectory, pstrBegins & ".gif")
            If pstrBegins.IndexOf(".") >= 0 Then strFileList = System.IO.Directory.GetFiles(pstrDirectory, pstrBegins)

            For Each strFileName In strFileList
                Try
                    ' A file that cannot be deleted is skipped. The method still returns True and
                    ' puts its success text into gstrError.
                    System.IO.File.Delete(strFileName)
                Catch fileException As Exception
                    ' Ignore files that cannot be deleted.
                End Try
            Next strFileName

            blnSuccess = True
            gstrError = "All files deleted successfully!"
        Catch exp As Exception
            blnSuccess = False
            gstrError = exp.Message
        End Try
        Return blnSuccess
    End Function


#Region " Log levels "

    ''' <summary>
    ''' Levels that WriteToLogFile takes: critical and major problems, and the logs by subject.
    ''' </summary>
    Public Const cintCRITICAL As Integer = 1
    Public Const cintMAJOR As Integer = 2

    ''' <summary>
    ''' These values start at 10, so they cannot collide with cintCRITICAL and cintMAJOR when either
    ''' kind is passed as a level.
    ''' </summary>
    Public Enum LogFile
        Debug = 10
        invCountImport = 11
    End Enum

#End Region

#Region " Registry "

    ''' <summary>
    ''' Reads a setting under the program's key (clsSLSettings.gstrHKEY). A value that is not there
    ''' yet gives the default. Values written protected are unprotected on the way back.
    ''' </summary>
    Public Function LoadRegistryValue(ByVal pstrName As String, ByRef pstrValue As String, ByVal pobjDefault As Object, ByRef pstrError As String) As Boolean
        Try
            ' Registry.GetValue returns the given default (Nothing) when the value is absent and
            ' Nothing when the key is absent, so both cases fall back to pobjDefault.
            Dim objValue As Object = Microsoft.Win32.Registry.GetValue(clsSLSettings.gstrHKEY, pstrName, Nothing)
            If objValue Is Nothing Then
                pstrValue = CStr(pobjDefault)
            Else
                ' A stored value that cannot be unprotected throws into the catch, which leaves
                ' pstrValue unchanged and returns False with the setting's name in pstrError.
                pstrValue = UnprotectValue(CStr(objValue))
            End If
            Return True
        Catch ex As Exception
            pstrError = "Registry " & pstrName & ": " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Identical to LoadRegistryValue, because that function already recognises and unprotects
    ''' marked values.
    ''' </summary>
    Public Function LoadRegistryValueWithEncryption(ByVal pstrName As String, ByRef pstrValue As String, ByVal pobjDefault As Object, ByRef pstrError As String) As Boolean
        Return LoadRegistryValue(pstrName, pstrValue, pobjDefault, pstrError)
    End Function

    ''' <summary>
    ''' Writes a setting under the program's key, protected for the current user.
    ''' </summary>
    Public Function SetRegistryValueWithEncryption(ByVal pstrName As String, ByVal pobjValue As Object, ByRef pstrError As String) As Boolean
        Try
            ' CurrentUser scope means only the same Windows user can unprotect the value; no extra
            ' entropy is used. The text is converted to UTF-8 before protection and back from
            ' UTF-8 afterwards.
            Dim bytProtected() As Byte = System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(CStr(pobjValue)), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)
            ' Stored as a string: the marker followed by the protected bytes in Base64.
            Microsoft.Win32.Registry.SetValue(clsSLSettings.gstrHKEY, pstrName, cstrProtectedMark & Convert.ToBase64String(bytProtected))
            Return True
        Catch ex As Exception
            pstrError = "Registry " & pstrName & ": " & ex.Message
            Return False
        End Try
    End Function

    Private Const cstrProtectedMark As String = "protected:"

    Private Function UnprotectValue(ByVal pstrStored As String) As String
        ' Values without the marker are returned exactly as stored, so settings written in plain
        ' text still load.
        If Not pstrStored.StartsWith(cstrProtectedMark) Then Return pstrStored
        Dim bytProtected() As Byte = Convert.FromBase64String(pstrStored.Substring(cstrProtectedMark.Length))
        Return System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(bytProtected, Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

#End Region

End Module
