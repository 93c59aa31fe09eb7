' Loads one site's settings into tabbed controls, saves them back, manages the site's domain list
' and sends a test notification e-mail for the signed-in user. GetSiteSettings, which first calls
' UpdateDomainList, fills the controls on the first request. It runs again inside the client
' callback, where the site drop-down sends a Guid that replaces SiteToShow before the panel is
' re-rendered. The ValueChange handlers only set the UpdateProfile and ResetMinSCL flags; ASP.NET
' raises change events before the button click, so btnSave_Click sees them and pushes the new
' values into member profiles. SendHTMLMail builds the mail from a culture-specific template plus
' an HTML message table, and its return value decides the text hypTestNotification_Click shows.
Imports System.IO
Imports System.Text
Imports System.Web.UI.WebControls
Imports System.String
Imports System.Collections
Imports System.Web.UI
Imports System.Web.Security
Imports System.Net.Mime
Imports System.Net.Mail
Imports System.Threading
Imports ComponentArt.Web.UI
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports Infragistics.WebUI.Misc
Imports Infragistics.WebUI.WebDataInput

Partial Public Class admin_options
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Set by the ValueChange handlers of the summary-frequency, delete-age and delete-SCL inputs.
    ''' A new page object serves each request, so it is True only during a postback in which one of
    ''' those values changed, and only then does btnSave_Click rewrite member profiles.
    ''' </summary>
    Private UpdateProfile As Boolean

    ''' <summary>
    ''' Set only when MinSCL changed in the current postback; tells btnSave_Click to raise members'
    ''' MaxSCL up to the new minimum.
    ''' </summary>
    Private ResetMinSCL As Boolean

    ''' <summary>
    ''' Typed view of the current request's profile; SendHTMLMail reads its Culture to format dates
    ''' and numbers and to choose the template language folder.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property
    ''' <summary>
    ''' Rebinds the domain list box to the domains of SiteToShow, showing Domain and keeping
    ''' DomainId as the item value, which btnRemove_Click later parses as a Guid. Called after each
    ''' add or remove so the list matches the database.
    ''' </summary>
    Private Sub UpdateDomainList()
        Dim Adaptor As New SpamCenterDSTableAdapters.DomainsInSitesTableAdapter
        Dim Domains As New SpamCenterDS.DomainsInSitesDataTable
        Domains = Adaptor.GetDataBySiteID(Me.SiteToShow)
        Me.lstDomains.DataSource = Domains
        Me.lstDomains.DataTextField = "Domain"
        Me.lstDomains.DataValueField = "DomainId"
        Me.lstDomains.DataBind()
    End Sub

    ''' <summary>
    ''' Copies every editable field of the SiteToShow row into the controls, after refreshing the
    ''' domain list. When the query returns no row or more than one, the controls keep whatever
    ''' values they already had.
    ''' </summary>
    Private Sub GetSiteSettings()
        UpdateDomainList()
        Dim Adaptor As New SpamCenterDSTableAdapters.SitesTableAdapter
        Dim Sites As New SpamCenterDS.SitesDataTable
        Sites = Adaptor.GetDataBySiteId(Me.SiteToShow)

        If Sites.Rows.Count = 1 Then
            Dim ThisSite As SpamCenterDS.SitesRow = CType(Sites.Rows(0), SpamCenterDS.SitesRow)
            WebURL.Text = ThisSite.webURL
            DeleteAfterNDays.Value = ThisSite.maxSpamAge
            chkAllowPersonalDeletion.Checked = ThisSite.allowUserChoiceSpamAge
            MaxDeleteDays.Value = ThisSite.maxUserSpamAge
            chkAllowViewImages.Checked = ThisSite.allowShowImages
            txtImageUrl.Text = ThisSite.logo
            DeleteSCLGreaterThan.Value = ThisSite.maxSCL
            chkAllowUsersToSetSCL.Checked = ThisSite.allowUserSCL
            MinSCL.Value = ThisSite.minUserSCL
            DeliverSummaryEveryNDays.Value = ThisSite.updateFrequency
            chkAllowUsersToChooseFrequency.Checked = ThisSite.updateAllowUserChoice
            chkIncludeSubjects.Checked = ThisSite.updateIncludeSubjects
            EmailFrom.Text = ThisSite.emailFrom
        End If
    End Sub

    ''' <summary>
    ''' Sets all captions, tab titles and the browser title from the localized resources; Page_Load
    ''' runs it only on a non-postback request. Tab indexes 0 to 3 require the tab strip to hold at
    ''' least four tabs.
    ''' </summary>
    Public Sub LoadResources()

        btnAddDomain.Text = Resources.WebAdmin.Add
        btnRemove.Text = Resources.WebAdmin.Remove
        lblCurrentDomains.Text = Resources.WebAdmin.Options_DomainsInSite & ":"
        lblWebUrl.Text = Resources.WebAdmin.Options_SpamCenterURL

        TabStrip1.Tabs(0).Text = Resources.WebAdmin.General
        TabStrip1.Tabs(1).Text = Resources.WebAdmin.Domains
        TabStrip1.Tabs(2).Text = Resources.WebAdmin.BlockedMessages
        TabStrip1.Tabs(3).Text = Resources.WebAdmin.Notifications

        PageTitle.Text = Resources.WebAdmin.Options_SiteOptions
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Options_SiteOptions
        grpDomain.Text = Resources.WebAdmin.Domains
        grpGeneral.Text = Resources.WebAdmin.General
        btnSave.Text = Resources.WebAdmin.Save
        lblImageUrl.Text = Resources.WebAdmin.ImageUrl & ":"
        grpMessageDeletion.Text = Resources.WebAdmin.Options_MessageDeletionOptions
        grpSCLPolicy.Text = Resources.WebAdmin.Options_SCLPolicyOptions
        lblDeleteAfterNDays.Text = Resources.WebAdmin.Options_DeleteAfterNDays
        chkAllowPersonalDeletion.Text = Resources.WebAdmin.Options_AllowUsersToSetDelete
        lblMaxDeleteDays.Text = Resources.WebAdmin.Options_MaximumRetention & ":"
        chkAllowViewImages.Text = Resources.WebAdmin.Options_AllowViewImages
        chkAllowUsersToSetSCL.Text = Resources.WebAdmin.Options_SCLAllowPersonalSettings
        lblDeleteSCLGreaterThan.Text = Resources.WebAdmin.Options_SCLDeleteGreaterThan
        lblMinSCL.Text = Resources.WebAdmin.Options_SCLMinToAllow & ":"
        grpNotifications.Text = Resources.WebAdmin.Notifications
        lblDeliverSummaryEveryNDays.Text = Resources.WebAdmin.Options_NotificationDeliverNDays
        chkAllowUsersToChooseFrequency.Text = Resources.WebAdmin.Options_NotificationUserChoice
        chkIncludeSubjects.Text = Resources.WebAdmin.Options_NotificationsIncludeSubject
        lblEmailFrom.Text = Resources.WebAdmin.Options_EmailFrom & ":"
        hypTestNotification.Text = Resources.WebAdmin.GenerateTestNotification

    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cs As ClientScriptManager = Page.ClientScript
        ' Registered once per page instance under the key CallbackScript. It defines selectSite,
        ' which a drop-down calls with itself so the chosen option's value becomes the callback
        ' parameter; the callback control's client object id is written in from the server because
        ' only the server knows it.
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") Then
            Dim csText As New StringBuilder()
            csText.Append("<script type=""text/javascript"">" & vbCrLf)

            csText.Append("    function selectSite(param) " & vbCrLf)
            csText.Append("    { " & vbCrLf)
            csText.Append("    var siteId = param.options[param.selectedIndex].value; " & vbCrLf)
            csText.Append("      " & Me.Callback1.ClientObjectId & ".Callback(siteId); " & vbCrLf)
            csText.Append("    } " & vbCrLf)
            csText.Append("  </script>")
            cs.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", csText.ToString(), False)
        End If

        ' Settings load only on the first request. On a postback, Load runs before the click
        ' handlers, so reloading here would overwrite the posted values and btnSave_Click would
        ' save the stored settings instead of the edited ones.
        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/options.aspx'); return false;")

            LoadResources()
            ' A callback request loads its chosen site in Callback1_Callback, so the default site
            ' is not loaded here.
            If Callback1.IsCallback = False Then
                GetSiteSettings()
            End If

        End If
    End Sub
    Private Sub LoadSettings()
        Dim Adaptor As New SpamCenterDSTableAdapters.SitesTableAdapter
        Dim Sites As New SpamCenterDS.SitesDataTable
        Sites = Adaptor.GetDataBySiteId(Me.SiteToShow)

    End Sub


    ''' <summary>
    ''' Handles the call made by selectSite: e.Parameter must be a Guid string, since New Guid
    ''' throws otherwise. Only MyPanel is rendered into the callback output, so the browser replaces
    ''' just that panel with the chosen site's settings and domains.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        Me.SiteToShow = New Guid(e.Parameter)
        GetSiteSettings()
        Me.MyPanel.RenderControl(e.Output)
    End Sub

    ''' <summary>
    ''' Saves into the first row found for SiteToShow, then, if the flags were raised during this
    ''' postback, carries the changes into the profile of every member of the site.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Adaptor As New SpamCenterDSTableAdapters.SitesTableAdapter
        Dim Sites As New SpamCenterDS.SitesDataTable
        Sites = Adaptor.GetDataBySiteId(Me.SiteToShow)
        If Sites.Rows.Count > 0 Then
            Dim ThisSite As SpamCenterDS.SitesRow = CType(Sites.Rows(0), SpamCenterDS.SitesRow)
            ThisSite.webURL = WebURL.Text
            ThisSite.maxSpamAge = DeleteAfterNDays.Value
            ThisSite.allowUserChoiceSpamAge = chkAllowPersonalDeletion.Checked
            ThisSite.maxUserSpamAge = MaxDeleteDays.Value
            ThisSite.maxSCL = DeleteSCLGreaterThan.Value
            ThisSite.allowUserSCL = chkAllowUsersToSetSCL.Checked
            ThisSite.minUserSCL = MinSCL.Value
            ThisSite.allowShowImages = chkAllowViewImages.Checked
            ThisSite.logo = txtImageUrl.Text
            ThisSite.updateFrequency = DeliverSummaryEveryNDays.Value
            ThisSite.updateAllowUserChoice = chkAllowUsersToChooseFrequency.Checked
            ThisSite.updateIncludeSubjects = chkIncludeSubjects.Checked
            ThisSite.emailFrom = EmailFrom.Text
            Adaptor.Update(ThisSite)

            ' Members whose DeleteDays or EmailEveryNDays is nonzero get both replaced by the new
            ' site values; members with both at zero keep them. MaxSCL is overwritten for every
            ' member. Example: DeleteDays 0 and EmailEveryNDays 7, saved with delete-after 14 and
            ' summary every 3 days, ends as 14 and 3.
            If UpdateProfile = True Then
                Dim UsersAdaptor As New SpamCenterDSTableAdapters.UsersInSiteTableAdapter
                Dim Users As SpamCenterDS.UsersInSiteDataTable
                Users = UsersAdaptor.GetDataBySiteId(Me.SiteToShow)
                For Each user As SpamCenterDS.UsersInSiteRow In Users
                    Dim tUserProfile As New ProfileCommon
                    ' The profile is loaded with the lowered e-mail as its user name, and
                    ' EmailAddress is stored as that same value.
                    tUserProfile = ProfileCommon.Create(user.LoweredEmail)
                    tUserProfile.EmailAddress = user.LoweredEmail
                    If tUserProfile.DeleteDays <> 0 OrElse tUserProfile.EmailEveryNDays <> 0 Then
                        'set to new site settings
                        tUserProfile.EmailEveryNDays = DeliverSummaryEveryNDays.Value
                        tUserProfile.DeleteDays = DeleteAfterNDays.Value
                    End If
                    tUserProfile.MaxSCL = DeleteSCLGreaterThan.Value
                    tUserProfile.Save()
                Next
            End If
            ' Runs after the block above, so when both flags are set the minimum wins. Example:
            ' delete-SCL 4 and MinSCL 6 give a member with nonzero days MaxSCL 4 first, then 6. A
            ' member already at 7 stays at 7, and members with both day values at zero are not
            ' raised.
            If ResetMinSCL Then
                Dim UsersAdaptor As New SpamCenterDSTableAdapters.UsersInSiteTableAdapter
                Dim Users As SpamCenterDS.UsersInSiteDataTable
                Users = UsersAdaptor.GetDataBySiteId(Me.SiteToShow)
                For Each user As SpamCenterDS.UsersInSiteRow In Users
                    Dim tUserProfile As New ProfileCommon
                    tUserProfile = ProfileCommon.Create(user.LoweredEmail)
                    If tUserProfile.DeleteDays <> 0 OrElse tUserProfile.EmailEveryNDays <> 0 Then
                        If tUserProfile.MaxSCL < MinSCL.Value Then
                            tUserProfile.MaxSCL = MinSCL.Value
                        End If
                    End If
                    tUserProfile.Save()
                Next
            End If
            Result.Text = Resources.WebAdmin.Options_SiteSaved
        Else
            Result.Text = Resources.WebAdmin.Site_NotFound
        End If
        Result.Visible = True
    End Sub

    ''' <summary>
    ''' Adds the typed domain to SiteToShow: if any site already holds it, MoveDomain reassigns it,
    ''' otherwise AddDomain creates it. The confirmation HTML-encodes the text because the label
    ''' renders it as markup.
    ''' </summary>
    Protected Sub btnAddDomain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDomain.Click
        Dim Adaptor As New SpamCenterDSTableAdapters.DomainsInSitesTableAdapter
        'check if domain is moved from another site
        Dim Domains As New SpamCenterDS.DomainsInSitesDataTable
        Domains = Adaptor.GetDataByDomain(txtAddDomain.Text)
        If Domains.Rows.Count = 0 Then
            'domain is not moved from another site
            'add domain
            Adaptor.AddDomain(Me.SiteToShow, txtAddDomain.Text)
        Else
            'domain is moved from another site
            'move domain
            Adaptor.MoveDomain(Me.SiteToShow, txtAddDomain.Text)

        End If

        Result.Visible = True
        Result.Text = String.Format(Resources.WebAdmin.Options_DomainAdded, System.Web.HttpUtility.HtmlEncode(txtAddDomain.Text))
        ' Cleared before rebinding so the next add starts empty, and the list then shows the new
        ' or moved domain.
        txtAddDomain.Text = ""
        UpdateDomainList()
    End Sub

    Protected Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Nothing happens without a selection. The value is the DomainId bound in
        ' UpdateDomainList, and the message and refresh appear only when exactly one row was
        ' deleted; a zero count leaves the page unchanged.
        If Not lstDomains.SelectedItem Is Nothing Then
            Dim Adaptor As New SpamCenterDSTableAdapters.DomainsInSitesTableAdapter
            Dim DomainId As New Guid(lstDomains.SelectedItem.Value)
            Dim NoOfDeleted As Integer = Adaptor.DeleteDomain(DomainId)
            If NoOfDeleted = 1 Then
                ' The selected text is read before UpdateDomainList rebinds the list and drops the
                ' selection.
                Result.Text = String.Format(Resources.WebAdmin.Options_DomainDeleted, System.Web.HttpUtility.HtmlEncode(lstDomains.SelectedItem.Text))
                Result.Visible = True
                'Refresh domain list
                UpdateDomainList()
            End If

        End If
    End Sub


    ''' <summary>
    ''' This and the next two handlers run before btnSave_Click in the same postback and only raise
    ''' the flag; the profile rewrite itself happens during the save.
    ''' </summary>
    Protected Sub DeliverSummaryEveryNDays_ValueChange(ByVal sender As Object, ByVal e As Infragistics.WebUI.WebDataInput.ValueChangeEventArgs) Handles DeliverSummaryEveryNDays.ValueChange
        UpdateProfile = True
    End Sub

    Protected Sub DeleteAfterNDays_ValueChange(ByVal sender As Object, ByVal e As Infragistics.WebUI.WebDataInput.ValueChangeEventArgs) Handles DeleteAfterNDays.ValueChange
        UpdateProfile = True
    End Sub

    Protected Sub DeleteSCLGreaterThan_ValueChange(ByVal sender As Object, ByVal e As Infragistics.WebUI.WebDataInput.ValueChangeEventArgs) Handles DeleteSCLGreaterThan.ValueChange
        UpdateProfile = True
    End Sub
    ''' <summary>
    ''' Kept apart from UpdateProfile so a change to the minimum only raises members' MaxSCL and
    ''' leaves their day settings alone.
    ''' </summary>
    Protected Sub MinSCL_ValueChange(ByVal sender As Object, ByVal e As Infragistics.WebUI.WebDataInput.ValueChangeEventArgs) Handles MinSCL.ValueChange
        ResetMinSCL = True
    End Sub

    ''' <summary>
    ''' Builds and queues the notification for the signed-in user and returns the count of that
    ''' user's non-deleted messages. It returns 0 when notifications are off in the config, when
    ''' there are no messages (no mail is built), or when the template cannot be opened. It returns
    ''' -1 after writing the exception text into Result when the mail cannot be built or queued.
    ''' </summary>
    Private Function SendHTMLMail() As Integer
        Dim MessageCount As Integer
        Dim User As MembershipUser = Membership.GetUser(My.User.Name)
        Dim ConfigFile As String = IO.Path.Combine(AppDir, "config", "spamcenter.config")
        Dim configobj As ConfigEditor = New ConfigEditor(ConfigFile)

        ' Notifications count as off only when the key exists and reads False; a missing key lets
        ' the mail go ahead. Exit Function returns the default 0.
        If configobj.Exists("Notifications") AndAlso CBool(configobj.Item("Notifications").Value) = False Then
            Exit Function
        End If

        Dim DateFormat As String = ""
        Dim TimeFormat As String = ""

        DateFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.ToString()
        TimeFormat = Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortTimePattern.ToString()

        Dim UserProfile As ProfileCommon = ProfileCommon.Create(User.UserName)
        ' Formatting uses the culture stored in the signed-in user's profile, not the thread
        ' culture read just above.
        Dim ThisCulture As New CultureInfo(Profile.Culture)
        Dim Options As New SiteOptions(User.Email)

        Dim MessagesAdaptor As New SpamCenterDSTableAdapters.MessagesTableAdapter
        Dim MessagesTable As SpamCenterDS.MessagesDataTable = Nothing
        MessagesTable = MessagesAdaptor.GetNonDeletedByUserID(User.ProviderUserKey)

        ' This count fills both {newMessages} and {totalMsgs} and is also the return value.
        MessageCount = MessagesTable.Rows.Count
        Dim LastLogin As String = User.LastLoginDate.ToString("f", ThisCulture)
        Dim MailSubject As String = Now.ToShortDateString & " " & Now.ToShortTimeString
        Dim StrOutput As StringBuilder = New StringBuilder
        If MessageCount > 0 Then
            Dim sw As StringWriter = New StringWriter(StrOutput)
            Dim writer As HtmlTextWriter = New HtmlTextWriter(sw)
            Dim StreamReader As System.IO.StreamReader = Nothing
            Try
                ' Lookup order, first match wins: SiteID.htm in the language folder, then in en;
                ' custom.htm the same way; then notification.htm in the language folder; finally
                ' en/notification.htm with no existence check. Example: a de-DE profile with no
                ' site or custom template gets templates/de/notification.htm if that file exists.
                If System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, Options.SiteID.ToString & ".htm")) Then
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, Options.SiteID.ToString & ".htm"))
                ElseIf System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", "en", Options.SiteID.ToString & ".htm")) Then
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", "en", Options.SiteID.ToString & ".htm"))
                ElseIf System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, "custom.htm")) Then
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, "custom.htm"))
                ElseIf System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", "en", "custom.htm")) Then
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", "en", "custom.htm"))
                ElseIf System.IO.File.Exists(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, "notification.htm")) Then
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", ThisCulture.TwoLetterISOLanguageName, "notification.htm"))
                Else
                    StreamReader = New StreamReader(IO.Path.Combine(AppDir, "library", "templates", "en", "notification.htm"))
                End If

            Catch ex As Exception
                ' Any failure while probing or opening a template returns 0, so the caller reports
                ' the notification as not sent.
                Return 0
            End Try


            Dim mailBody As String = StreamReader.ReadToEnd()
            ' Placeholders match case-insensitively, so {MailBox} is replaced too; values are
            ' HTML-encoded because the body is sent as HTML.
            mailBody = Regex.Replace(mailBody, "{mailbox}", System.Web.HttpUtility.HtmlEncode(User.Email), RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{now}", System.Web.HttpUtility.HtmlEncode(Now.ToString("f", ThisCulture)), RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{newMessages}", MessagesTable.Rows.Count.ToString("N0", ThisCulture), RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{totalMsgs}", MessageCount.ToString("N0", ThisCulture), RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{lastLogin}", LastLogin, RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{logo}", Options.Logo, RegexOptions.IgnoreCase)
            mailBody = Regex.Replace(mailBody, "{SpamCenterURL}", System.Web.HttpUtility.HtmlEncode(Options.WebURL), RegexOptions.IgnoreCase)


            Dim FirstName As String = UserProfile("FirstName")
            mailBody = Regex.Replace(mailBody, "{firstName}", System.Web.HttpUtility.HtmlEncode(FirstName), RegexOptions.IgnoreCase)
            ' First and last name are joined by a space, so an empty first name leaves a leading
            ' space.
            Dim FullName As String = FirstName & " " & UserProfile("LastName")
            mailBody = Regex.Replace(mailBody, "{fullName}", System.Web.HttpUtility.HtmlEncode(FullName), RegexOptions.IgnoreCase)

            ' Writes the message table into StrOutput through the HtmlTextWriter. Header and data
            ' cells keep the same column order, and the Subject column appears in both only when
            ' the site's IncludeSubjects is set, so the columns stay aligned.
            If MessagesTable.Rows.Count > 0 Then
                writer.WriteLine()
                writer.WriteBeginTag("table")
                writer.WriteAttribute("id", "messages")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.WriteLine()
                writer.Indent = writer.Indent + 1
                writer.WriteBeginTag("tr")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.WriteLine()
                writer.Indent = writer.Indent + 1
                writer.WriteBeginTag("td")
                writer.WriteAttribute("class", "tablehead")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.Write(Resources.WebAdmin.Sender)
                writer.WriteEndTag("td")
                writer.WriteLine()
                If Options.IncludeSubjects Then
                    writer.WriteBeginTag("td")
                    writer.WriteAttribute("class", "tablehead")
                    writer.Write(HtmlTextWriter.TagRightChar)
                    writer.Write(Resources.WebAdmin.Subject)
                    writer.WriteEndTag("td")
                    writer.WriteLine()
                End If

                writer.WriteBeginTag("td")
                writer.WriteAttribute("class", "tablehead")
                writer.WriteAttribute("align", "center")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.Write("SCL")
                writer.WriteEndTag("td")
                writer.WriteLine()

                writer.WriteBeginTag("td")
                writer.WriteAttribute("class", "tablehead")
                writer.WriteAttribute("align", "right")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.Write(Resources.WebAdmin.Received)
                writer.WriteEndTag("td")
                writer.WriteLine()

                writer.Indent = writer.Indent - 1
                writer.WriteEndTag("tr")
                writer.WriteLine()
                ' Starts False and flips after each message, so rows 1, 3 and 5 get oddrow and
                ' rows 2 and 4 get evenrow.
                Dim Row As Boolean

                Dim message As SpamCenterDS.MessagesRow
                For Each message In MessagesTable.Rows
                    writer.WriteBeginTag("tr")
                    writer.Write(HtmlTextWriter.TagRightChar)
                    writer.WriteLine()
                    writer.Indent = writer.Indent + 1
                    writer.WriteBeginTag("td")
                    If Row = True Then
                        writer.WriteAttribute("class", "evenrow")
                    Else
                        writer.WriteAttribute("class", "oddrow")
                    End If
                    writer.Write(HtmlTextWriter.TagRightChar)
                    writer.Write(System.Web.HttpUtility.HtmlEncode(message.sender))
                    writer.WriteEndTag("td")
                    writer.WriteLine()
                    If Options.IncludeSubjects Then
                        writer.WriteBeginTag("td")
                        If Row = True Then
                            writer.WriteAttribute("class", "evenrow")
                        Else
                            writer.WriteAttribute("class", "oddrow")
                        End If
                        writer.Write(HtmlTextWriter.TagRightChar)
                        writer.Write(System.Web.HttpUtility.HtmlEncode(message.subject))
                        writer.WriteEndTag("td")
                        writer.WriteLine()
                    End If

                    writer.WriteBeginTag("td")
                    writer.WriteAttribute("align", "center")
                    If Row = True Then
                        writer.WriteAttribute("class", "evenrow")
                    Else
                        writer.WriteAttribute("class", "oddrow")
                    End If
                    writer.Write(HtmlTextWriter.TagRightChar)
                    writer.Write(System.Web.HttpUtility.HtmlEncode(message.SCL))
                    writer.WriteEndTag("td")
                    writer.WriteLine()

                    writer.WriteBeginTag("td")
                    writer.WriteAttribute("align", "right")
                    If Row = True Then
                        writer.WriteAttribute("class", "evenrow")
                    Else
                        writer.WriteAttribute("class", "oddrow")
                    End If
                    writer.Write(HtmlTextWriter.TagRightChar)
                    ' "g" gives the short date plus the short time in the profile culture.
                    writer.Write(System.Web.HttpUtility.HtmlEncode(message.receivedDate.ToString("g", ThisCulture)))
                    writer.WriteEndTag("td")
                    writer.WriteLine()

                    writer.Indent = writer.Indent - 1
                    writer.WriteEndTag("tr")
                    writer.WriteLine()

                    Row = Not Row
                Next
                writer.Indent = writer.Indent - 1
                writer.WriteEndTag("table")
                writer.WriteLine()
            Else
                writer.WriteBeginTag("p")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.WriteLine()
                writer.WriteLine(Resources.WebAdmin.NoMessage)
                writer.WriteLine()
                writer.WriteEndTag("p")
            End If
            writer.Flush()
            writer.Close()

            ' Inserted without encoding because it is markup built above, with each cell value
            ' already encoded.
            mailBody = Regex.Replace(mailBody, "{grid}", StrOutput.ToString, RegexOptions.IgnoreCase)
            Dim mail As New MailMessage
            Try
                mail.SubjectEncoding = System.Text.Encoding.UTF8
                mail.BodyEncoding = System.Text.Encoding.UTF8
                mail.Subject = Resources.WebAdmin.SpamCenterUpdate
                ' The sender address comes from the site options, with the product name as its
                ' display name; MailAddress throws on an invalid address, and the Catch turns that
                ' into -1.
                mail.From = New MailAddress(Options.Email.ToString, Resources.WebAdmin.ProductName)
                mail.IsBodyHtml = True
                mail.Body = mailBody
                mail.To.Add(User.Email)
                Dim sc As New SmtpClient
                ' With a pickup directory, SmtpClient writes the message as a file into
                ' AppDir\queue instead of connecting to a mail server, so delivery happens outside
                ' this code.
                sc.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                sc.PickupDirectoryLocation = IO.Path.Combine(AppDir, "queue")
                sc.Send(mail)
            Catch ex As Exception
                Result.Text = ex.Message
                Return -1
            End Try
        End If

        Return MessageCount
    End Function
    Protected Sub hypTestNotification_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hypTestNotification.Click
        Dim NoOfMessages As Integer = SendHTMLMail()

        If NoOfMessages > 0 Then
            ' The message count decides which text is shown; a failed send (-1) keeps its error.
            ' The address shown is the signed-in name in lower case.
            Result.Text = String.Format(Resources.WebAdmin.NotificationSent, My.User.Name.ToLower)
        ElseIf NoOfMessages = 0 Then
            ' Zero covers notifications switched off, no messages and an unreadable template
            ' alike.
            Result.Text = String.Format(Resources.WebAdmin.NotificationNotSent, My.User.Name.ToLower)
        End If
        ' Shown in all three cases; after -1 it shows the exception text SendHTMLMail left in
        ' Result.
        Result.Visible = True

    End Sub

End Class
