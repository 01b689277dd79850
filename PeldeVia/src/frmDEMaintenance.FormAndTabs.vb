' Drives the maintenance form's startup and its Authentication and Summary tabs. On load, stored
' settings fill the credential boxes, the helper objects are created once, and the mode and
' price-type lists are filled. Authorize clears every list and disables all groups, then checks
' the credentials, company number and expiry against the host. Only after those checks pass are
' the groups re-enabled and the users, orders and INI lists reloaded. EnableGroups and
' DisableGroups are the single switch for which group boxes can be used.
Imports CORE.DataAccess
Imports CORE.Global
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.DateTime
Imports ChilkatDotNet2
Imports VELVEVO
Imports Opticon.csp2.net
Imports WelvaZo.ShipmentImport
Imports System.Web

Partial Public Class frmDEMaintenance
    Inherits System.Windows.Forms.Form

    'for PriceUpdate async screen
    Private WithEvents mobjPrice As clsSLPrice

#Region " Form Ops "

    ''' <summary>
    ''' LoadUI runs first. A company object with lngObjectID below 1 counts as not loaded. If
    ''' loading it fails, the NotFound message from its message collection is shown instead of an
    ''' exception being thrown.
    ''' </summary>
    Private Sub frmDEMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadUI()
            If mobjCompany.lngObjectID < 1 Then
                If mobjCompany.LoadObject(enumSELTAVOCompany.WelvaZo) = False Then MsgBox(mobjCompany.mcdrMessages.Item(enumSELTAVOMessages.NotFound).strDescription)
            End If
        Catch objError As Exception
            MsgBox(objError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False after showing the error, but the Load handler ignores that result. The combo
    ''' Items.Add calls are unguarded, so a second call would duplicate the list entries.
    ''' </summary>
    Private Function LoadUI() As Boolean
        Try
            If IsNothing(gclsSLSettings) Then gclsSLSettings = New clsSLSettings
            gclsSLSettings.LoadGlobalRegistrySettings()
            gclsSLSettings.LoadLicenseInfo()
            ' This is set before any call to EnableGroups, so the three price groups are enabled
            ' along with the rest.
            mblnBeta = True

            txtAuthUser.Text = gclsSLSettings.objAuthServer.strAuthAccount
            txtAuthPass.Text = gclsSLSettings.objAuthServer.strAuthPass
            txtHostAccount.Text = gclsSLSettings.objAuthServer.strHostAccount
            txtHostPass.Text = gclsSLSettings.objAuthServer.strHostPass
            txtDACServer.Text = gclsSLSettings.objAuthServer.strCompany

            ' A non-blank stored company name unlocks the groups at startup without pressing
            ' Authorize. Trim makes a value of only spaces count as blank.
            If gclsSLSettings.objAuthServer.strCompany.Trim.Length > 0 Then EnableGroups()

            ' Each helper is created only while still Nothing, so existing instances are kept.
            ' Assigning mobjPrice also wires its WithEvents handlers.
            If mobjScans Is Nothing Then mobjScans = New clsSLScancodes
            If mobjCusts Is Nothing Then mobjCusts = New clsSLCustomers
            If mobjItems Is Nothing Then mobjItems = New clsSLItems
            If mobjCategories Is Nothing Then mobjCategories = New clsSLCategories
            If mobjClasses Is Nothing Then mobjClasses = New clsSLClasses
            If mobjMnfrs Is Nothing Then mobjMnfrs = New clsSLMnfrs
            If mobjBrands Is Nothing Then mobjBrands = New clsSLBrands
            If mobjPrice Is Nothing Then mobjPrice = New clsSLPrice

            cboMode.Items.Add("Salesman Mode")
            cboMode.Items.Add("Customer Mode")
            cboMode.Items.Add("Corporate Mode")

            cboPriceType.Items.Add("All")
            cboPriceType.Items.Add("Salesrep")
            cboPriceType.Items.Add("Customer")

            ' A failed InitOSTab does not stop loading; it only puts mstrError in the message
            ' label.
            If InitOSTab() = False Then lblMessage.Text = mstrError

            Return True
        Catch objError As Exception
            MsgBox(objError.Message)
            Return False
        End Try
    End Function

#End Region

#Region " Tab Control: Authentication "

    ''' <summary>
    ''' Validated fires after focus leaves the box and validation passes. Only an exact,
    ''' case-sensitive match shows the unlock button, and nothing here hides it again.
    ''' </summary>
    Private Sub txtAuthUser_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuthUser.Validated
        If txtAuthUser.Text = "SupportAdmin" Then
            btnUnlock.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog result alone decides. OK enables the tab control and the groups; any other
    ''' result, Cancel included, disables both after the message.
    ''' </summary>
    Private Sub btnUnlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        Try
            Dim strPass As String = ""

            Dim frmLogin As New diaLogin

            If frmLogin.ShowDialog = Windows.Forms.DialogResult.OK Then
                TabControl1.Enabled = True
                EnableGroups()
            Else
                MsgBox("Incorrect password, please contact SELTAVO at " & _
                "support@vendor.example" & _
                " for the most recent code.", MsgBoxStyle.OkOnly, "Incorrect Password")
                TabControl1.Enabled = False
                DisableGroups()
            End If

        Catch Excep As Exception
            MsgBox(Excep.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Everything shown is cleared and the groups are disabled first. Any check that fails
    ''' afterwards therefore leaves no stale license, user, order or INI data on screen.
    ''' </summary>
    Private Sub btnAuthorize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuthorize.Click
        Try
            DisableGroups()
            txtDACServer.Text = ""
            txtDACExpiration.Text = ""
            lblAuthMsg.Text = ""
            txtLicApp.Text = ""
            txtLicWin.Text = ""
            clearUsers()
            clearOrders()
            clearSettings()
            'start check
            gstrDBUser = txtDBUser.Text.Trim
            gstrDBPass = txtDBPass.Text.Trim
            ' A failed host check throws with the server's message and skips all the steps below.
            ' Authentication settings are therefore saved only after a successful check.
            If objSettings.objAuthServer.IsAuthHost(txtAuthUser.Text, txtAuthPass.Text) = False Then Throw New Exception(objSettings.objAuthServer.strMessage)
            objSettings.objAuthServer.SaveAuthenticationSettings()
            ' An inactive account only produces a warning; processing continues with the company
            ' and expiry checks.
            If objSettings.objAuthServer.IsActiveAccount() Then
                txtHostAccount.Text = objSettings.objAuthServer.strHostAccount
                txtHostPass.Text = objSettings.objAuthServer.strHostPass
            Else
                MsgBox("Problem with account." & objSettings.objAuthServer.strError)
            End If
            txtDACServer.Text = objSettings.objAuthServer.strCompany
            txtDACExpiration.Text = objSettings.objAuthServer.strExpirationDate

            ' Val returns 0 for text that does not start with a number. So "12" passes when
            ' intCompany is 12, while "abc" passes only when intCompany is 0. Failing this exits
            ' with the groups still disabled.
            If objSettings.objAuthServer.intCompany <> Val(objSettings.objAuthServer.strAuthorization) Then
                lblAuthMsg.Text = "This company is not authorized.  Contact SELTAVO at " & "555.010.0100 x100" & " for more information."
                MsgBox(lblAuthMsg.Text)
                Exit Sub
            ElseIf objSettings.objAuthServer.dteExpired <> objSettings.objAuthServer.dteExpiredConfirm Then
                ' Unlike the other two branches, mismatched expiry copies only warn and do not
                ' exit. The license fields are still filled and the groups enabled.
                Dim dateExpireOne As String = objSettings.objAuthServer.dteExpired
                Dim dateExpireTwo As String = objSettings.objAuthServer.dteExpiredConfirm

                'for now, just tell user there's a problem with date
                MsgBox("Invalid expiration date. Contact SELTAVO at " & _
                    "555.010.0100 x100" & " for more information.")

            ElseIf objSettings.objAuthServer.dteExpired < Today.Date Then
                ' Only a date strictly before today fails, so an authorization expiring today
                ' still passes.
                lblAuthMsg.Text = "Authorization has expired. Contact SELTAVO at " & "555.010.0100 x100" & " for more information."
                MsgBox(lblAuthMsg.Text)
                Exit Sub
            End If

            txtLicApp.Text = objSettings.objAuthServer.strLicApp
            txtLicWin.Text = objSettings.objAuthServer.strLicWin
            EnableGroups()
            ' The flag is True only while the lists reload. AndAlso short-circuits, so orders are
            ' skipped when users fail, and INI files load only when both succeed.
            mblnLoading = True
            'outside onfocus/onselect routine, because it needs to now's whether to display empty 
            'sql server install or not
            If (getUsers() AndAlso getOrders()) Then getSettings()

            ' This is reached even when those calls return False, because they report failure by
            ' return value and catch their own exceptions.
            mblnLoading = False

            ' The summary is refreshed last so it works from the freshly loaded lists.
            Me.PerformSummaryRefresh()

        Catch Excep As Exception
            MsgBox(Excep.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Price groups open only when mblnBeta is set. The empty Catch means a failure partway through
    ''' leaves the remaining groups in their previous state.
    ''' </summary>
    Private Sub EnableGroups()
        Try
            grpCusts1.Enabled = True
            grpCusts2.Enabled = True
            grpCusts3.Enabled = True
            grpScans1.Enabled = True
            grpScans2.Enabled = True
            grpScans3.Enabled = True
            grpScans4.Enabled = True
            grpItems1.Enabled = True
            grpItems2.Enabled = True
            grpItems3.Enabled = True
            grpUsers.Enabled = True

            If mblnBeta Then
                grpPrice1.Enabled = True
                grpPrice2.Enabled = True
                grpPrice3.Enabled = True
            End If

            grpClasses1.Enabled = True
            grpClasses2.Enabled = True
            grpClasses3.Enabled = True
            grpOHclear.Enabled = True
            grpOHCreate.Enabled = True
            grpOHPublish.Enabled = True
        Catch objError As Exception
            'no error Handling
        End Try
    End Sub

    ''' <summary>
    ''' Disables every group, price groups included regardless of mblnBeta, so it fully undoes
    ''' EnableGroups.
    ''' </summary>
    Private Sub DisableGroups()
        Try
            grpCusts1.Enabled = False
            grpCusts2.Enabled = False
            grpCusts3.Enabled = False
            grpScans1.Enabled = False
            grpScans2.Enabled = False
            grpScans3.Enabled = False
            grpScans4.Enabled = False
            grpItems1.Enabled = False
            grpItems2.Enabled = False
            grpItems3.Enabled = False
            grpUsers.Enabled = False
            grpPrice1.Enabled = False
            grpPrice2.Enabled = False
            grpPrice3.Enabled = False
            grpClasses1.Enabled = False
            grpClasses2.Enabled = False
            grpClasses3.Enabled = False
            grpOHclear.Enabled = False
            grpOHCreate.Enabled = False
            grpOHPublish.Enabled = False
        Catch objError As Exception
            'no error Handling
        End Try
    End Sub

#End Region

#Region " Tab Control: Summary"

    ''' <summary>
    ''' The button only delegates to the same refresh used after authorization.
    ''' </summary>
    Private Sub btnUserRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserRefresh.Click
        PerformSummaryRefresh()
    End Sub

#Region " Users "

    ''' <summary>
    ''' A new DataTable has no columns, so both columns are always added. Rebinding shows an empty
    ''' device list and resets the installations label to 0.
    ''' </summary>
    Private Function clearUsers() As Boolean
        Try
            tdtUsers = New DataTable
            If tdtUsers.Columns.Count = 0 Then
                tdtUsers.Columns.Add("Name")
                tdtUsers.Columns.Add("Date")
            End If
            cboDevice.DataSource = tdtUsers
            cboDevice.DisplayMember = "Name"
            lblDEInstallations.Text = "Installations: 0"
            Return True
        Catch Excep As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' GetUsers fills tdtUsers in place. On failure the error text comes from
    ''' objAuthServer.strMessageDetail, is shown, and the function returns False. The label counts
    ''' the bound combo items, so three rows give "Installations: 3".
    ''' </summary>
    Private Function getUsers() As Boolean
        Try
            lblDEInstallations.Text = "Installations: ..."
            If Not objSettings.objHostServer.GetUsers(tdtUsers) Then Throw New Exception(objSettings.objAuthServer.strMessageDetail)
            cboDevice.DataSource = tdtUsers
            cboDevice.DisplayMember = "Name"
            lblDEInstallations.Text = "Installations: " & cboDevice.Items.Count.ToString
            Return True
        Catch Excep As Exception
            MsgBox(Excep.Message)
            Return False
        Finally
        End Try
    End Function

#End Region

#Region " Orders "

    ''' <summary>
    ''' This resets the orders grid to an empty two-column table; it returns False only if building
    ''' or binding the table throws.
    ''' </summary>
    Private Function clearOrders() As Boolean
        Try
            tdtOrders = New DataTable
            If tdtOrders.Columns.Count = 0 Then
                tdtOrders.Columns.Add("Order")
                tdtOrders.Columns.Add("Created")
            End If
            dgOrders.DataSource = tdtOrders

            Return True
        Catch Excep As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' If GetOrdersFromDB throws, the host call is skipped and False is returned; that method has
    ''' already shown the message. The host GetOrders result is ignored, and tdtOrders is not
    ''' rebound here, so the grid keeps the database summary table.
    ''' </summary>
    Private Function getOrders() As Boolean
        Try
            GetOrdersFromDB()
            objSettings.objHostServer.GetOrders(tdtOrders)
            Return True
        Catch Excep As Exception
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' The remote-orders object is created once and reused. A False from GetROSummary becomes an
    ''' exception carrying strError, which is shown and then rethrown so getOrders sees the failure.
    ''' </summary>
    Private Sub GetOrdersFromDB()
        Dim tdtDGOrders As New DataTable
        Try
            If mobjROrders Is Nothing Then mobjROrders = New clsSLRemoteOrders


            If mobjROrders.GetROSummary() Then
                tdtDGOrders = mobjROrders.dtROSummary
            Else : Throw New Exception(mobjROrders.strError)
            End If
            ' The grid is rebound only when the summary loaded, so on failure it keeps the table
            ' set by clearOrders.
            dgOrders.DataSource = tdtDGOrders
        Catch Excep As Exception
            MsgBox(Excep.Message)
            Throw
        End Try
    End Sub

#End Region

#Region " Settings "

    ''' <summary>
    ''' This resets the INI combo to an empty Name/Date table; it returns False only on an
    ''' exception.
    ''' </summary>
    Private Function clearSettings() As Boolean
        Try
            tdtSettings = New DataTable
            If tdtSettings.Columns.Count = 0 Then
                tdtSettings.Columns.Add("Name")
                tdtSettings.Columns.Add("Date")
            End If
            cboINI.DataSource = tdtSettings
            cboINI.DisplayMember = "Name"
            Return True
        Catch Excep As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The combo is bound to an empty table before the host call. A host result of False fails
    ''' silently, with no message, and leaves the combo empty.
    ''' </summary>
    Private Function getSettings() As Boolean
        Try
            cboINI.DataSource = New DataTable

            If Not objSettings.objHostServer.GetINIFiles(tdtSettings) Then Throw New Exception("no INI files.")
            cboINI.DataSource = tdtSettings
            cboINI.DisplayMember = "Name"

            Return True
        Catch Excep As Exception
            Return False
        Finally
        End Try
    End Function

#End Region

#Region " Summary Grid "

    ''' <summary>
    ''' This builds the ten-column summary table, binds it to the grid and resets both install
    ''' counters to 0; it returns False only if that throws.
    ''' </summary>
    Private Function clearSummary() As Boolean
        Try
            mdtSummary = New DataTable
            If mdtSummary.Columns.Count = 0 Then
                mdtSummary.Columns.Add("User")
                mdtSummary.Columns.Add("Settings")
                mdtSummary.Columns.Add("Modified")
                mdtSummary.Columns.Add("Orders")
                mdtSummary.Columns.Add("Last")
                mdtSummary.Columns.Add("1Q")
                mdtSummary.Columns.Add("2Q")
                mdtSummary.Columns.Add("3Q")
                mdtSummary.Columns.Add("4Q")
                mdtSummary.Columns.Add("Previous")
            End If
            dgSummary.DataSource = mdtSummary
            lblDECustomerInstalls.Text = "Customer Installs: 0"
            lblDESalesrepInstalls.Text = "Salesrep Installs: 0"

            Return True
        Catch Excep As Exception
            Return False
        End Try
    End Function

#End Region

#End Region


End Class
