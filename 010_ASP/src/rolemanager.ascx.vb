Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SpamCenterDSTableAdapters
Imports SpamCenterDS.UsersInRolesDataTable
Partial Class controls_rolemanager
    Inherits BaseControl

    Private _roleType As RoleType
    Private MyCallBack As ComponentArt.Web.UI.CallBack

    Public Enum RoleType
        Reviewers
        Admins
        SettingsAdmins
    End Enum
    ' The websettings strongly typed support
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


    Public Property RoleToShow() As RoleType
        Get
            Dim storedRole As Object = ViewState("RoleToShow")
            If storedRole IsNot Nothing Then
                _roleType = CType(CInt(storedRole), RoleType)
            End If
            Return _roleType
        End Get
        Set(ByVal Value As RoleType)
            _roleType = Value
            ViewState("RoleToShow") = CInt(Value)
            currentRole.Value = CStr(CInt(Value))
        End Set
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            btnAdd.Text = Resources.WebAdmin.Add
            btnRemove.Text = Resources.WebAdmin.Remove
            Welcome.Text = Resources.WebAdmin.Email_address
            Description.Text = Resources.WebAdmin.Email_address_example

        End If


        MyCallBack = CType(Me.Parent.FindControl("Callback1"), ComponentArt.Web.UI.CallBack)
        Dim cs As ClientScriptManager = Page.ClientScript
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "CallbackScript") Then
            Dim code As New System.Text.StringBuilder
            code.Append("<script type=""text/javascript"">" + ControlChars.CrLf)
            code.Append("    function selectSite(param) " + ControlChars.CrLf)
            code.Append("    { " + ControlChars.CrLf)
            code.Append("    var userId = param.options[param.selectedIndex].value; " + ControlChars.CrLf)
            code.Append("      " & MyCallBack.ClientObjectId & ".Callback(userId); " + ControlChars.CrLf)
            code.Append("    } " + ControlChars.CrLf)
            code.Append("  </script>")
            cs.RegisterClientScriptBlock(Me.GetType(), "CallbackScript", code.ToString(), False)
        End If

    End Sub
    Public Sub Update()
        ''get the users in this role
        Dim usersList As New ArrayList
        ''Clear out old users 
        UsersInRole.Items.Clear()
        usersList = GetUsersinRole(RoleToShow)

        For i As Integer = 0 To usersList.Count - 1
            Dim item As New ListItem
            item.Value = usersList(i).ToString
            Dim mu As MembershipUser = Membership.GetUser(usersList(i))
            item.Text = mu.Email.ToLower
            UsersInRole.Items.Add(item)
        Next

    End Sub
    Private Function GetUsersinRole(ByVal RoleName As RoleType) As ArrayList
        'This returns all users in the specified role for the specified Site
        'First get a list of all the users regardless of site
        Dim UsersInAllSites As New SpamCenterDS.UsersInRolesDataTable
        Dim UsersInAllSitesAdapter As New UsersInRolesTableAdapter
        UsersInAllSites = UsersInAllSitesAdapter.GetData(System.Enum.GetName(GetType(RoleType), RoleName))
        'Get a list of all the users at this site
        Dim UsersAtCurrentSite As New SpamCenterDS.UsersInSiteDataTable
        Dim UsersAtCurrentSiteAdapter As New UsersInSiteTableAdapter
        UsersAtCurrentSite = UsersAtCurrentSiteAdapter.GetDataBySiteId(SiteToShow)
        Dim ReturnArray As New ArrayList
        ''go through the users in this role for all sites and see if they are in the site 
        For Each roleRow As SpamCenterDS.UsersInRolesRow In UsersInAllSites
            'find the record with the same UserId that's in the current site
            Dim row() As DataRow = UsersAtCurrentSite.Select("UserId = '" & roleRow.UserId.ToString & "'")
            'user is in this role for this site
            If row.Length > 0 Then ReturnArray.Add(roleRow.UserId)
        Next
        Return ReturnArray
    End Function

    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        'make sure its not blank
        If txtEmail.Text.Length = 0 Then Exit Sub
        'make sure the user is not already in the role
        If Not System.Web.Security.Roles.IsUserInRole(txtEmail.Text, System.Enum.GetName(GetType(RoleType), RoleToShow)) Then
            'make sure the user is a member of this site
            Dim MailHelper As New MailHelper

            If MailHelper.UserIsInSite(txtEmail.Text, SiteToShow, True) Then
                System.Web.Security.Roles.AddUserToRole(txtEmail.Text, System.Enum.GetName(GetType(RoleType), RoleToShow))
                Result.Visible = True
                Result.Text = String.Format(Resources.WebAdmin.RoleManager_Added, txtEmail.Text, System.Enum.GetName(GetType(RoleType), RoleToShow))
            End If
        End If
        txtEmail.Text = String.Empty
        Update()
    End Sub

    Protected Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        'this removes the selected email from the role
        If UsersInRole.SelectedItem Is Nothing Then Exit Sub
        System.Web.Security.Roles.RemoveUserFromRole(UsersInRole.SelectedItem.Text, System.Enum.GetName(GetType(RoleType), RoleToShow))
        Result.Visible = True
        Result.Text = String.Format(Resources.WebAdmin.RoleManager_Deleted, UsersInRole.SelectedItem.Text, System.Enum.GetName(GetType(RoleType), RoleToShow))
        Update()
    End Sub
End Class
