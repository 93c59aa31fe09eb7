' Shows the installed license state and a grid of mailbox license serials, lets a trial install be
' registered, and records license status in session. On the first request it fills the labels,
' loads the grid from the licenses table with each row's user count decoded from its serial, and
' binds it. On every request it registers the grid's client script and fills the license fields.
' Grid insert, delete, paging, sorting and rebind events go through UpdateGrid and
' UpdateLicenseInfo. UpdateLicenseInfo writes the LicenseInfo, LicenseExceeded and LicenseInvalid
' session keys.
Imports System.Web.UI
Imports Welrarel.SpamCenter

Partial Class system_license
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Returns the request's profile typed as ProfileCommon, so the narrowing from Context.Profile
    ''' only works when the configured profile is of that type.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return Context.Profile
        End Get
    End Property

    ''' <summary>
    ''' Same narrowing pattern for the application instance, typed as the site's global_asax class.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return Context.ApplicationInstance
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Setup runs only on the first request; postbacks and grid callbacks rely on the grid's
        ' own state and its NeedDataSource handler instead.
        If Not IsPostBack Then
            'Add onclick script
            HelpButton.Attributes.Add("onClick", "showHelp('help/license.aspx'); return false;")

            LoadResources()
            UpdateGrid()
            Grid1.DataBind()
        End If

        'Catch any exceptions from the license file
        Try
            'Make sure the ASPX buttons work
            Dim cs As ClientScriptManager = Page.ClientScript

            ' The key "Callbacks" keeps the block from being registered twice for the page; every
            ' function embeds Grid1.ClientObjectId, so the script targets this grid's client
            ' object by name.
            If Not cs.IsClientScriptBlockRegistered("Callbacks") Then

                Dim sbCallbackFunctions As New Text.StringBuilder
                sbCallbackFunctions.Append("function onInsert(item)" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   return true;" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)
                sbCallbackFunctions.Append("function onDelete(item)" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   return true;" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)
                sbCallbackFunctions.Append("function onUpdate(item)" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   return true;" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)
                ' insertRow finishes the pending edit and then calls Callback, which sends the
                ' change to the server where the Grid1 command handlers run.
                sbCallbackFunctions.Append("function insertRow()" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   " & Grid1.ClientObjectId & ".EditComplete();" & vbCrLf)
                sbCallbackFunctions.Append("   " & Grid1.ClientObjectId & ".Callback();" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)
                sbCallbackFunctions.Append("function editRow()" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   " & Grid1.ClientObjectId & ".EditComplete();" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)
                sbCallbackFunctions.Append("function deleteRow(rowId)" & vbCrLf)
                sbCallbackFunctions.Append("{" & vbCrLf)
                sbCallbackFunctions.Append("   " & Grid1.ClientObjectId & ".Delete(" & Grid1.ClientObjectId & ".GetRowFromClientId(rowId))" & vbCrLf)
                sbCallbackFunctions.Append("}" & vbCrLf)
                sbCallbackFunctions.Append("" & vbCrLf)

                ' The final True makes the script manager wrap the text in script tags.
                cs.RegisterClientScriptBlock(Me.GetType, "Callbacks", sbCallbackFunctions.ToString, True)
            End If

            ''Check license expiration dates...
            Dim license As New SpamCenterLicense
            Dim dbLicense As New MailboxLicense(System.Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString)
            If Not license Is Nothing Then
                ' A trial shows its expiry date and leaves the registration inputs enabled; a
                ' commercial license shows the registered names, reads the licensed mailbox count
                ' from the database and locks the inputs.
                If license.IsTrial Then
                    'Trial
                    txtUser.Text = Resources.WebAdmin.License_TrialUser
                    txtOrg.Text = "&nbsp;"
                    txtExpires.Text = license.Expires.ToShortDateString
                    txtLicensedMb.Text = Resources.WebAdmin.License_Unlimited

                    txtRegUser.Enabled = True
                    txtRegOrg.Enabled = True
                    txtSerial.Enabled = True
                    btnRegister.Enabled = True
                Else
                    'Commercial license
                    txtUser.Text = license.RegisteredUser
                    txtOrg.Text = license.RegisteredOrganization
                    txtExpires.Text = Resources.WebAdmin.Never
                    ' N0 formats with group separators and no decimals; for example 1500 shows as
                    ' "1,500" under an English culture.
                    txtLicensedMb.Text = dbLicense.GetLicensedUsers.ToString("N0")

                    txtRegUser.Enabled = False
                    txtRegOrg.Enabled = False
                    txtSerial.Enabled = False
                    btnRegister.Enabled = False
                End If
            End If

            'Fetch MB count from db
            Dim TAL As New SpamCenterDSTableAdapters.LicenseDataTableAdapter
            ' TotalUsers is converted to Integer before formatting; any failure here or above
            ' lands in the empty Catch, leaving the remaining fields unset.
            txtCurrentMb.Text = CInt(TAL.TotalUsers).ToString("N0")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's data source and then refreshes the session license flags; it sets
    ''' DataSource but does not bind, so callers bind separately.
    ''' </summary>
    Private Sub UpdateGrid()
        Dim TA As New SpamCenterDSTableAdapters.LicensesTableAdapter
        Dim DT As SpamCenterDS.LicensesDataTable = TA.GetData

        Dim MBL As New Welrarel.SpamCenter.MailboxLicense(System.Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString)

        'Get amount of mailboxes
        For Each r As SpamCenterDS.LicensesRow In DT
            Try
                ' A serial whose decrypted value is not a whole number, or that fails to decrypt,
                ' throws into the Catch and shows 0 users instead of stopping the loop.
                r.UserCount = CInt(MBL.Decrypt(r.Serial))
            Catch ex As Exception
                r.UserCount = 0
            End Try
        Next

        Grid1.DataSource = DT

        'Update license info
        UpdateLicenseInfo()
    End Sub

    Private Sub LoadResources()
        lblCurrentMb.Text = Resources.WebAdmin.License_CurrentMailbox
        lblExpires.Text = Resources.WebAdmin.License_Expires
        lblLicensedMb.Text = Resources.WebAdmin.License_LicensedMailbox
        lblOrg.Text = Resources.WebAdmin.License_Organization
        lblUser.Text = Resources.WebAdmin.License_RegisteredUser
        lblRegUser.Text = Resources.WebAdmin.License_RegisteredUser
        lblRegOrg.Text = Resources.WebAdmin.License_Organization
        lblSerial.Text = Resources.WebAdmin.License_Serial
        btnRegister.Text = Resources.WebAdmin.Register
        lblRegInstructions.Text = Resources.WebAdmin.License_RegInstructions
        hypAddLicense.Text = Resources.WebAdmin.License_Add
        ' The link runs client-side only, adding an empty row to the grid's table for the user to
        ' fill in.
        hypAddLicense.NavigateUrl = "javascript:" & Grid1.ClientObjectId & ".Table.AddRow();"

        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.LicenseInformation
        PageTitle.Text = Resources.PageTitles.LicenseInformation
    End Sub

    ''' <summary>
    ''' The only check is that "SSC-" appears somewhere in the serial, so "XSSC-1" passes as well.
    ''' On success the license is registered and the inputs are locked so the same form cannot be
    ''' sent again. Exceptions from RegisterLicense are not caught here.
    ''' </summary>
    Protected Sub btnRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        'Simple validation
        If txtSerial.Text.IndexOf("SSC-") > -1 Then
            'Save
            Dim s As New SpamCenterLicense
            s.RegisterLicense(txtRegUser.Text, txtRegOrg.Text, txtSerial.Text)

            Result.Text = Resources.WebAdmin.License_Added

            txtRegUser.Enabled = False
            txtRegOrg.Enabled = False
            txtSerial.Enabled = False
            btnRegister.Enabled = False

        Else
            'Invalid
            Result.Text = Resources.WebAdmin.License_InvalidLicense
        End If
    End Sub

    Protected Sub Grid1_DeleteCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.DeleteCommand
        Dim TA As New SpamCenterDSTableAdapters.LicensesTableAdapter
        ' The licenseID cell must hold a GUID string; a malformed value makes the Guid constructor
        ' throw.
        Dim licenseGuid As String = CType(e.Item("licenseID"), String)

        TA.DeleteSerial(New Guid(licenseGuid))
    End Sub

    Protected Sub Grid1_InsertCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridItemEventArgs) Handles Grid1.InsertCommand
        Dim MBL As New Welrarel.SpamCenter.MailboxLicense(System.Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString)
        ' Trimmed so that stray spaces from the grid cell do not become part of the stored serial.
        Dim Serial As String = e.Item("serial").ToString.Trim()
        Dim Users As Integer

        'Validate serial
        Try
            ' The serial is accepted only if it decrypts to a value CInt can convert; otherwise
            ' the handler returns without inserting or reporting anything.
            Users = CInt(MBL.Decrypt(Serial))
        Catch ex As Exception
            Users = 0
            Exit Sub
        End Try
        Dim TA As New SpamCenterDSTableAdapters.LicensesTableAdapter
        TA.InsertSerial(Serial)
        ' Refreshes the session flags so the new licensed count counts toward the exceeded check.
        UpdateLicenseInfo()
    End Sub

    Protected Sub Grid1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedDataSource
        ' Reloads from the database each time the grid asks for data, so decoded user counts are
        ' never cached between requests.
        UpdateGrid()
    End Sub

    Protected Sub Grid1_NeedRebind(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.NeedRebind
        Grid1.DataBind()
    End Sub

    Protected Sub Grid1_PageIndexChanged(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridPageIndexChangedEventArgs) Handles Grid1.PageIndexChanged
        Grid1.CurrentPageIndex = e.NewIndex
    End Sub

    Protected Sub Grid1_SortCommand(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.GridSortCommandEventArgs) Handles Grid1.SortCommand
        Grid1.Sort = e.SortExpression
    End Sub

    ''' <summary>
    ''' Recomputes the session license keys from the current license and database counts.
    ''' LicenseExceeded is written only on the commercial path, so on a trial it keeps whatever an
    ''' earlier request stored. Any exception leaves all three keys as they were.
    ''' </summary>
    Private Sub UpdateLicenseInfo()
        Try
            Dim s As New SpamCenterLicense

            If s.IsTrial Then
                Session("LicenseInfo") = String.Format(Resources.WebAdmin.TrialLicenseExpires, s.Expires.ToShortDateString)
            Else
                'Commercial:
                Dim MBL As New MailboxLicense(System.Configuration.ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString)

                ' Exceeded means strictly more current users than licensed; for example 100
                ' current against 100 licensed is still within the limit.
                If MBL.GetCurrentUsers > MBL.GetLicensedUsers Then
                    Session("LicenseInfo") = Resources.WebAdmin.License_Exceeded
                    Session("LicenseExceeded") = True
                Else
                    Session("LicenseExceeded") = False
                    Session("LicenseInfo") = ""
                End If
            End If

            If Not s.IsValid Then
                Session("LicenseInfo") = Resources.WebAdmin.License_NotInstalled
                Session("LicenseInvalid") = True
            Else
                Session("LicenseInfo") = ""
                Session("LicenseInvalid") = False
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
