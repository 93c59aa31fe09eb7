' Maintains a per-site list of users whose profile has both DeleteDays and EmailEveryNDays set to
' zero. Adding a mailbox zeroes both values, and removing one restores them from SiteOptions.
' Update rebuilds the list from the site's user rows, Membership and profiles. The click handlers
' then edit lstExcluded in place and save the profile, so the list and the profiles stay aligned
' without a reload. Page_Load calls Update only on first load inside a GenericWebPart; otherwise
' it registers a client script that forwards a selected option value to the parent's Callback1
' control.
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Welrarel.DataControl.Options

Partial Class controls_exclude
    Inherits BaseControl

    ''' <summary>
    ''' Found on the parent in Page_Load; its client object id is written into the registered
    ''' script.
    ''' </summary>
    Private MyCallback As ComponentArt.Web.UI.CallBack

    ''' <summary>
    ''' Clears and refills lstExcluded for SiteToShow, so earlier items and any selection are
    ''' discarded.
    ''' </summary>
    Public Sub Update()
        lstExcluded.Items.Clear()
        Dim ta As New SpamCenterDSTableAdapters.UsersInSiteTableAdapter
        Dim tb As New SpamCenterDS.UsersInSiteDataTable
        ' The table returned by GetDataBySiteId replaces the empty one created above.
        tb = ta.GetDataBySiteId(SiteToShow)

        Dim Row As SpamCenterDS.UsersInSiteRow
        For Each Row In tb.Rows
            Dim MembershipUser As System.Web.Security.MembershipUser = Membership.GetUser(Row.UserId)
            Dim UserProfile As ProfileCommon = ProfileCommon.Create(MembershipUser.UserName)
            Dim ltExcluded As New ListItem
            ltExcluded.Value = MembershipUser.Email

            ' A user is listed only when both values are zero; a nonzero value in either keeps
            ' them off the list.
            If UserProfile.DeleteDays = 0 And UserProfile.EmailEveryNDays = 0 Then
                If UserProfile.FirstName.Length > 0 Or UserProfile.LastName.Length > 0 Then
                    ' Joining with a space and then trimming covers a single missing name:
                    ' FirstName Ann with an empty LastName shows the e-mail followed by (Ann).
                    Dim userName As String = UserProfile.FirstName & " " & UserProfile.LastName
                    ltExcluded.Text = ltExcluded.Value & " (" & userName.Trim & ")"
                Else
                    ltExcluded.Text = ltExcluded.Value
                End If

                lstExcluded.Items.Add(ltExcluded)
            End If
        Next

        ' The box is sized to the item count plus two, capped at ten: 3 items give 5 rows, 8 give
        ' 10, and 9 or more stay at 10.
        If lstExcluded.Items.Count > 8 Then
            lstExcluded.Rows = 10
        Else
            lstExcluded.Rows = lstExcluded.Items.Count + 2
        End If
    End Sub

    Private Sub LoadResources()
        Description.Text = Resources.WebAdmin.Exclude_Description
        btnAdd.Text = Resources.WebAdmin.Add
        btnRemove.Text = Resources.WebAdmin.Remove
    End Sub



    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On this path the control depends on the parent's callback control, and Update is not
        ' called.
        If Not TypeOf Me.Parent Is System.Web.UI.WebControls.WebParts.GenericWebPart Then
            MyCallback = Me.Parent.FindControl("Callback1")

            Dim cs As ClientScriptManager = Page.ClientScript
            ' The key is per control type, so several instances on one page emit the script only
            ' once.
            If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") Then
                Dim tmpStr As New System.Text.StringBuilder
                tmpStr.Append("<script type=""text/javascript"">" & vbCrLf)
                tmpStr.Append("    function selectSite(param) " & vbCrLf)
                tmpStr.Append("    { " & vbCrLf)
                ' selectSite passes the value of the chosen option to the callback's client-side
                ' Callback method.
                tmpStr.Append("    var userId = param.options[param.selectedIndex].value; " & vbCrLf)
                tmpStr.Append("      " & MyCallback.ClientObjectId & ".Callback(userId); " & vbCrLf)
                tmpStr.Append("    } " & vbCrLf)
                tmpStr.Append("  </script>")
                cs.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", tmpStr.ToString(), False)
            End If
        Else
            ' Only the first request fills the list; postbacks rely on the list keeping its items,
            ' which the click handlers then edit.
            If Not IsPostBack Then
                Update()
            End If
        End If

        ' The description and button texts are set on every request, postbacks included.
        LoadResources()
    End Sub


    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Result.Text = String.Empty
        Result.Visible = True

        'The mailbox does not belong to this site
        Dim mh As New MailHelper
        ' A mailbox that does not belong to SiteToShow is rejected before any Membership lookup.
        If Not mh.UserIsInSite(txtEmail.Text, SiteToShow, False) Then
            Result.Text = Resources.WebAdmin.MailboxNotFound
            Result.Visible = True
        Else
            Dim AddUser As System.Web.Security.MembershipUser = Membership.GetUser(txtEmail.Text)

            If Not AddUser Is Nothing Then
                Dim UserProfile As New ProfileCommon
                UserProfile = UserProfile.Create(AddUser.UserName)
                Dim Addlt As New ListItem
                Addlt.Value = AddUser.Email
                ' Unlike Update, both names must be non-empty here; with only one name, the text
                ' is just the e-mail.
                If UserProfile.FirstName <> "" And UserProfile.LastName <> "" Then
                    Addlt.Text = Addlt.Value & " (" & UserProfile.FirstName & " " & UserProfile.LastName & ")"
                Else
                    Addlt.Text = Addlt.Value
                End If

                ' FindByValue on the e-mail prevents a duplicate entry when the user is already
                ' listed, but the profile is still zeroed and saved.
                If lstExcluded.Items.FindByValue(Addlt.Value) Is Nothing Then
                    lstExcluded.Items.Add(Addlt)
                End If

                ' Zeroing both values is exactly what Update treats as excluded.
                UserProfile.DeleteDays = 0
                UserProfile.EmailEveryNDays = 0
                UserProfile.Save()

                Result.Text = String.Format(Resources.WebAdmin.Added, AddUser.Email)


            Else
                Result.Text = Resources.WebAdmin.MailboxNotFound
            End If

            ' The text box is cleared whether or not Membership found the user.
            txtEmail.Text = String.Empty
        End If
    End Sub

    Protected Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        Result.Text = String.Empty
        Result.Visible = True

        ' With nothing selected, or the Excluded_None placeholder selected, the handler ends with
        ' Result visible but empty.
        If lstExcluded.SelectedItem Is Nothing OrElse lstExcluded.SelectedItem.Text = Resources.WebAdmin.Excluded_None Then
            Exit Sub
        End If

        Dim UserProfile As New ProfileCommon
        ' The profile and the SiteOptions are both keyed by the selected item's Value, which holds
        ' the e-mail.
        UserProfile = UserProfile.Create(lstExcluded.SelectedItem.Value)

        Dim DefaultOptions As New SiteOptions(lstExcluded.SelectedItem.Value)

        ' Copying MaximumSpamAge and NotificationFrequency takes the user out of the set Update
        ' lists, provided either default is nonzero.
        UserProfile.DeleteDays = DefaultOptions.MaximumSpamAge
        UserProfile.EmailEveryNDays = DefaultOptions.NotificationFrequency

        UserProfile.Save()

        ' The message is built before removal because it needs the selected item's text.
        Result.Text = String.Format(Resources.WebAdmin.Removed, lstExcluded.SelectedItem.Text)
        lstExcluded.Items.Remove(lstExcluded.SelectedItem)
    End Sub
End Class
