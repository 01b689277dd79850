' Reads one customer row from seltavo.customer by customer number and holds its columns in private
' fields exposed as read/write properties. LoadCustomerByNumber opens a connection from
' gstrAdminCnn and runs a parameterized select. It hands each returned row to FillCustomerRecord,
' logs the row count through gclsSLSettings.WriteToLogFile, and then disposes the command and
' connection. FillCustomerRecord copies the columns one at a time and puts a fixed default in
' place of any column whose read or conversion throws. Callers learn the outcome from
' blnCustomerLoaded and strError, because the function's return value depends only on the final
' cleanup.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Holds one customer record read from seltavo.customer. The properties are plain accessors with no
''' validation, and LoadCustomerByNumber fills them through FillCustomerRecord.
''' </summary>
Public Class clsSLCustomer

#Region " Module Scope Constants "

    Private Const strcClass As String = "clsSLCustomer"

#End Region

#Region " Module Scope Variables "

    ''' <summary>
    ''' Cleared before each query and set to the message of whichever exception stopped the query,
    ''' the cleanup, or one of the unguarded reads in FillCustomerRecord; the per-column fallbacks
    ''' never write here, so an empty value after a load means none of those three failed.
    ''' </summary>
    Private mstrError As String = ""

    ''' <summary>
    ''' Only LoadCustomerByNumber changes this, and blnCustomerLoaded exposes it read-only, so a
    ''' caller cannot mark the record as loaded by hand.
    ''' </summary>
    Private mblnCustomerLoaded As Boolean = False

    ''' <summary>
    ''' The initializers below are what a fresh instance reports before any load; they do not always
    ''' match the fallbacks FillCustomerRecord uses when a column cannot be read.
    ''' </summary>
    Private mintObjID As Integer = 0
    Private mstrNum As String = ""
    Private mstrName As String = ""
    Private mstrBillToAttention As String = ""
    Private mstrBillToAddressLine1 As String = ""
    Private mstrBillToAddressLine2 As String = ""
    Private mstrBillToCity As String = ""
    ''' <summary>
    ''' Starts at 0, but FillCustomerRecord falls back to 1 when the column cannot be read, so 0
    ''' means no row ever reached this field; the ship-to state, pricing group, tax jurisdiction,
    ''' payment term, sales rep and customer status fields follow the same 0-versus-1 pattern.
    ''' </summary>
    Private mintBillToStateOID As Integer = 0
    Private mstrBillToZipCode As String = ""
    Private mstrShipToAttention As String = ""
    Private mstrShipToAddressLine1 As String = ""
    Private mstrShipToAddressLine2 As String = ""
    Private mstrShipToCity As String = ""
    Private mintShipToStateOID As Integer = 0
    Private mstrShipToZipCode As String = ""
    Private mintPricingGroupOID As Integer = 0
    Private mblnExcludeFromAllowances As Boolean = False
    Private mintTaxJurisdictionOID As Integer = 0
    Private mintPaymentTermOID As Integer = 0
    Private mintSalesRepOID As Integer = 0
    ''' <summary>
    ''' True here and True as the fill fallback, so a missing column and a never-loaded instance
    ''' look the same.
    ''' </summary>
    Private mblnAcceptsSubstitutions As Boolean = True
    Private mstrPhoneNum As String = ""
    ''' <summary>
    ''' Any numeric column type that converts to Double is accepted at fill time; an unreadable or
    ''' NULL value becomes 0, the same as this initializer.
    ''' </summary>
    Private mdblCreditLimit As Double = 0
    Private mblnExcludeFromLateFees As Boolean = False
    Private mstrStatementCode As String = ""
    ''' <summary>
    ''' Both the initializer and the fill fallback are 1, so an unreadable column still yields one
    ''' invoice rather than zero.
    ''' </summary>
    Private mintNumberOfInvoices As Integer = 1
    Private mblnPrintWeCard As Boolean = True
    Private mstrTobaccoLicenseNum As String = ""
    Private mstrResaleNum As String = ""
    Private mblnUseCustomerItemPricing As Boolean = False
    ''' <summary>
    ''' Today is evaluated when the instance is created and carries a midnight time; the fill
    ''' fallback calls Today again at fill time, so the two can differ if the date changes in
    ''' between.
    ''' </summary>
    Private mdteTobaccoLicenseExpirationDate As Date = Today
    Private mintCustomerStatus As Integer = 0

#End Region

#Region " Module Scope Properties "

    ''' <summary>
    ''' Writable so a caller can clear or set it, but LoadCustomerByNumber overwrites it at the
    ''' start of each query.
    ''' </summary>
    Public Property strError() As String
        Get
            Return (mstrError)
        End Get
        Set(ByVal Value As String)
            mstrError = Value
        End Set
    End Property

    Public ReadOnly Property blnCustomerLoaded() As Boolean
        Get
            Return (mblnCustomerLoaded)
        End Get
    End Property

    ''' <summary>
    ''' FillCustomerRecord assigns through these properties rather than the fields, so any logic
    ''' added to a setter also runs for every row during a load.
    ''' </summary>
    Public Property intObjID() As Integer
        Get
            Return (mintObjID)
        End Get
        Set(ByVal Value As Integer)
            mintObjID = Value
        End Set
    End Property

    Public Property strNum() As String
        Get
            Return (mstrNum)
        End Get
        Set(ByVal Value As String)
            mstrNum = Value
        End Set
    End Property

    Public Property strName() As String
        Get
            Return (mstrName)
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property strBillToAttention() As String
        Get
            Return (mstrBillToAttention)
        End Get
        Set(ByVal Value As String)
            mstrBillToAttention = Value
        End Set
    End Property

    Public Property strBillToAddressLine1() As String
        Get
            Return (mstrBillToAddressLine1)
        End Get
        Set(ByVal Value As String)
            mstrBillToAddressLine1 = Value
        End Set
    End Property

    Public Property strBillToAddressLine2() As String
        Get
            Return (mstrBillToAddressLine2)
        End Get
        Set(ByVal Value As String)
            mstrBillToAddressLine2 = Value
        End Set
    End Property

    Public Property strBillToCity() As String
        Get
            Return (mstrBillToCity)
        End Get
        Set(ByVal Value As String)
            mstrBillToCity = Value
        End Set
    End Property

    Public Property intBillToStateOID() As Integer
        Get
            Return (mintBillToStateOID)
        End Get
        Set(ByVal Value As Integer)
            mintBillToStateOID = Value
        End Set
    End Property

    Public Property strBillToZipCode() As String
        Get
            Return (mstrBillToZipCode)
        End Get
        Set(ByVal Value As String)
            mstrBillToZipCode = Value
        End Set
    End Property

    Public Property strShipToAttention() As String
        Get
            Return (mstrShipToAttention)
        End Get
        Set(ByVal Value As String)
            mstrShipToAttention = Value
        End Set
    End Property

    Public Property strShipToAddressLine1() As String
        Get
            Return (mstrShipToAddressLine1)
        End Get
        Set(ByVal Value As String)
            mstrShipToAddressLine1 = Value
        End Set
    End Property

    Public Property strShipToAddressLine2() As String
        Get
            Return (mstrShipToAddressLine2)
        End Get
        Set(ByVal Value As String)
            mstrShipToAddressLine2 = Value
        End Set
    End Property

    Public Property strShipToCity() As String
        Get
            Return (mstrShipToCity)
        End Get
        Set(ByVal Value As String)
            mstrShipToCity = Value
        End Set
    End Property

    Public Property intShipToStateOID() As Integer
        Get
            Return (mintShipToStateOID)
        End Get
        Set(ByVal Value As Integer)
            mintShipToStateOID = Value
        End Set
    End Property

    Public Property strShipToZipCode() As String
        Get
            Return (mstrShipToZipCode)
        End Get
        Set(ByVal Value As String)
            mstrShipToZipCode = Value
        End Set
    End Property

    Public Property intPricingGroupOID() As Integer
        Get
            Return (mintPricingGroupOID)
        End Get
        Set(ByVal Value As Integer)
            mintPricingGroupOID = Value
        End Set
    End Property

    Public Property blnExcludeFromAllowances() As Boolean
        Get
            Return (mblnExcludeFromAllowances)
        End Get
        Set(ByVal Value As Boolean)
            mblnExcludeFromAllowances = Value
        End Set
    End Property

    Public Property intTaxJurisdictionOID() As Integer
        Get
            Return (mintTaxJurisdictionOID)
        End Get
        Set(ByVal Value As Integer)
            mintTaxJurisdictionOID = Value
        End Set
    End Property

    Public Property intPaymentTermOID() As Integer
        Get
            Return (mintPaymentTermOID)
        End Get
        Set(ByVal Value As Integer)
            mintPaymentTermOID = Value
        End Set
    End Property

    Public Property intSalesRepOID() As Integer
        Get
            Return (mintSalesRepOID)
        End Get
        Set(ByVal Value As Integer)
            mintSalesRepOID = Value
        End Set
    End Property

    Public Property blnAcceptsSubstitutions() As Boolean
        Get
            Return (mblnAcceptsSubstitutions)
        End Get
        Set(ByVal Value As Boolean)
            mblnAcceptsSubstitutions = Value
        End Set
    End Property

    Public Property strPhoneNum() As String
        Get
            Return (mstrPhoneNum)
        End Get
        Set(ByVal Value As String)
            mstrPhoneNum = Value
        End Set
    End Property

    Public Property dblCreditLimit() As Double
        Get
            Return (mdblCreditLimit)
        End Get
        Set(ByVal Value As Double)
            mdblCreditLimit = Value
        End Set
    End Property

    Public Property blnExcludeFromLateFees() As Boolean
        Get
            Return (mblnExcludeFromLateFees)
        End Get
        Set(ByVal Value As Boolean)
            mblnExcludeFromLateFees = Value
        End Set
    End Property

    Public Property strStatementCode() As String
        Get
            Return (mstrStatementCode)
        End Get
        Set(ByVal Value As String)
            mstrStatementCode = Value
        End Set
    End Property

    Public Property intNumberOfInvoices() As Integer
        Get
            Return (mintNumberOfInvoices)
        End Get
        Set(ByVal Value As Integer)
            mintNumberOfInvoices = Value
        End Set
    End Property

    Public Property blnPrintWeCard() As Boolean
        Get
            Return (mblnPrintWeCard)
        End Get
        Set(ByVal Value As Boolean)
            mblnPrintWeCard = Value
        End Set
    End Property

    Public Property strTobaccoLicenseNum() As String
        Get
            Return (mstrTobaccoLicenseNum)
        End Get
        Set(ByVal Value As String)
            mstrTobaccoLicenseNum = Value
        End Set
    End Property

    Public Property strResaleNum() As String
        Get
            Return (mstrResaleNum)
        End Get
        Set(ByVal Value As String)
            mstrResaleNum = Value
        End Set
    End Property

    Public Property blnUseCustomerItemPricing() As Boolean
        Get
            Return (mblnUseCustomerItemPricing)
        End Get
        Set(ByVal Value As Boolean)
            mblnUseCustomerItemPricing = Value
        End Set
    End Property

    Public Property dteTobaccoLicenseExpirationDate() As Date
        Get
            Return (mdteTobaccoLicenseExpirationDate)
        End Get
        Set(ByVal Value As Date)
            mdteTobaccoLicenseExpirationDate = Value
        End Set
    End Property

    Public Property intCustomerStatus() As Integer
        Get
            Return (mintCustomerStatus)
        End Get
        Set(ByVal Value As Integer)
            mintCustomerStatus = Value
        End Set
    End Property

#End Region

#Region " Module Scope Procedures "

    ''' <summary>
    ''' Looks up pstrNum in seltavo.customer, opening and closing its own connection on every call.
    ''' </summary>
    Public Function LoadCustomerByNumber(ByVal pstrNum As String) As Boolean

        Dim cmdCust As SqlClient.SqlCommand
        Dim cnn As SqlClient.SqlConnection
        Dim strSQL As String = ""
        Dim dr As SqlClient.SqlDataReader
        Dim intRecCnt As Integer
        Dim intLoops As Integer = 0

        ' The connection and a first command are created before any Try so that cmdCust and cnn
        ' are never Nothing when the cleanup block disposes them, even if the query block throws
        ' before it replaces the command.
        cnn = New SqlConnection

        cmdCust = New SqlCommand

        ' Failures here are only logged at level 1 and then swallowed; execution continues into
        ' the query, where ExecuteReader on a connection that did not open throws and the query
        ' block's catch records the message in strError.
        Try

            ' An invalid connection string throws from this setter, and the general Exception
            ' catch below handles it the same way as a failed Open.
            cnn.ConnectionString = gstrAdminCnn
            cnn.Open()
            ' Open either succeeds or throws, so this check logs only the unusual case of
            ' returning without an open state; Date.Today in the message gives the date only, not
            ' the time.
            If cnn.State <> ConnectionState.Open Then
                '
                'Connection is not open.
                '
                gclsSLSettings.WriteToLogFile(1, "Connection not open: " & Date.Today & ": " & cnn.State.ToString)
            End If

        Catch err As OleDbException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Date.Today & ": " & err.Message)
        Catch Invalid As InvalidExpressionException
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Date.Today & ": " & Invalid.Message)
        Catch ex As Exception
            gclsSLSettings.WriteToLogFile(1, "Connection exception: " & Date.Today & ": " & ex.Message)
        End Try

        ' The reset comes after the connection attempt, so connection problems never reach
        ' strError, and only errors from this call's query or cleanup remain visible to the
        ' caller.
        mstrError = ""
        mblnCustomerLoaded = False

        intRecCnt = 0

        Try

            ' Every column is selected because FillCustomerRecord reads them by name; num is
            ' matched through the @Num parameter, so the value never becomes part of the SQL text.
            strSQL = "Select * from seltavo.customer where num = @Num "

            cmdCust = New SqlClient.SqlCommand(strSQL, cnn)
            ' AddWithValue infers the parameter type from the String argument.
            cmdCust.Parameters.AddWithValue("@Num", pstrNum)

            dr = cmdCust.ExecuteReader

            ' Every returned row is filled in turn, so with duplicates the last row wins. For
            ' example, two rows with num 100 give intRecCnt 2, the fields hold the second row
            ' (with fallbacks wherever its columns failed), and the level 2 log entry is written.
            While dr.Read()
                FillCustomerRecord(dr)
                intRecCnt = intRecCnt + 1
                ' This is set even when FillCustomerRecord returns False; strError then holds its
                ' message and some fields may keep earlier values. It is set back to False before
                ' each query, so a later lookup on the same instance that finds nothing reports
                ' no load.
                mblnCustomerLoaded = True
            End While

            ' This branch only chooses the log message and level; it does not change
            ' blnCustomerLoaded, strError or the return value.
            If intRecCnt = 0 Then
                'No Records were returned.
                gclsSLSettings.WriteToLogFile(1, "No customer exists.")
            ElseIf intRecCnt = 1 Then
                '
                'We have a record.
                '
                gclsSLSettings.WriteToLogFile(1, "Customer loaded.")
            ElseIf intRecCnt > 1 Then
                'Too Many Records were returned.
                gclsSLSettings.WriteToLogFile(2, "More than 1 customers found.")
            End If
            ' The reader is closed only on the success path. If reading throws, control skips this
            ' line and the reader is left to the connection close in the cleanup block.
            dr.Close()

        Catch exSQL As Exception
            ' Catches any failure from building the command, executing it or reading rows,
            ' including the closed-connection case. The message is stored for the caller and
            ' logged at level 2, and the cleanup still runs.
            mstrError = exSQL.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
        End Try

        ' The return value reflects only this cleanup. It is True whether zero, one or several
        ' rows were found and even when the query failed, and False only if Dispose or Close
        ' throws, in which case strError gets the prefixed message.
        Try

            cmdCust.Dispose()
            cnn.Close()
            cnn.Dispose()
            cnn = Nothing

            Return True

        Catch ex As Exception
            mstrError = "Problem finding customer. " & ex.Message
            gclsSLSettings.WriteToLogFile(2, mstrError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies the current reader row into the properties. objid, Num and Name are read without a
    ''' fallback, so a missing column or NULL there aborts the whole fill. Every other column has
    ''' its own Try, so a failure there replaces only that one field with a default.
    ''' LoadCustomerByNumber ignores the Boolean result.
    ''' </summary>
    Private Function FillCustomerRecord(ByVal pdr As SqlClient.SqlDataReader) As Boolean

        Try

            ' The reader returns Object and the assignment converts it implicitly; a NULL objid
            ' cannot convert to Integer and throws into the outer catch.
            intObjID = pdr("objid")
            strNum = pdr("Num")
            strName = pdr("Name")
            ' Converting a NULL column to String throws, so this inner catch turns both a NULL and
            ' a missing column into an empty string. Unlike the ship-to attention, this value
            ' keeps its apostrophes and commas.
            Try
                strBillToAttention = pdr("BillToAttention")
            Catch ex As Exception
                strBillToAttention = ""
            End Try
            Try
                strBillToAddressLine1 = pdr("BillToAddressLine1")
                ' Each apostrophe and each comma becomes a single space, so the length is
                ' unchanged. For example, "O'Hara, Main St" becomes "O Hara  Main St" with two
                ' spaces after Hara. The zip codes, statement code, name and bill-to attention are
                ' stored without this change.
                strBillToAddressLine1 = strBillToAddressLine1.Replace("'", " ")
                strBillToAddressLine1 = strBillToAddressLine1.Replace(",", " ")
            Catch ex As Exception
                strBillToAddressLine1 = ""
            End Try
            Try
                strBillToAddressLine2 = pdr("BillToAddressLine2")
                strBillToAddressLine2 = strBillToAddressLine2.Replace("'", " ")
                strBillToAddressLine2 = strBillToAddressLine2.Replace(",", " ")
            Catch ex As Exception
                strBillToAddressLine2 = ""
            End Try
            Try
                strBillToCity = pdr("BillToCity")
                strBillToCity = strBillToCity.Replace("'", " ")
                strBillToCity = strBillToCity.Replace(",", " ")
            Catch ex As Exception
                strBillToCity = ""
            End Try
            Try
                intBillToStateOID = pdr("BillToStateOID")
            Catch ex As Exception
                ' A missing or NULL state OID becomes 1, not the 0 used by the field initializer.
                intBillToStateOID = 1
            End Try
            Try
                strBillToZipCode = pdr("BillToZipCode")
            Catch ex As Exception
                strBillToZipCode = ""
            End Try
            Try
                strShipToAttention = pdr("ShipToAttention")
                strShipToAttention = strShipToAttention.Replace("'", " ")
                strShipToAttention = strShipToAttention.Replace(",", " ")
            Catch ex As Exception
                strShipToAttention = ""
            End Try
            Try
                strShipToAddressLine1 = pdr("ShipToAddressLine1")
                strShipToAddressLine1 = strShipToAddressLine1.Replace("'", " ")
                strShipToAddressLine1 = strShipToAddressLine1.Replace(",", " ")
            Catch ex As Exception
                strShipToAddressLine1 = ""
            End Try
            Try
                strShipToAddressLine2 = pdr("ShipToAddressLine2")
                strShipToAddressLine2 = strShipToAddressLine2.Replace("'", " ")
                strShipToAddressLine2 = strShipToAddressLine2.Replace(",", " ")
            Catch ex As Exception
                strShipToAddressLine2 = ""
            End Try
            Try
                strShipToCity = pdr("ShipToCity")
                strShipToCity = strShipToCity.Replace("'", " ")
                strShipToCity = strShipToCity.Replace(",", " ")
            Catch ex As Exception
                strShipToCity = ""
            End Try
            Try
                intShipToStateOID = pdr("ShipToStateOID")
            Catch ex As Exception
                intShipToStateOID = 1
            End Try
            Try
                strShipToZipCode = pdr("ShipToZipCode")
            Catch ex As Exception
                strShipToZipCode = ""
            End Try
            Try
                intPricingGroupOID = pdr("PricingGroupOID")
            Catch ex As Exception
                intPricingGroupOID = 1
            End Try
            Try
                ' A bit column converts directly to Boolean; NULL or a missing column gives False.
                blnExcludeFromAllowances = pdr("ExcludeFromAllowances")
            Catch ex As Exception
                blnExcludeFromAllowances = False
            End Try
            Try
                intTaxJurisdictionOID = pdr("TaxJurisdictionOID")
            Catch ex As Exception
                intTaxJurisdictionOID = 1
            End Try
            Try
                intPaymentTermOID = pdr("PaymentTermOID")
            Catch ex As Exception
                intPaymentTermOID = 1
            End Try
            Try
                intSalesRepOID = pdr("SalesRepOID")
            Catch ex As Exception
                intSalesRepOID = 1
            End Try
            Try
                ' The fallback is True, so a customer whose substitution flag is NULL is treated
                ' as accepting substitutions.
                blnAcceptsSubstitutions = pdr("AcceptsSubstitutions")
            Catch ex As Exception
                blnAcceptsSubstitutions = True
            End Try
            Try
                ' The column read is PhoneNumber, not PhoneNum, and the same apostrophe and comma
                ' replacement applies.
                strPhoneNum = pdr("PhoneNumber")
                strPhoneNum = strPhoneNum.Replace("'", " ")
                strPhoneNum = strPhoneNum.Replace(",", " ")
            Catch ex As Exception
                strPhoneNum = ""
            End Try
            Try
                dblCreditLimit = pdr("CreditLimit")
            Catch ex As Exception
                dblCreditLimit = 0
            End Try
            Try
                blnExcludeFromLateFees = pdr("ExcludeFromLateFees")
            Catch ex As Exception
                blnExcludeFromLateFees = False
            End Try
            Try
                strStatementCode = pdr("StatementCode")
            Catch ex As Exception
                strStatementCode = ""
            End Try
            Try
                ' The fallback matches the initializer of 1, so a NULL never produces a zero
                ' invoice count here.
                intNumberOfInvoices = pdr("NumberOfInvoices")
            Catch ex As Exception
                intNumberOfInvoices = 1
            End Try
            Try
                blnPrintWeCard = pdr("PrintWeCard")
            Catch ex As Exception
                blnPrintWeCard = True
            End Try
            Try
                strTobaccoLicenseNum = pdr("TobaccoLicenseNum")
                strTobaccoLicenseNum = strTobaccoLicenseNum.Replace("'", " ")
                strTobaccoLicenseNum = strTobaccoLicenseNum.Replace(",", " ")
            Catch ex As Exception
                strTobaccoLicenseNum = ""
            End Try
            Try
                strResaleNum = pdr("ResaleNum")
                strResaleNum = strResaleNum.Replace("'", " ")
                strResaleNum = strResaleNum.Replace(",", " ")
            Catch ex As Exception
                strResaleNum = ""
            End Try
            Try
                blnUseCustomerItemPricing = pdr("UseCustomerItemPricing")
            Catch ex As Exception
                blnUseCustomerItemPricing = False
            End Try
            Try
                ' The fallback is the date of the fill, with no time part, so an unreadable
                ' expiration date looks like a license that expires today.
                dteTobaccoLicenseExpirationDate = pdr("TobaccoLicenseExpirationDate")
            Catch ex As Exception
                dteTobaccoLicenseExpirationDate = Today
            End Try
            Try
                ' The fallback is 1 while the initializer is 0, so a status of 0 after a load can
                ' only come from the column itself.
                intCustomerStatus = pdr("CustomerStatus")
            Catch ex As Exception
                intCustomerStatus = 1
            End Try

            Return True

        Catch ex As Exception
            mstrError = ex.Message
            Return False
        End Try

    End Function

#End Region

End Class
