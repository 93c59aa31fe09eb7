Imports System.Web.Mail
Imports System.Net.Mail
Imports ComponentArt.Web.UI
Imports Welrarel.SpamCenter.Common

Imports System
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Security
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls


Partial Class user_options
    Inherits BaseControl

    ''' <summary>
    ''' Callback control looked up in the parent under the fixed ID "Callback1". It stays Nothing
    ''' when this control sits in a GenericWebPart or the parent has no such control, and then no
    ''' client script is emitted.
    ''' </summary>
    Dim MyCallback As CallBack
    ''' <summary>
    ''' Shared by Update and the drop-down branch of btnSave_Click. btnSave_Click declares a local
    ''' User that shadows this field, so only its Me.User assignment writes here.
    ''' </summary>
    Private User As MembershipUser

    ''' <summary>
    ''' Casts the request's profile to the generated ProfileCommon type so the typed properties can
    ''' be read and set. In btnSave_Click it stands for the signed-in requester's profile.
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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If TypeOf Me.Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then

        Else
            ' FindControl returns Nothing when the parent holds no control with this ID, and CType
            ' of Nothing is Nothing, so the check below covers both cases.
            MyCallback = CType(Parent.FindControl("Callback1"), CallBack)

            If Not MyCallback Is Nothing Then
                Dim ClientScript As ClientScriptManager = Page.ClientScript
                ' The key is paired with Me.GetType(), so the block is registered once per page
                ' even when several instances of this control load.
                If Not ClientScript.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") Then
                    Dim JSstring As New System.Text.StringBuilder
                    JSstring.Append("<script type=""text/javascript"">" & ControlChars.CrLf)
                    JSstring.Append("    function selectUser(param) " & ControlChars.CrLf)
                    JSstring.Append("    { " & ControlChars.CrLf)
                    JSstring.Append("    var userId = param.options[param.selectedIndex].value; " & ControlChars.CrLf)
                    ' The emitted selectUser(param) reads the selected option's value from a
                    ' select element and hands it to the callback control's client-side Callback,
                    ' addressed by its rendered ClientID.
                    JSstring.Append("      " & MyCallback.ClientID & ".Callback(userId); " & ControlChars.CrLf)
                    JSstring.Append("    } " & ControlChars.CrLf)
                    JSstring.Append("  </script>")
                    ' False because the string already carries its own script tags.
                    ClientScript.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", JSstring.ToString, False)
                End If
            End If
        End If

        ' The form is filled only on the first request. On postbacks the controls keep their
        ' posted values, so btnSave_Click reads what was typed and not freshly reloaded profile
        ' values.
        If Not IsPostBack Then
            ' The language box is shown only when IsAdminPage is true; otherwise its visibility is
            ' whatever the markup sets.
            If IsAdminPage() Then
                lblLanguage.Visible = True
                txtLanguage.Visible = True
            End If

            LoadResources()
            Update()
        End If

    End Sub


    ''' <summary>
    ''' Sets localized label text and tooltips from the resource classes. Page_Load calls it only on
    ''' the first request.
    ''' </summary>
    Private Sub LoadResources()

        FirstNameLabel.Text = Resources.WebAdmin.UserOptions_FirstName
        FirstName.ToolTip = Resources.Tooltips.options_tt_firstname

        LastNameLabel.Text = Resources.WebAdmin.UserOptions_LastName
        LastName.ToolTip = Resources.Tooltips.options_tt_lastname

        days1.Text = Resources.WebAdmin.Days
        days2.Text = Resources.WebAdmin.Days

        MaxSCLLabel.Text = Resources.WebAdmin.UserOptions_MaximumSpam & ":"
        MaxSCL.ToolTip = Resources.Tooltips.options_tt_scl

        SpamNotification.Text = Resources.WebAdmin.UserOptions_EmailSummary
        NotificationDays.ToolTip = Resources.Tooltips.options_tt_notification

        AutomaticDelete.Text = Resources.WebAdmin.UserOptions_AutomaticallyDelete
        DeleteDays.ToolTip = Resources.Tooltips.options_tt_delete

        lblGridItems.Text = Resources.WebAdmin.GridItems & ":"
        txtGridItems.ToolTip = Resources.Tooltips.options_tt_grid

        lblLanguage.Text = Resources.WebAdmin.LanguageSetting & ":"
        txtLanguage.ToolTip = Resources.Tooltips.options_tt_language

        MBContents.Text = Resources.WebAdmin.MyMailboxContents

        ' Init the Tab Strips Text Values for Multiple Language support
        TabStrip1.Tabs(0).Text = Resources.PageTitles.MyOptions
        ' Tabs are addressed by position, so the strip must define at least two tabs, or this
        ' throws an index error.
        TabStrip1.Tabs(1).Text = Resources.WebAdmin.MyMailbox

        ' Init the Button Text Values for Multiple Language support
        btnSave.Text = Resources.WebAdmin.Save

    End Sub


    ''' <summary>
    ''' Loads the profile of the user named by UserToShow into the form. A SiteOptions built from
    ''' that user's e-mail then decides, for each of the three policy fields, whether to lock it to
    ''' the site value with its validator off, or to enable it with validator bounds.
    ''' </summary>
    Sub Update()
        Dim Current As New ProfileCommon
        ' GetUser returns Nothing for an unknown name, and the User.UserName access below would
        ' then throw.
        User = System.Web.Security.Membership.GetUser(UserToShow)
        ' Profile.Create builds the profile for the named user rather than the requester, so the
        ' form can show another user's settings.
        Current = CType(Profile.Create(User.UserName), ProfileCommon)
        Dim DefaultProfile As New SiteOptions(User.Email)
        'With the information from the profile, update the form

        ' Populate the Text Values
        FirstName.Text = Me.Server.HtmlDecode(Current.FirstName)
        LastName.Text = Me.Server.HtmlDecode(Current.LastName)

        txtGridItems.Text = Current.GridItems
        txtLanguage.Text = Current.Culture

        'Max SCL
        If Not DefaultProfile.AllowUserSCL Then
            ' When locked, the box shows the site maximum and its validator is off, so the
            ' disabled value is never range-checked.
            MaxSCL.Enabled = False
            MaxSCLValidate.Enabled = False
            MaxSCL.Text = DefaultProfile.MaximumSCL.ToString

        Else
            ' Example: with MinUserSCL 3, the validator accepts 3 to 9, and the error message is
            ' formatted with 3 and 9.
            MaxSCLValidate.MinimumValue = DefaultProfile.MinUserSCL.ToString
            MaxSCL.Enabled = True
            MaxSCL.Text = Current.MaxSCL.ToString
            MaxSCLValidate.MaximumValue = 9
            MaxSCLValidate.MinimumValue = DefaultProfile.MinUserSCL
            MaxSCLValidate.ErrorMessage = _
              String.Format(Resources.WebAdmin.UserOptions_SpamLevel, _
                DefaultProfile.MinUserSCL, 9)

        End If

        'Notification Frequency
        If Not DefaultProfile.AllowUserNotificationChoice Then
            NotificationDays.Enabled = False
            NotificationValidate.Enabled = False
            NotificationDays.Text = DefaultProfile.NotificationFrequency

        Else
            NotificationDays.Enabled = True
            NotificationDays.Text = Current.EmailEveryNDays.ToString
            ' The range runs from 0 to MaximumUserSpamAge. For example, 30 allows 0 to 30 days,
            ' and the message is formatted with 0 and 30.
            NotificationValidate.MinimumValue = 0
            NotificationValidate.MaximumValue = DefaultProfile.MaximumUserSpamAge
            NotificationValidate.ErrorMessage = _
              String.Format(Resources.WebAdmin.UserOptions_Notification, _
                0, DefaultProfile.MaximumUserSpamAge)

        End If

        'Delete Days
        If Not DefaultProfile.AllowUserChoiceSpamAge Then
            DeleteDays.Enabled = False
            DeleteValidate.Enabled = False
            DeleteDays.Text = DefaultProfile.MaximumSpamAge

        Else
            DeleteDays.Enabled = True
            DeleteDays.Text = Current.DeleteDays.ToString
            ' Only the maximum is set here; the minimum is whatever the markup gives the
            ' validator.
            DeleteValidate.MaximumValue = DefaultProfile.MaximumUserSpamAge
            DeleteValidate.ErrorMessage = _
              String.Format(Resources.WebAdmin.UserOptions_Delete, _
                0, DefaultProfile.MaximumUserSpamAge)

        End If

        ShowAllEmailAddr()
        ' Hides the confirmation so a message left from an earlier save is not shown after
        ' reloading.
        Result.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the localized saved confirmation in bold; every save path ends here.
    ''' </summary>
    Private Sub SaveMessage()
        With Result
            .Text = Resources.WebAdmin.Options_Saved
            .Font.Bold = True
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds lstEmail with the user's primary address first, followed by the alias rows from
    ''' GetUserAliases. Clearing first keeps repeated calls from duplicating entries.
    ''' </summary>
    Private Sub ShowAllEmailAddr()
        Dim [Alias] As New SpamCenterDSTableAdapters.UserGroupsTableAdapter
        Dim ds As New SpamCenterDS.UserGroupsDataTable

        lstEmail.Items.Clear()
        ds = [Alias].GetUserAliases(UserToShow)

        Dim CurrentUser As MembershipUser = System.Web.Security.Membership.GetUser(UserToShow)
        ' Lowercased to match the form of the LoweredEmail column bound below.
        lstEmail.Items.Add(CurrentUser.Email.ToLower)
        lstEmail.DataSource = ds
        lstEmail.DataTextField = "LoweredEmail"
        ' Without AppendDataBoundItems, DataBind would replace the primary address added above.
        lstEmail.AppendDataBoundItems = True
        lstEmail.DataBind()

    End Sub

    ''' <summary>
    ''' Picks the target profile by where the control is hosted. In a web part, it is the signed-in
    ''' user. With a ?user= GUID, it is that user. With a visible ctl_userlist1, it is the user
    ''' selected in its UserList. Otherwise, it is the signed-in user.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim User As MembershipUser


        ' Disabled validators are skipped by IsValid, so locked fields do not block the save.
        If Page.IsValid Then

            If TypeOf Me.Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
                'Save the personalized options to the profile

                Profile.FirstName = Me.Server.HtmlEncode(FirstName.Text)
                ' Values are HTML-encoded before storage; Update decodes them.
                Profile.LastName = Me.Server.HtmlEncode(LastName.Text)
                Profile.MaxSCL = MaxSCL.Text
                Profile.EmailEveryNDays = NotificationDays.Text
                Profile.DeleteDays = DeleteDays.Text
                ' EmailAddress receives the sign-in name here, while the other-user branches store
                ' the membership Email.
                Profile.EmailAddress = My.User.Name

                Profile.GridItems = txtGridItems.Text
                Profile.Culture = txtLanguage.Text

                User = System.Web.Security.Membership.GetUser(My.User.Name)

                Profile.UserID = User.ProviderUserKey
                SaveMessage()

            Else

                If Not Request.QueryString("user") Is Nothing Then

                    ' The Guid constructor throws a FormatException when the query value is not in
                    ' GUID form.
                    Dim UserId As New Guid(Request.QueryString("user"))
                    Dim thisUser As MembershipUser = System.Web.Security.Membership.GetUser(UserId)
                    Dim Selected As ProfileCommon = CType(Profile.Create(thisUser.UserName), ProfileCommon)


                    Selected.FirstName = Me.Server.HtmlEncode(FirstName.Text)
                    Selected.LastName = Me.Server.HtmlEncode(LastName.Text)
                    Selected.MaxSCL = MaxSCL.Text
                    Selected.EmailEveryNDays = NotificationDays.Text
                    Selected.DeleteDays = DeleteDays.Text
                    Selected.EmailAddress = thisUser.Email

                    Selected.UserID = thisUser.ProviderUserKey

                    Selected.GridItems = txtGridItems.Text
                    Selected.Culture = txtLanguage.Text
                    ' Save is called explicitly because this object is built separately from the
                    ' request's own profile.
                    Selected.Save()
                    SaveMessage()

                Else

                    Dim Control As New UserControl
                    ' The UserControl created above is replaced at once by the FindControl result,
                    ' which is Nothing when the parent has no ctl_userlist1.
                    Control = CType(Me.Parent.FindControl("ctl_userlist1"), UserControl)

                    If Control Is Nothing Then
                        Profile.FirstName = Me.Server.HtmlEncode(FirstName.Text)
                        Profile.LastName = Me.Server.HtmlEncode(LastName.Text)
                        Profile.MaxSCL = MaxSCL.Text
                        Profile.EmailEveryNDays = NotificationDays.Text
                        Profile.DeleteDays = DeleteDays.Text
                        Profile.EmailAddress = My.User.Name

                        Profile.GridItems = txtGridItems.Text
                        Profile.Culture = txtLanguage.Text

                        User = System.Web.Security.Membership.GetUser(My.User.Name)


                        Profile.UserID = User.ProviderUserKey

                    Else
                        ' A hidden user list is treated the same as an absent one: the signed-in
                        ' user's profile is written.
                        If Not Control.Visible Then

                            Profile.FirstName = Me.Server.HtmlEncode(FirstName.Text)
                            Profile.LastName = Me.Server.HtmlEncode(LastName.Text)
                            Profile.MaxSCL = MaxSCL.Text
                            Profile.EmailEveryNDays = NotificationDays.Text
                            Profile.DeleteDays = DeleteDays.Text
                            Profile.EmailAddress = My.User.Name

                            Profile.GridItems = txtGridItems.Text
                            Profile.Culture = txtLanguage.Text

                            User = System.Web.Security.Membership.GetUser(My.User.Name)


                            Profile.UserID = User.ProviderUserKey


                        Else
                            Dim List As DropDownList
                            List = CType(Control.FindControl("UserList"), DropDownList)

                            Dim SaveProfile As New ProfileCommon
                            ' The selected item's value must be a GUID string, the same value the
                            ' selectUser script passes to the callback.
                            Me.User = System.Web.Security.Membership.GetUser(New Guid(List.SelectedItem.Value))
                            ' This profile is created under the user's e-mail address, and that
                            ' address is also stored as EmailAddress below.
                            SaveProfile = CType(Profile.Create(Me.User.Email), ProfileCommon)

                            SaveProfile.FirstName = Me.Server.HtmlEncode(FirstName.Text)
                            SaveProfile.LastName = Me.Server.HtmlEncode(LastName.Text)
                            SaveProfile.MaxSCL = MaxSCL.Text
                            SaveProfile.EmailEveryNDays = NotificationDays.Text
                            SaveProfile.DeleteDays = DeleteDays.Text
                            SaveProfile.GridItems = txtGridItems.Text
                            SaveProfile.EmailAddress = Me.User.Email
                            SaveProfile.Culture = txtLanguage.Text

                            SaveProfile.Save()


                        End If
                    End If

                    ' Shown after either the signed-in user's profile or the listed user's profile
                    ' has been written.
                    SaveMessage()
                End If
            End If
        End If
    End Sub

End Class
