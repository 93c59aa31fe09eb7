' Runs a login page that picks one of three sign-in modes, "always", "choose" or "never", from a
' setting in the application's config file. Page_Load shapes the form for that mode once, through
' LoadResources. On postback, btnLogin_Click reads the same setting again and checks credentials
' in one of three ways: against Active Directory, against the directory settings of the site that
' owns the email address, or against the membership store. After a successful directory login, the
' primary email is provisioned as a membership user with a seeded profile, and each extra address
' gets its own account linked to it. UpdateProfile then stores the user and site in session before
' the forms-authentication redirect.
Imports System.DirectoryServices.Protocols
Imports System.Web.Security
Imports System.Web.UI
Imports Welrarel.ActiveDirectory
Imports Welrarel.SpamCenter.Common.Encryption

Partial Class login
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions and visibility are set only on the first request, and view state carries them
        ' across postbacks, so LoadResources is not run again.
        If Not IsPostBack Then
            ' Returning false from the client handler keeps the help button from posting the form.
            HelpButton.Attributes.Add("onClick", "showHelp('help/login.aspx'); return false;")
            Dim myScriptBuilder As ClientScriptManager = Page.ClientScript
            LoadResources()
            ' Pressing Enter in any field submits through the login button.
            Form.DefaultButton = btnLogin.UniqueID
        End If
    End Sub

    Private Sub LoadResources()
        ' btnLogin_Click builds the same path, so both handlers act on the same mode value.
        Dim ce As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
        ' The value is lower-cased, so "Always" or "NEVER" match too; any other value sets only
        ' the shared captions further down.
        Dim ShowADAuth As String = ce.Item("ShowADAuth").Value.ToLower
        ' In "always" mode the user gives a directory account name plus a domain. The domain box
        ' is shown and required, and a configured DefaultDomain prefills it.
        If ShowADAuth = "always" Then
            DomainRequired.Enabled = True
            lblDomain.Visible = True
            txtDomain.Visible = True
            lblDomain.Text = Resources.WebAdmin.Domain & ":"
            lblUserName.Text = Resources.WebAdmin.UserName_Ad & ":"
            If ce.Item("DefaultDomain").Value IsNot Nothing Then
                txtDomain.Text = ce.Item("DefaultDomain").Value
            End If
        End If
        ' In "choose" mode the user name must be an email address. The click handler takes the
        ' domain from the site's options rather than the text box.
        If ShowADAuth = "choose" Then
            If ce.Item("DefaultDomain").Value IsNot Nothing Then
                lblDomain.Visible = False
                txtDomain.Visible = False
            End If
            EmailNameRequired.Enabled = True
            EmailNameRequired.ErrorMessage = Resources.WebAdmin.Login_EmailRequired
            lblUserName.Text = Resources.WebAdmin.Email_address & ":"
        End If
        If ShowADAuth = "never" Then
            lblUserName.Text = Resources.WebAdmin.Email_address & ":"
        End If
        ' These captions are set whatever the mode.
        lblPassword.Text = Resources.WebAdmin.Password & ":"
        chkRememberMe.Text = Resources.WebAdmin.Login_RememberMe
        btnLogin.Text = Resources.WebAdmin.LogIn
        ' The local help link appears only when loginhelp.htm exists in the application directory,
        ' and it opens in a new window.
        If Not IO.File.Exists(IO.Path.Combine(AppDir, "loginhelp.htm")) Then
            localhelp.Visible = False
        Else
            localhelp.NavigateUrl = "loginhelp.htm"
            localhelp.Target = "_Blank"
            localhelp.Text = Resources.WebAdmin.LoginHelp
            localhelp.ToolTip = Resources.WebAdmin.LoginHelp
        End If
        ' Only the browser title gets the shared prefix; the on-page heading does not.
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.SpamCenter_Login
        PageTitle.Text = Resources.WebAdmin.SpamCenter_Login
    End Sub

    Protected Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        ' Clears the message from a previous attempt; every failure path below sets the text again
        ' and makes it visible.
        Result.Visible = False
        Result.Text = ""
        Dim ce As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
        Dim DC As String = Nothing
        ' For "always", the code binds to DefaultADServer (trimmed) when that key exists;
        ' otherwise AdUtils is built with its parameterless constructor.
        If ce.Item("ShowADAuth").Value.ToLower = "always" Then
            'Authenticate user against AD
            'Send in the user/pass/domain from login page & check
            'If it is successful, save UserID& SiteID in Profile and redirect to main
            Try
                Dim au As AdUtils
                If ce.Exists("DefaultADServer") Then
                    DC = ce.Item("DefaultADServer").Value
                    au = New AdUtils(DC.Trim)
                Else
                    au = New AdUtils()
                End If
                ' User name, password and domain are all trimmed before the check, so a password
                ' typed with trailing spaces is sent without them.
                If Not au.Authenticate(txtUserName.Text.Trim, txtPassword.Text.Trim, txtDomain.Text.Trim) Then
                    Result.Text = Resources.WebAdmin.Login_Unsuccessful
                    Result.Visible = True
                Else
                    Dim ui As New UserInfo
                    ' The directory record is fetched by user name. An empty Email leaves no
                    ' address to map to a membership account, so the login ends with
                    ' Login_NoEmail.
                    ui = au.GetUserInfo(txtUserName.Text.Trim)
                    If ui.Email <> String.Empty Then
                        ' On the first login for this address, a membership user is created under
                        ' the lower-cased email with the directory password. Its profile is then
                        ' seeded from the site options looked up by that address.
                        Dim u As MembershipUser = Membership.GetUser(ui.Email.Trim)
                        If u Is Nothing Then
                            u = Membership.CreateUser(ui.Email.ToLower.Trim, txtPassword.Text.Trim, ui.Email.ToLower.Trim)
                            Dim so As New SiteOptions(ui.Email.Trim)
                            Dim p As New ProfileCommon
                            p = CType(Web.Profile.ProfileBase.Create(ui.Email.Trim), ProfileCommon)
                            p.EmailAddress = ui.Email.Trim
                            p.EmailEveryNDays = so.NotificationFrequency
                            p.DeleteDays = so.MaximumSpamAge
                            p.MaxSCL = so.MaximumSCL
                            p.UserToShow = u.ProviderUserKey
                            p.SiteToShow = so.SiteId
                            p.Save()
                        Else
                            'update lastlogin & lastActivity for add'l addreses
                            For Each ad As String In ui.Addresses
                                ' Addresses with no membership account are skipped here; the loop
                                ' below creates them.
                                Dim au2 As MembershipUser = Membership.GetUser(ad)
                                If au2 IsNot Nothing Then
                                    au2.LastLoginDate = Now
                                    au2.LastActivityDate = Now
                                    Membership.UpdateUser(au2)
                                End If
                            Next
                        End If
                        'add additional e-mail addresses
                        For Each ad As String In ui.Addresses
                            ' The comparison ignores case, so the primary address is never linked
                            ' to itself. Each other address without an account gets one with a
                            ' generated password that meets the provider's minimum length and
                            ' non-alphanumeric count.
                            If ad.ToLowerInvariant <> ui.Email.ToLowerInvariant Then
                                Dim swa As MembershipUser = Membership.GetUser(ad)
                                If swa Is Nothing Then
                                    Dim up As String = Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters)
                                    swa = Membership.CreateUser(ad.ToLower.Trim, up, ad.ToLower.Trim)
                                    Dim p As ProfileCommon = CType(Web.Profile.ProfileBase.Create(swa.Email), ProfileCommon)
                                    Dim so As New SiteOptions(swa.Email)
                                    p.UserID = swa.ProviderUserKey
                                    p.EmailAddress = swa.Email.Trim
                                    p.EmailEveryNDays = so.NotificationFrequency
                                    p.DeleteDays = so.MaximumSpamAge
                                    p.MaxSCL = so.MaximumSCL
                                    p.UserToShow = swa.ProviderUserKey
                                    p.SiteToShow = so.SiteId
                                    p.Save()
                                End If
                                Dim qta As New SpamCenterDSTableAdapters.QueriesTableAdapter
                                ' This runs on every login for each secondary address, new or
                                ' existing, and links it to the primary account's key under the
                                ' "AutoLogin" group.
                                qta.AddUserToGroup(u.ProviderUserKey, True, swa.ProviderUserKey, "AutoLogin")
                            End If
                        Next
                        ' The profile and session are written before the redirect.
                        ' RedirectFromLoginPage issues the auth ticket under the primary account's
                        ' user name, and the cookie persists when "remember me" is checked.
                        UpdateProfile(ui, u.ProviderUserKey)
                        FormsAuthentication.RedirectFromLoginPage(u.UserName, chkRememberMe.Checked)
                    Else
                        Result.Text = Resources.WebAdmin.Login_NoEmail
                        Result.Visible = True
                    End If
                End If
            Catch exLdap As LdapException
                ' Both catch blocks show the exception text after the Active Directory label.
                Result.Text = Resources.WebAdmin.Active_Directory & ": " & exLdap.Message
                Result.Visible = True
            Catch ex As Exception
                Result.Text = Resources.WebAdmin.Active_Directory & ": " & ex.Message
                Result.Visible = True
            End Try
        ElseIf ce.Item("ShowADAuth").Value.ToLower = "choose" Then
            'check if userName is an e-mail address
            If txtUserName.Text.IndexOf("@") = -1 Then
                ' Only the presence of "@" is checked; there is no further format validation.
                Result.Text = Resources.WebAdmin.Login_EmailRequired
                Result.Visible = True
            Else
                'get siteid
                Dim MH As New MailHelper()
                ' The site is resolved from the email address, and Guid.Empty means no site was
                ' found for it.
                Dim sid As Guid = MH.GetSiteID(txtUserName.Text.Trim)
                If sid = Guid.Empty Then
                    Result.Text = Resources.WebAdmin.Login_SiteNotFound
                    Result.Visible = True
                Else
                    'get site ad info (if it exists), decrypt password etc.
                    Dim bsb As New BlowfishSimple("SpamCenter")
                    ' The site options say whether this site uses directory authentication and
                    ' give its server, service account and domain. The stored service password is
                    ' decrypted only when it is non-empty; otherwise Nothing goes to AdUtils.
                    Dim so As New SiteOptions(sid)
                    Dim adPass As String
                    If Not String.IsNullOrEmpty(so.AdPassword) Then
                        adPass = bsb.Decrypt(so.AdPassword)
                    Else
                        adPass = Nothing
                    End If
                    ' Sites without directory authentication fall back to membership validation of
                    ' the raw, untrimmed input.
                    If Not so.UseAdAuthentication Then
                        LoginMembership()
                    Else
                        'authenticate, initialize profile properties, save
                        Dim adu As New AdUtils(so.AdServer, so.AdUser, adPass, so.AdDomain)
                        Try
                            ' The domain comes from the site's options, not txtDomain. A failed
                            ' check or an exception shows a message and leaves the handler;
                            ' exceptions raised after this Try block are not caught in this
                            ' branch.
                            If Not adu.Authenticate(txtUserName.Text.Trim, txtPassword.Text.Trim, so.AdDomain) Then
                                Result.Text = Resources.WebAdmin.Login_Unsuccessful
                                Result.Visible = True
                                Exit Sub
                            End If
                            'authentication succeeded, if user exists authenticate and build profile. If user does not exist, add user
                        Catch ex As Exception
                            Result.Text = ex.Message
                            Result.Visible = True
                            Exit Sub
                        End Try
                        Dim ui As New UserInfo
                        ui = adu.GetUserInfo(txtUserName.Text.Trim)
                        ' Provisioning follows the same steps as "always" mode. Per-address site
                        ' options use so2, so the site's own so is left untouched.
                        If ui.Email <> String.Empty Then
                            Dim u As MembershipUser = Membership.GetUser(ui.Email)
                            If u Is Nothing Then
                                u = Membership.CreateUser(ui.Email.ToLower.Trim, txtPassword.Text.Trim, ui.Email.ToLower.Trim)
                                Dim so2 As New SiteOptions(ui.Email.Trim)
                                Dim p As New ProfileCommon
                                p = CType(Web.Profile.ProfileBase.Create(ui.Email.Trim), ProfileCommon)
                                p.EmailAddress = ui.Email.Trim
                                p.EmailEveryNDays = so2.NotificationFrequency
                                p.DeleteDays = so2.MaximumSpamAge
                                p.MaxSCL = so2.MaximumSCL
                                p.UserToShow = u.ProviderUserKey
                                p.SiteToShow = so2.SiteId
                                p.Save()
                            Else
                                'update lastlogin & lastActivity for add'l addreses
                                For Each ad As String In ui.Addresses
                                    Dim au2 As MembershipUser = Membership.GetUser(ad)
                                    If au2 IsNot Nothing Then
                                        au2.LastLoginDate = Now
                                        au2.LastActivityDate = Now
                                        Membership.UpdateUser(au2)
                                    End If
                                Next
                            End If
                            'add additional e-mail addresses
                            For Each ad As String In ui.Addresses
                                If ad.ToLowerInvariant <> ui.Email.ToLowerInvariant Then
                                    Dim swa As MembershipUser = Membership.GetUser(ad)
                                    If swa Is Nothing Then
                                        Dim up As String = Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters)
                                        swa = Membership.CreateUser(ad.ToLower.Trim, up, ad.ToLower.Trim)
                                        Dim p As ProfileCommon = CType(Web.Profile.ProfileBase.Create(swa.Email), ProfileCommon)
                                        Dim so2 As New SiteOptions(swa.Email)
                                        p.UserID = swa.ProviderUserKey
                                        p.EmailAddress = swa.Email.Trim
                                        p.EmailEveryNDays = so2.NotificationFrequency
                                        p.DeleteDays = so2.MaximumSpamAge
                                        p.MaxSCL = so2.MaximumSCL
                                        p.UserToShow = swa.ProviderUserKey
                                        p.SiteToShow = so2.SiteId
                                        p.Save()
                                    End If
                                    Dim qta As New SpamCenterDSTableAdapters.QueriesTableAdapter
                                    ' As in "always" mode, each secondary address is linked to the
                                    ' primary account on every login.
                                    qta.AddUserToGroup(u.ProviderUserKey, True, swa.ProviderUserKey, "AutoLogin")
                                End If
                            Next
                            ' After this branch, session "user" and "site" are set only here, not
                            ' when the site falls back to LoginMembership.
                            UpdateProfile(ui, u.ProviderUserKey)
                            FormsAuthentication.RedirectFromLoginPage(u.UserName, chkRememberMe.Checked)
                        Else
                            Result.Text = Resources.WebAdmin.Login_NoEmail
                            Result.Visible = True
                        End If
                    End If
                End If
            End If
        ElseIf ce.Item("ShowADAuth").Value.ToLower = "never" Then
            Dim MH As New MailHelper()
            ' "never" mode skips the "@" check, but the trimmed name must still resolve to a site
            ' before membership validation runs.
            Dim sid As Guid = MH.GetSiteID(txtUserName.Text.Trim)
            If sid = Guid.Empty Then
                Result.Text = Resources.WebAdmin.Login_SiteNotFound
                Result.Visible = True
            Else
                LoginMembership()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills first name, last name and email only when the profile has none, so values already
    ''' stored survive. The shown user, shown site and culture are overwritten on every call.
    ''' Session "user" and "site" receive the account key and the site id resolved from the email.
    ''' </summary>
    Private Sub UpdateProfile(ByVal UserInfo As UserInfo, ByVal UserId As Guid)
        Dim p As New ProfileCommon
        ' The profile is keyed by the directory email as returned; the membership name created
        ' above is its lower-cased form.
        p = CType(Web.Profile.ProfileBase.Create(UserInfo.Email), ProfileCommon)
        If p.FirstName.Length = 0 Then p.FirstName = UserInfo.FirstName
        If p.LastName.Length = 0 Then p.LastName = UserInfo.LastName
        If p.EmailAddress.Length = 0 Then p.EmailAddress = UserInfo.Email
        p.UserToShow = UserId
        Dim so As New SiteOptions(UserInfo.Email)
        p.SiteToShow = so.SiteId
        Session("user") = UserId
        Session("site") = so.SiteId
        ' Records the request thread's culture name, for example "en-US" for US English.
        p.Culture = System.Globalization.CultureInfo.CurrentCulture.ToString
        p.Save()
    End Sub

    Public Sub LoginMembership()
        ' Validates the text exactly as typed, untrimmed. On success, that text becomes the
        ' forms-auth identity; no profile or session values are written on this path.
        If Membership.ValidateUser(txtUserName.Text, txtPassword.Text) Then
            FormsAuthentication.RedirectFromLoginPage(txtUserName.Text, chkRememberMe.Checked)
        Else
            ' A wrong password and an unknown user show the same message.
            Result.Text = Resources.WebAdmin.Login_Unsuccessful
            Result.Visible = True
        End If
    End Sub

End Class
