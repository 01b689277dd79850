''' <summary>
''' Holds the system-wide options in memory. LoadObject reads the seltavo.SystemOption table once, and
''' the fields then stay as they are until the next load.
''' </summary>
Public Class clsSLSystemOptions

	' System Options
	'=========================================

	'local variable(s) to hold property value(s)
	Private Const strcClass As String = "SystemOptions"
	''' <summary>
	''' Holds the message of the last caught exception from a load or fill. A later error replaces
	''' it, and the query step clears it, so it only tells what went wrong right after a call
	''' returns False.
	''' </summary>
	Private mstrError As String = ""

	''' <summary>
	''' Raw copy of the option table's rows, replaced on each load. FillFromTable reads only its
	''' OptionID and Value columns.
	''' </summary>
	Private mdtDBSystemOption As DataTable

	'Loading flags
	Private mblnTableLoaded As Boolean = False
	''' <summary>
	''' Set once both the read and the fill have succeeded. LoadObject returns this flag, and
	''' nothing in the class sets it back to False.
	''' </summary>
	Private mblnObjectLoaded As Boolean = False
	''' <summary>
	''' Set only by the property setter, to record that an option in memory no longer matches what
	''' was loaded.
	''' </summary>
	Private mblnObjectChanged As Boolean = False

	Public Sub New()
		'do nothing
	End Sub


	''' <summary>
	''' Callers read this after LoadObject or FillFromTable returns False to get the exception
	''' message.
	''' </summary>
	Public Property strError() As String
		Get
			'used when fail to return a value
			strError = mstrError
		End Get
		Set(ByVal Value As String)
			mstrError = Value
		End Set
	End Property

	''' <summary>
	''' Runs the database read and then copies its rows into the option fields. The fill runs only
	''' when the read reports success, so a failed read leaves every field holding its previous
	''' value.
	''' </summary>
	Public Function LoadObject() As Boolean

		Try

			If InternalLoadObject() = True Then

				' The table flag is raised as soon as the read succeeds, even if the fill that
				' follows fails.
				mblnTableLoaded = True

				If FillFromTable() = True Then
					mblnObjectLoaded = True
				End If

			End If

			' The result is the loaded flag rather than the fill's own return value, so it
			' reflects any successful load made on this object so far.
			LoadObject = mblnObjectLoaded

		Catch ex As Exception
			' Exceptions from either step end here and are reported through strError instead of
			' reaching the caller.
			mstrError = ex.Message
			LoadObject = False
		End Try
	End Function

	''' <summary>
	''' Returns False if the open, the query, the table load or the close fails, leaving the
	''' message in mstrError and the log.
	''' </summary>
	Private Function InternalLoadObject() As Boolean
		Dim strSQLQuery As String = ""
		Dim conclsSLSystemOptions As New Data.SqlClient.SqlConnection
		Dim cmclsSLSystemOptions As New Data.SqlClient.SqlCommand
		Dim drclsSLSystemOptions As Data.SqlClient.SqlDataReader
		' Records a failure of the query or table step, so the close step can still run and then
		' report the overall result.
		Dim blnLoadFailed As Boolean = False

		' An open failure is logged here and the load stops without running the query.
		Try
			' The connection string comes from a global value that the rest of the program also
			' uses.
			conclsSLSystemOptions.ConnectionString = gstrAdminCnn 'setup the connection based on the connection class
			conclsSLSystemOptions.Open()
			If conclsSLSystemOptions.State = ConnectionState.Open Then
			End If
		Catch excDb As Data.OleDb.OleDbException
		Catch excDv As System.Data.InvalidExpressionException
		Catch Exc As Exception
			mstrError = Exc.Message
			gclsSLSettings.WriteToLogFile(2, "Problem opening SQL connection: " & Today & ": " & mstrError)
			' Disposing here matters because the early exit below skips the close block at the end
			' of the function.
			conclsSLSystemOptions.Dispose()
			InternalLoadObject = False
			Exit Function
		End Try

		Try
			' Cleared here so a message left by an earlier call does not remain after a successful
			' read.
			mstrError = ""
			' Selects every column of every row with no ordering, so rows arrive in whatever order
			' the server returns them. Only OptionID and Value are used later.
			strSQLQuery = " select S.* from seltavo.SystemOption S "

			If strSQLQuery.Trim.Length = 0 Then
				gclsSLSettings.WriteToLogFile(2, "Problem with SQL query: " & Today)
			End If

			' The command is bound to the connection opened above. That connection stays busy with
			' the reader until the reader is closed in the next block.
			cmclsSLSystemOptions = New Data.SqlClient.SqlCommand(strSQLQuery, conclsSLSystemOptions)
			drclsSLSystemOptions = cmclsSLSystemOptions.ExecuteReader()
		Catch Exc As Exception
			mstrError = Exc.Message
			blnLoadFailed = True
			' Each log line carries level 2, today's date and the exception message. The text
			' prefix shows which step failed: open, reader, table or close.
			gclsSLSettings.WriteToLogFile(2, "Problem with SQL reader: " & Today & ": " & mstrError)
		End Try

		'Fill the datatable with all SystemOption DB
		Try
			If Not mdtDBSystemOption Is Nothing Then
				mdtDBSystemOption = Nothing
			End If
			' A fresh table on each load means rows from an earlier load never mix with the new
			' ones.
			mdtDBSystemOption = New DataTable
			' DataTable.Load reads the reader to its end and builds the columns from the query's
			' result schema.
			mdtDBSystemOption.Load(drclsSLSystemOptions)
			' The reader is closed before the connection is closed in the last block.
			drclsSLSystemOptions.Close()
		Catch Exc As Exception
			mstrError = Exc.Message
			blnLoadFailed = True
			gclsSLSettings.WriteToLogFile(2, "Problem loading datatable: " & Today & ": " & mstrError)
		End Try

		' Runs even after the query or table load fails, so the connection is closed and disposed
		' on every path.
		Try
			conclsSLSystemOptions.Close()
			conclsSLSystemOptions.Dispose()
			conclsSLSystemOptions = Nothing
			' Success requires that neither the query step nor the table step failed. A failure
			' while closing overrides this with False below.
			InternalLoadObject = Not blnLoadFailed
		Catch Exc As Exception
			mstrError = Exc.Message
			gclsSLSettings.WriteToLogFile(2, "Problem closing SQL connection: " & Today & ": " & mstrError)
			InternalLoadObject = False
		End Try
	End Function

	''' <summary>
	''' Maps each option to the OptionID stored in the table. A member without an explicit value
	''' takes the previous member's value plus one, so ProfitMethod is 1, IgnoreNegativeQtyAvailable
	''' is 2, UseSlotLocations is 3, and so on up to POBalance2Invoice at 47.
	''' </summary>
	Public Enum enumSELTAVOSystemOptions
		''' <summary>
		''' Declared first but given 58 explicitly, one more than TobaccoLicenseExpires at 57. Its
		''' position does not change the numbering of the members after it, because ProfitMethod
		''' restarts the count at 1.
		''' </summary>
		inteSysOptLastOption = 58
		inteSysOptProfitMethod = 1
		inteSysOptIgnoreNegativeQtyAvailable
		inteSysOptUseSlotLocations
		inteSysOptUseItemSubstitutions
		inteSysOptCigaretteCategory
		inteSysOptDefaultRoundMethod
		inteSysOptDefaultRoundDigit1
		inteSysOptDefaultRoundDigit2
		inteSysOptDefaultTaxJurisdiction
		inteSysOptDefaultPricingGroup
		inteSysOptDefaultSalesRep
		inteSysOptDefaultPaymentTerm
		inteSysOptDefaultCreditReason
		inteSysOptDefaultContractType
		inteSysOptDefaultAllowanceType
		inteSysOptStartingDayOfWeek
		inteSysOptSaveAsDraft
		inteSysOptDefaultAmountType
		inteSysOptOpenHeaderFirst
		inteSysOptDaysToDeliver
		inteSysOptARAdjustmentReason
		inteSysOptPrintCreditMemos
		inteSysOptAgedDays2ndNotices
		inteSysOpt1stAgeDays
		inteSysOpt2ndAgeDays
		inteSysOpt3rdAgeDays
		inteSysOpt4thAgeDays
		inteSysOptARTermsBasedAging
		inteSysOptARDaysToHistory
		inteSysOptUseCreditLimit
		inteSysOptTaxStamp
		inteSysOptShowTermsDiscount
		inteSysOptUseAccRecMod
		inteSysOptDefaultBuyAllowanceType
		inteSysOptDefaultVendorPaymentTerm
		inteSysOptPOAdjustmentReason
		inteSysOptBackupBatchMonths
		inteSysOptBackupSalesOrderMonths
		inteSysOptBackupARTransMonths
		inteSysOptBackupAnalysisMonths
		inteSysOptBackupAllOtherMonths
		inteSysOptNumberOfWorkDaysPerWeek
		inteSysOptUseAutoStamping
		inteSysOptSingleDriverManifest
		inteSysOptInvoiceType
		inteSysOptArchivingTime
		inteSysOptPOBalance2Invoice
		''' <summary>
		''' The explicit 49 skips 48, which no member uses. A row with OptionID 48 therefore matches
		''' no case in FillFromTable. UseUnitMultipliers follows at 50.
		''' </summary>
		inteSysOptUseUnitSurcharge = 49
		inteSysOptUseUnitMultipliers
		inteSysOptInvoiceSummaryType
		inteSysOptUseSOOrderedDate
		inteSysOptUseAutoInvoiceNumbering
		inteSysOptDisplayPriceChangesOnInvoice
		inteSysOptPrintDriverManifestSeparate
		inteSysOptRequireTobaccoLicense
		''' <summary>
		''' Last member, value 57. Adding a member after it continues at 58, the same value as
		''' LastOption.
		''' </summary>
		inteSysOptTobaccoLicenseExpires
	End Enum

	'Local Options variables
	Private mblnUseSlotLocations As Boolean
	''' <summary>
	''' These fields are set only by FillFromTable. An option with no row in the table keeps its
	''' current value, which is the type default (False or 0) until a load sets it.
	''' </summary>
	Private mblnUseItemSubstitutions As Boolean
	Private mintInvoiceType As Integer
	Private mintStartingDayOfWeek As Integer
	Private mblnSaveAsDraft As Boolean
	Private mblnOpenHeaderFirst As Boolean
	Private mblnPrintCreditMemos As Boolean
	Private mblnAgedDays2ndNotices As Boolean
	Private mint1stAgeDays As Integer
	Private mint2ndAgeDays As Integer
	Private mint3rdAgeDays As Integer
	Private mint4thAgeDays As Integer
	Private mintDaysToHistory As Integer
	Private mblnARTermsBasedAging As Boolean
	Private mblnUseCreditLimit As Boolean
	Private mblnShowTermsDiscount As Boolean
	Private mblnSingleDriverManifest As Boolean
	Private mblnUseSOOrderedDate As Boolean
	Private mblnUseAccRecMod As Boolean
	Private mblnUseAutoStamping As Boolean
	Private mblnUseUnitSurcharge As Boolean
	Private mblnPOBalance2Invoice As Boolean
	Private mintInvoiceSummaryType As Integer
	Private mblnUseAutoInvoiceNumbering As Boolean
	Private mblnDisplayPriceChangesOnInvoice As Boolean
	Private mblnPrintDriverManifestSeparate As Boolean
	Private mblnRequireTobaccoLicense As Boolean
	Private mblnTobaccoLicenseExpires As Boolean

	'Local Default options
	Private mintDefaultRoundMethod As Integer
	Private mintDefaultRoundDigit1 As Integer
	Private mintDefaultRoundDigit2 As Integer
	Private mintDefaultDaysToDeliver As Integer

	'Default Lookups
	Private mintDefaultContractType As Integer
	Private mintDefaultAmountType As Integer
	Private mintDefaultAllowanceType As Integer
	Private mintDefaultBuyAllowanceType As Integer

	'Local Work week help
	Private msngNumberOfWorkDaysPerWeek As Single

	'Local Backup variables
	Private mintBackupBatchMonths As Integer
	''' <summary>
	''' Whole months read from the table. The minimums noted in FillFromTable are not checked when
	''' loading.
	''' </summary>
	Private mintBackupSalesOrderMonths As Integer
	Private mintBackupARTransMonths As Integer
	Private mintBackupAnalysisMonths As Integer
	Private mintBackupAllOtherMonths As Integer

	'Local Archiving variables
	Private mstrArchivingTime As String

	'Local Options variables
	Private mblnIgnoreNegativeQtyAvailable As Boolean
	''' <summary>
	''' The only option field with a non-default starting value. Unit multipliers count as on until
	''' a row with OptionID 50 says otherwise.
	''' </summary>
	Private mblnUseUnitMultipliers As Boolean = True
	''' <summary>
	''' Walks every row of the loaded table and sets the field that matches its OptionID. Rows with
	''' the same OptionID are applied in turn, so the last one wins. If it is called before any
	''' load, the table is Nothing, the loop throws, and the function returns False with the message
	''' in strError.
	''' </summary>
	Public Function FillFromTable() As Boolean
		Dim intRow As Integer
		Try
			For intRow = 0 To mdtDBSystemOption.Rows.Count - 1

				' OptionID comes back as an Object, so each Case compares it with the enum's
				' numeric value by late binding. An ID with no Case is skipped.
				Select Case mdtDBSystemOption.Rows(intRow)("OptionID")
					' ProfitMethod, TaxStamp, CigaretteCategory and the lookup defaults such as
					' TaxJurisdiction or SalesRep are recognised here but store nothing.
					Case enumSELTAVOSystemOptions.inteSysOptProfitMethod
					Case enumSELTAVOSystemOptions.inteSysOptIgnoreNegativeQtyAvailable
						' Boolean options are stored as text. Only a Value equal to the string
						' "True" turns the flag on; any other value sets it False.
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnIgnoreNegativeQtyAvailable = True
						Else
							mblnIgnoreNegativeQtyAvailable = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseSlotLocations
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseSlotLocations = True
						Else
							mblnUseSlotLocations = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseItemSubstitutions
						' This flag is set False whatever the row's Value holds.
						mblnUseItemSubstitutions = False
					Case enumSELTAVOSystemOptions.inteSysOptUseCreditLimit
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseCreditLimit = True
						Else
							mblnUseCreditLimit = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptShowTermsDiscount
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnShowTermsDiscount = True
						Else
							mblnShowTermsDiscount = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptSingleDriverManifest
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnSingleDriverManifest = True
						Else
							mblnSingleDriverManifest = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseSOOrderedDate
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseSOOrderedDate = True
						Else
							mblnUseSOOrderedDate = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptPOBalance2Invoice
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnPOBalance2Invoice = True
						Else
							mblnPOBalance2Invoice = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseAccRecMod
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseAccRecMod = True
						Else
							mblnUseAccRecMod = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptTaxStamp
					Case enumSELTAVOSystemOptions.inteSysOptCigaretteCategory
					' Val reads the leading number of the text: "2" gives 2, "15 days" gives 15,
					' and text with no leading digits gives 0. The Double result is then stored in
					' the Integer field.
					Case enumSELTAVOSystemOptions.inteSysOptDefaultRoundMethod
						' message to set as default company setting at setup
						mintDefaultRoundMethod = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultRoundDigit1
						' message to set as default company setting at setup
						mintDefaultRoundDigit1 = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultRoundDigit2
						' message to set as default company setting at setup
						mintDefaultRoundDigit2 = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultTaxJurisdiction
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultPricingGroup
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultSalesRep
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultPaymentTerm
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultVendorPaymentTerm
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultCreditReason
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptPOAdjustmentReason
						'can have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptDefaultContractType
						mintDefaultContractType = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultAmountType
						mintDefaultAmountType = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultAllowanceType
						mintDefaultAllowanceType = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptDefaultBuyAllowanceType
						mintDefaultBuyAllowanceType = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptStartingDayOfWeek
						' Stored as read, with no range check, so any number in the table is kept.
						mintStartingDayOfWeek = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptSaveAsDraft
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnSaveAsDraft = True
						Else
							mblnSaveAsDraft = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptOpenHeaderFirst
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnOpenHeaderFirst = True
						Else
							mblnOpenHeaderFirst = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptDaysToDeliver
						mintDefaultDaysToDeliver = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptARAdjustmentReason
						'may have more than one in CD
					Case enumSELTAVOSystemOptions.inteSysOptPrintCreditMemos
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnPrintCreditMemos = True
						Else
							mblnPrintCreditMemos = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptAgedDays2ndNotices
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnAgedDays2ndNotices = True
						Else
							mblnAgedDays2ndNotices = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOpt1stAgeDays
						mint1stAgeDays = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOpt2ndAgeDays
						mint2ndAgeDays = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOpt3rdAgeDays
						mint3rdAgeDays = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOpt4thAgeDays
						mint4thAgeDays = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptARTermsBasedAging
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnARTermsBasedAging = True
						Else
							mblnARTermsBasedAging = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptNumberOfWorkDaysPerWeek
						' Stored as a Single, so a fractional value such as "4.5" keeps its half
						' day.
						msngNumberOfWorkDaysPerWeek = Val(mdtDBSystemOption.Rows(intRow)("Value"))
					Case enumSELTAVOSystemOptions.inteSysOptUseAutoStamping
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseAutoStamping = True
						Else
							mblnUseAutoStamping = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseUnitMultipliers
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseUnitMultipliers = True
						Else
							mblnUseUnitMultipliers = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptUseUnitSurcharge
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseUnitSurcharge = True
						Else
							mblnUseUnitSurcharge = False
						End If
					Case enumSELTAVOSystemOptions.inteSysOptARDaysToHistory
						mintDaysToHistory = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					' The minimums in the comments below are not applied here. A value such as "1"
					' is stored as 1.
					Case enumSELTAVOSystemOptions.inteSysOptBackupBatchMonths
						' Minimum is(will be) 3 months - validate when saving
						mintBackupBatchMonths = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptBackupSalesOrderMonths
						' Minimum is(will be) 6 months - validate when saving
						mintBackupSalesOrderMonths = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptBackupARTransMonths
						' Minimum is(will be) 18 months - validate when saving
						mintBackupARTransMonths = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptBackupAnalysisMonths
						' Minimum is(will be) 3 months - validate when saving
						mintBackupAnalysisMonths = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptBackupAllOtherMonths
						' Minimum is(will be) 12 months - validate when saving
						mintBackupAllOtherMonths = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptInvoiceType
						mintInvoiceType = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptInvoiceSummaryType
						mintInvoiceSummaryType = Val(mdtDBSystemOption.Rows(intRow)("Value"))

					Case enumSELTAVOSystemOptions.inteSysOptUseAutoInvoiceNumbering
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnUseAutoInvoiceNumbering = True
						Else
							mblnUseAutoInvoiceNumbering = False
						End If

					Case enumSELTAVOSystemOptions.inteSysOptDisplayPriceChangesOnInvoice
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnDisplayPriceChangesOnInvoice = True
						Else
							mblnDisplayPriceChangesOnInvoice = False
						End If

					Case enumSELTAVOSystemOptions.inteSysOptPrintDriverManifestSeparate
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnPrintDriverManifestSeparate = True
						Else
							mblnPrintDriverManifestSeparate = False
						End If

					Case enumSELTAVOSystemOptions.inteSysOptRequireTobaccoLicense
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnRequireTobaccoLicense = True
						Else
							mblnRequireTobaccoLicense = False
						End If

					Case enumSELTAVOSystemOptions.inteSysOptTobaccoLicenseExpires
						If (mdtDBSystemOption.Rows(intRow)("Value")) = "True" Then
							mblnTobaccoLicenseExpires = True
						Else
							mblnTobaccoLicenseExpires = False
						End If

					Case enumSELTAVOSystemOptions.inteSysOptArchivingTime
						' Appending "" makes the cell a String, so a database null becomes an
						' empty string instead of DBNull.
						mstrArchivingTime = mdtDBSystemOption.Rows(intRow)("Value") & ""
				End Select
			Next
			' Returns True once every row has been visited, even if no row matched a known
			' OptionID.
			FillFromTable = True
		Catch Exc As Exception
			' An exception on any row stops the loop there. Fields from earlier rows are already
			' updated, while later rows are not applied.
			mstrError = Exc.Message
			FillFromTable = False
		End Try
	End Function

	''' <summary>
	''' After a load this gives the table's value, or True if no row with OptionID 50 was present.
	''' </summary>
	Public Property blnUseUnitMultipliers() As Boolean
		Get
			blnUseUnitMultipliers = mblnUseUnitMultipliers
		End Get
		Set(ByVal Value As Boolean)
			mblnUseUnitMultipliers = Value
			' Marks the object as changed. A later LoadObject does not clear this flag.
			mblnObjectChanged = True
		End Set
	End Property
End Class
