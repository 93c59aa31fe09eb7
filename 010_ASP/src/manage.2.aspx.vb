' Code-behind for the page that lets a signed-in user add another member's mailbox to the ones
' they manage. btnAdd_Click looks up the typed address as a membership user name and records the
' link with a ten-character code through AddUserToGroup. Admins and SettingsAdmins get a success
' message directly; everyone else has SendAuthMessage mail the code to that mailbox. Page_Load
' fills the labels from resource strings on the first request only.
Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.UI.WebControls.Button
Imports System.Web.UI
Imports System.Security.Principal
Imports System.Web
Imports System.Web.Security
Imports System.Drawing

Partial Public Class user_manage
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Public Sub New()
    End Sub

    Sub SendAuthMessage(ByVal mailAddress As String, ByVal code As String)

        Dim Helper As New MailHelper

        Dim cultureInfo As CultureInfo = New CultureInfo(Profile.Culture)
        Dim templateFile As String

        ' Uses the template for the two-letter language of the profile culture when it exists. For
        ' example, "fr-FR" looks in templates/fr and falls back to templates/en otherwise.
        If File.Exists(IO.Path.Combine(AppDir, "library", "templates", cultureInfo.TwoLetterISOLanguageName, "manage_new_mailbox.htm")) Then
            templateFile = IO.Path.Combine(AppDir, "library", "templates", cultureInfo.TwoLetterISOLanguageName, "manage_new_mailbox.htm")
        Else
            templateFile = IO.Path.Combine(AppDir, "library", "templates", "en", "manage_new_mailbox.htm")
        End If

        Dim reader As StreamReader = New StreamReader(templateFile)
        Dim msgBody As String = reader.ReadToEnd
        reader.Close()

        Dim Options As New SiteOptions(My.User.Name)

        Dim authUrl As String = Options.WebURL & "/user/validate.aspx"
        ' The code is upper-cased here and in the {code} placeholder, matching the upper-case form
        ' that btnAdd_Click stores.
        Dim fullAuthUrl As String = authUrl & "?id=" & code.ToUpper

        ' Regex reads the braces literally because they don't form a quantifier. Replacement
        ' strings are still scanned for $ substitutions, so the mailbox value has each $ doubled
        ' to print as-is.
        msgBody = Regex.Replace(msgBody, "{Username}", Profile.EmailAddress.ToString, RegexOptions.IgnoreCase)
        msgBody = Regex.Replace(msgBody, "{mailbox}", HttpUtility.HtmlEncode(mailAddress.ToLower).Replace("$", "$$"), RegexOptions.IgnoreCase)
        msgBody = Regex.Replace(msgBody, "{code}", code.ToUpper, RegexOptions.IgnoreCase)
        msgBody = Regex.Replace(msgBody, "{fullAuthUrl}", fullAuthUrl, RegexOptions.IgnoreCase)
        msgBody = Regex.Replace(msgBody, "{authUrl}", authUrl, RegexOptions.IgnoreCase)

        Dim Mail As New System.Net.Mail.MailMessage

        Mail.BodyEncoding = Encoding.UTF8
        Mail.SubjectEncoding = Encoding.UTF8

        Mail.To.Add(mailAddress)
        Mail.Subject = Resources.WebAdmin.ManageMailboxSubject

        'Find out which site to use based on the Username
        Dim sitesTable As New SpamCenterDS.SitesDataTable
        Dim sitesTableAdapter As New SpamCenterDSTableAdapters.SitesTableAdapter
        sitesTable = sitesTableAdapter.GetDataBySiteId(Helper.GetSiteID(My.User.Name))
        Dim siteRow As SpamCenterDS.SitesRow
        ' Expects the site lookup to return at least one row; only the first row's sender address
        ' is used.
        siteRow = sitesTable.Rows(0)

        Mail.From = New System.Net.Mail.MailAddress(siteRow.emailFrom)
        Mail.IsBodyHtml = True

        Mail.Body = msgBody

        Dim SmtpMail As New System.Net.Mail.SmtpClient()
        ' Writes the message as a file into AppDir\queue instead of delivering it over the
        ' network.
        SmtpMail.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
        SmtpMail.PickupDirectoryLocation = IO.Path.Combine(AppDir, "queue")

        SmtpMail.Send(Mail)

    End Sub

    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The typed address is passed as a user name, so it must match a registered user name to
        ' be found.
        Dim mailUser As System.Web.Security.MembershipUser = Membership.GetUser(Me.EmailAddress.Text)


        If mailUser Is Nothing Then
            Result.Text = Resources.WebAdmin.EmailAddressNotFound
            Result.ForeColor = Drawing.Color.Red
            Result.Visible = True

            ' ==================================================================
            ' The user exists, so set up a code to validate with, and then
            ' send them a message.
            ' ------------------------------------------------------------------
        Else

            Dim code As Guid = Guid.NewGuid()
            Dim codeStr As String

            ' "N" gives 32 hex digits without hyphens, and the first ten, upper-cased, form the
            ' code. For example, 3f2504e04f89... becomes 3F2504E04F.
            codeStr = code.ToString("N")
            codeStr = codeStr.Substring(0, 10).ToUpper()

            'Sometimes the userID has not been copied to the profile var, and an exception occurs.
            If Profile.UserID = System.Guid.Empty Then
                Dim currentUser As MembershipUser = Membership.GetUser(My.User.Name)
                Profile.UserID = CType(currentUser.ProviderUserKey, System.Guid)
            End If

            Dim isAdmin As Boolean

            ' Reviewers count as admin in the stored record, but only Admins and SettingsAdmins
            ' skip the authorization mail below.
            If My.User.IsInRole("Reviewers") Or My.User.IsInRole("Admins") Or My.User.IsInRole("SettingsAdmins") Then
                isAdmin = True
            Else
                isAdmin = False
            End If

            Dim listsTableAdapter = New SpamCenterDSTableAdapters.QueriesTableAdapter

            ' The provider key is round-tripped through its string form to build the Guid passed
            ' as the managed user's id.
            listsTableAdapter.AddUserToGroup(Profile.UserID, isAdmin, New Guid(mailUser.ProviderUserKey.ToString), codeStr)

            If My.User.IsInRole("Admins") Or My.User.IsInRole("SettingsAdmins") Then
                Result.Visible = True
                ' The typed text is HTML-encoded because the label writes its Text into the page
                ' unchanged.
                Result.Text = Resources.WebAdmin.ManageOK & "&nbsp;" & HttpUtility.HtmlEncode(Me.EmailAddress.Text)
            Else
                SendAuthMessage(Me.EmailAddress.Text, codeStr)
                Result.Visible = True
                Result.Text = String.Format(Resources.WebAdmin.RequestAuthorization, HttpUtility.HtmlEncode(Me.EmailAddress.Text))
            End If
        End If


    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The page title is not kept in view state, so it is set on every request.
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Manage_Other_Title

        If Not IsPostBack Then
            ' The handler calls showHelp and returns false, so the click never posts back.
            HelpButton.Attributes.Add("onClick", "showHelp('help/manage.aspx'); return false;")
            PageTitle.Text = Resources.WebAdmin.Manage_Other_Title

            Page_Instructions.Text = Resources.WebAdmin.Manage_Other_Instructions

            Page_Prompt.Text = Resources.WebAdmin.Email_address
            Page_Example.Text = Resources.WebAdmin.Email_address_example

            HyperLink1.Text = Resources.WebAdmin.ViewMyManagedMailboxes

            ' DefaultFocus needs the rendered ClientID, not the server ID.
            Page.Form.DefaultFocus = Me.EmailAddress.ClientID
            btnAdd.Text = Resources.WebAdmin.Add

        End If


    End Sub

End Class
