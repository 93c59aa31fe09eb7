' Handles account registration for the page built in register_aspx. A click on the register button
' reads the ShowADAuth setting and, depending on it and on the options for the entered address,
' either refuses registration or creates a membership account. Account creation generates a
' password and fills a language-specific mail template with the user name, password and site
' address. It then writes the message to a pickup folder for later delivery. The Result label,
' hidden in the page markup, reports the outcome, and Page_Load localizes the title on the first
' request.
Imports system.Web.Security
Imports Welrarel.Email
Imports System.Text.RegularExpressions
Imports system.Web.Security.Membership

Partial Class register
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' CreateUser sets this field, and it is read only while building the mail. It holds the
    ''' generated password for the current request.
    ''' </summary>
    Private Password As String

    Protected Sub btnRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Cleared first so that text from an earlier postback is not left behind.
        Result.Text = String.Empty

        Dim cfg As ConfigEditor = New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
        ' The value is lowercased, so Always or ALWAYS also match. Any value other than always or
        ' choose falls through to creating the account.
        Select Case cfg.Item("ShowADAuth").Value.ToLower
            Case "always"
                ' User cannot create account, must use AD
                Result.Text = Resources.WebAdmin.Registration_NotNeeded
                Result.Visible = True
                btnRegister.Enabled = False
            Case "choose"
                ' If chosen AD authentication, then do not allow creation of account
                Dim settings As SiteOptions = New SiteOptions(txtEmail.Text)
                If settings.UseADAuthentication Then
                    Result.Text = Resources.WebAdmin.Registration_NotNeeded
                    Result.Visible = True
                    btnRegister.Enabled = False
                Else
                    CreateUser()
                End If
            Case Else
                CreateUser()
        End Select
    End Sub

    Private Sub CreateUser()
        ' The length and the number of non-alphanumeric characters come from the membership
        ' provider's minimums. The Membership import makes GeneratePassword reachable without
        ' qualification.
        Password = GeneratePassword(MinRequiredPasswordLength, MinRequiredNonAlphanumericCharacters)
        Dim Created As Boolean = False
        Try
            Result.Visible = True
            Result.Font.Bold = True
            ' The address serves as both user name and e-mail. The account exists from this line
            ' on. A later failure with the template or the mail removes the account again, so the
            ' address can be registered anew.
            Dim NewUser As MembershipUser = Membership.CreateUser(txtEmail.Text, Password, txtEmail.Text)
            ' This is set only after CreateUser returns. A MembershipCreateUserException leaves it
            ' False, so nothing is deleted in that case.
            Created = True
            Dim langinfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
            Dim TemplateFile As String

            ' For example, the culture de-DE gives templates\de\register.htm. If that file is
            ' absent, the English template is used.
            If System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", langinfo.TwoLetterISOLanguageName, "register.htm")) Then
                TemplateFile = IO.Path.Combine(AppDir, "library", "templates", langinfo.TwoLetterISOLanguageName, "register.htm")
            Else
                TemplateFile = IO.Path.Combine(AppDir, "library", "templates", "en", "register.htm")
            End If

            Dim stream As New System.IO.StreamReader(TemplateFile)
            Dim MyMessage As String = stream.ReadToEnd()
            stream.Close()
            ' IgnoreCase lets the template spell the placeholders in any case, for example
            ' {username}.
            MyMessage = Regex.Replace(MyMessage, "{UserName}", NewUser.UserName, RegexOptions.IgnoreCase)
            ' Dollar signs are doubled because Regex.Replace treats $ in a replacement as a group
            ' reference. For example, a password a$1 becomes a$$1 and is inserted as a$1.
            MyMessage = Regex.Replace(MyMessage, "{UserPass}", Password.Replace("$", "$$"), RegexOptions.IgnoreCase)
            Dim settings As New SiteOptions(txtEmail.Text)
            MyMessage = Regex.Replace(MyMessage, "{SpamCenterURL}", settings.WebURL, RegexOptions.IgnoreCase)

            ' The sender is the site's configured address. The recipient is the e-mail stored on
            ' the new account, which is the entered address.
            Dim refmessage As New System.Net.Mail.MailMessage(settings.Email.ToString, NewUser.Email, Resources.WebAdmin.RegistrationSubject, MyMessage)
            refmessage.SubjectEncoding = System.Text.Encoding.UTF8
            refmessage.BodyEncoding = System.Text.Encoding.UTF8
            refmessage.IsBodyHtml = True

            Dim smtpClient As New System.Net.Mail.SmtpClient
            ' The message is written as a file to the queue folder under AppDir rather than sent
            ' over the network here.
            smtpClient.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
            smtpClient.PickupDirectoryLocation = IO.Path.Combine(AppDir, "queue")
            smtpClient.Send(refmessage)

            Result.Text = Resources.WebAdmin.Register_OK
            Result.Visible = True


        Catch e As MembershipCreateUserException
            ' Creation failures, such as a duplicate name, show the provider's message. The
            ' account never existed, so nothing is removed.
            Result.Text = e.Message
            Result.Visible = True
        Catch ex As Exception
            If Created Then Membership.DeleteUser(txtEmail.Text, True)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Maps each creation status to a user-facing sentence. Success and any status not listed fall
    ''' to the unknown-error text.
    ''' </summary>
    Public Function GetErrorMessage(ByVal status As MembershipCreateStatus) As String
        Select Case status
            Case MembershipCreateStatus.DuplicateUserName
                Return "Username already exists. Please enter a different user name."

            Case MembershipCreateStatus.DuplicateEmail
                Return "A username for that e-mail address already exists. Please enter a different e-mail address."

            Case MembershipCreateStatus.InvalidPassword
                Return "The password provided is invalid. Please enter a valid password value."

            Case MembershipCreateStatus.InvalidEmail
                Return "The e-mail address provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidAnswer
                Return "The password retrieval answer provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidQuestion
                Return "The password retrieval question provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidUserName
                Return "The user name provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.ProviderError
                Return "The authentication provider returned an error. Please verify your entry and try again. If the problem persists, please contact your system administrator."

            Case MembershipCreateStatus.UserRejected
                Return "The user creation request has been canceled. Please verify your entry and try again. If the problem persists, please contact your system administrator."

            Case Else
                Return "An unknown error occurred. Please verify your entry and try again. If the problem persists, please contact your system administrator."
        End Select
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first request. On postbacks, the literal keeps its text through view
        ' state.
        If Not IsPostBack Then
            PageTitle.Text = Resources.PageTitles.CreateAccount
            Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.CreateAccount
        End If
    End Sub
End Class
