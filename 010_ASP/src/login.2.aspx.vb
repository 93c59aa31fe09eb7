#Region " Imports "
Imports System
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Net.Mail
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Mail
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text.RegularExpressions
#End Region

Public Class recover
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region " Properties "

	''' <summary>
	''' Controls bound from the page markup; Result is the one label that reports every outcome of a
	''' recovery attempt, including error text.
	''' </summary>
	Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
	Protected WithEvents lblInstructions As System.Web.UI.WebControls.Label
	Protected WithEvents lblEmail As System.Web.UI.WebControls.Label
	Protected WithEvents txtEmail As System.Web.UI.WebControls.TextBox
	Protected WithEvents EmailRequired As System.Web.UI.WebControls.RequiredFieldValidator
	Protected WithEvents EmailFormat As System.Web.UI.WebControls.RegularExpressionValidator
	Protected WithEvents btnSubmit As System.Web.UI.WebControls.Button
	Protected WithEvents Result As System.Web.UI.WebControls.Label
	Protected WithEvents MyPanel As System.Web.UI.WebControls.Panel
	Protected WithEvents Unauthenticated1 As ASP.controls_unauthenticated_ascx

#End Region

#Region " Methods "

    ''' <summary>
    ''' Sets the localized page title, captions and validator message; Page_Load calls it only on
    ''' the first request, so postbacks rely on the controls keeping these values.
    ''' </summary>
    Private Sub Load_Resources()
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.RecoverPassword

        PageTitle.Text = Resources.PageTitles.RecoverPassword
        btnSubmit.Text = Resources.WebAdmin.Enter
        lblEmail.Text = Resources.WebAdmin.Email_address & ":"
        lblInstructions.Text = Resources.WebAdmin.Recover_Instructions
        EmailFormat.ErrorMessage = Resources.WebAdmin.EmailBad
    End Sub


    ''' <summary>
    ''' Looks up the member by the text in txtEmail, resets its password and queues an HTML mail
    ''' that carries the new password, then reports the outcome in Result.
    ''' </summary>
    Public Sub Recover_Password(ByVal UserName As String)
        Try
            Dim member As MembershipUser = Membership.GetUser(txtEmail.Text)
            If member IsNot Nothing Then
                member.ResetPassword()
                Membership.UpdateUser(member)
                ' The password read back after the reset is what goes into the mail body.
                Dim myUserPass As String = member.GetPassword()
                Dim MyCulture As CultureInfo = CultureInfo.CurrentCulture
                Dim TemplateFile As String
                ' Picks the template by the current culture's two-letter language, e.g. a French
                ' culture gives templates/fr/recover.htm; if that file is absent, the English
                ' template is used.
                If File.Exists(IO.Path.Combine(AppDir, "library", "templates", MyCulture.TwoLetterISOLanguageName, "recover.htm")) Then
                    TemplateFile = IO.Path.Combine(AppDir, "library", "templates", MyCulture.TwoLetterISOLanguageName, "recover.htm")
                Else
                    TemplateFile = IO.Path.Combine(AppDir, "library", "templates", "en", "recover.htm")
                End If
                Dim reader As New StreamReader(TemplateFile)
                Dim body As String = reader.ReadToEnd()
                ' Placeholders are matched without regard to case, so {username} in a template is
                ' also replaced.
                body = Regex.Replace(body, "{UserName}", member.UserName, RegexOptions.IgnoreCase)
                ' In a Regex replacement string, $ starts a substitution, so each $ is doubled to
                ' print literally; a password such as a$1 becomes a$$1 and appears in the mail as
                ' a$1.
                body = Regex.Replace(body, "{UserPass}", myUserPass.Replace("$", "$$"), RegexOptions.IgnoreCase)
                ' Site options keyed by the entered address supply both the sender address and the
                ' site URL placed in the mail.
                Dim o As New SiteOptions(txtEmail.Text)
                body = Regex.Replace(body, "{SpamCenterURL}", o.WebURL, RegexOptions.IgnoreCase)
                Dim MailMsg As New System.Net.Mail.MailMessage(o.Email.ToString(), member.Email, Resources.WebAdmin.RecoverPasswordSubject, body)
                MailMsg.IsBodyHtml = True
                MailMsg.BodyEncoding = System.Text.Encoding.UTF8
                MailMsg.SubjectEncoding = System.Text.Encoding.UTF8
                Dim SmtpMail As New System.Net.Mail.SmtpClient()
                ' No network connection is made here; the message is written as a file into the
                ' queue folder under AppDir.
                SmtpMail.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
                SmtpMail.PickupDirectoryLocation = IO.Path.Combine(AppDir, "queue")
                SmtpMail.Send(MailMsg)

                Result.Text = Resources.WebAdmin.Recover_Success
            Else
                Result.Text = Resources.WebAdmin.MailboxNotFound
            End If
            ' Result is shown both when a member was found and when the mailbox was not.
            Result.Visible = True
        Catch ex As Exception
            Result.Text = ex.Message
            Result.Visible = True
        End Try
    End Sub
#End Region

#Region " Event Handlers "


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not IsPostBack Then
            Load_Resources()
        End If

    End Sub


    ''' <summary>
    ''' The ShowADAuth setting decides the path: "always" blocks recovery for everyone, "choose"
    ''' blocks it only for sites that use AD authentication, and any other value recovers the
    ''' password directly.
    ''' </summary>
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubmit.Click
        Result.Text = String.Empty
        Dim CEditor As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
        ' The value is lowercased, so "Always" or "CHOOSE" in the config still match.
        Select Case CEditor.Item("ShowADAuth").Value.ToLower
            Case "always"
                Result.Visible = True
                Result.Text = Resources.WebAdmin.Recover_UsesAD
                ' Disabling the button stops further attempts for users whose passwords are
                ' handled by AD.
                btnSubmit.Enabled = False
            Case "choose"
                Dim options As New SiteOptions(txtEmail.Text)
                If options.UseAdAuthentication Then
                    Result.Visible = True
                    Result.Text = Resources.WebAdmin.Recover_UsesAD
                    btnSubmit.Enabled = False
                Else
                    Recover_Password(txtEmail.Text)
                End If
            Case Else
                Recover_Password(txtEmail.Text)
        End Select
    End Sub

#End Region

End Class
