' Fills a mailbox picker with the signed-in user's own mailbox, an extra all-mailboxes entry on
' quarantine pages, and the mailboxes linked to that user through the user groups table. It then
' preselects the inherited UserToShow value. All of this runs only on the first request.
Imports System.Web.UI.WebControls
Imports System.Web.Security
Imports System

Partial Public Class controls_ctl_userlist
    Inherits BaseControl

    Protected WithEvents ChooseUser As System.Web.UI.WebControls.Label
    Protected WithEvents UserList As System.Web.UI.WebControls.DropDownList

    Dim UserDT As SpamCenterDS.UserGroupsDataTable

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            UserList.Items.Clear()

            Dim up As MembershipUser
            up = Membership.GetUser(My.User.Name)


            Dim liSelf As ListItem
            liSelf = New ListItem()
            liSelf.Text = Resources.WebAdmin.MyMailbox
            ' The user's own mailbox is keyed by the membership provider's user key, which is the
            ' same key used below to look up the linked mailboxes.
            liSelf.Value = up.ProviderUserKey.ToString
            UserList.Items.Add(liSelf)


            ' The path test ignores case: a path such as /App/MyQuarantine/list.aspx lowercases to
            ' contain /myquarantine/ and so gets the extra entry.
            If (My.Request.Url.AbsolutePath.ToLower.IndexOf("/myquarantine/") > -1) Then
                Dim liAll As ListItem
                liAll = New ListItem()
                liAll.Text = Resources.WebAdmin.AllMailboxes
                liAll.Value = "2FF642DE-7854-480e-AC59-DA682941CBDA"
                UserList.Items.Add(liAll)   'ie TheEverybox!!!!
            End If

            ' This keeps the items added above when DataBind runs; without it, binding would
            ' replace them with the table rows.
            UserList.AppendDataBoundItems = True

            ChooseUser.Text = Resources.WebAdmin.ChooseUser & ":"

            UserDT = New SpamCenterDS.UserGroupsDataTable()
            Dim ta As New SpamCenterDSTableAdapters.UserGroupsTableAdapter()

            ta.FillByUserID(UserDT, up.ProviderUserKey)

            UserList.DataSource = UserDT
            UserList.DataValueField = "otherID"
            UserList.DataTextField = "LoweredEmail"
            UserList.DataBind()

            ' Visibility is only switched on here; when there are no linked rows, the Visible
            ' setting is left as it was.
            If (UserDT.Rows.Count > 0) Then
                Me.Visible = True
            End If

            UserList.Attributes.Add("onchange", "selectUser(this);")

            ' If UserToShow matches no item, no selection is made here and the first item, the
            ' user's own mailbox, stays selected.
            If Not UserList.Items.FindByValue(UserToShow.ToString()) Is Nothing Then
                UserList.SelectedIndex = UserList.Items.IndexOf(UserList.Items.FindByValue(UserToShow.ToString))
            End If

        End If
    End Sub

End Class
