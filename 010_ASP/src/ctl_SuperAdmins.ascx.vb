' Code-behind for the super-admin panel that lists, adds and removes members of the SettingsAdmins
' role through the ASP.NET Roles API. It refreshes the list box after each change and reports the
' outcome in the Result label.
Imports System.Web.Security

Partial Class controls_ctl_SuperAdmins
    Inherits BaseControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Welcome.Text = Resources.WebAdmin.SuperAdmin_Welcome
            Description.Text = Resources.WebAdmin.SuperAdmin_Description
            btnAdd.Text = Resources.WebAdmin.Add
            btnRemove.Text = Resources.WebAdmin.Remove
            UpdateAdminList()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the role provider each time, clearing it first so entries are not
    ''' duplicated. Names are shown lowercased, and Remove passes that lowercased text back to the
    ''' provider.
    ''' </summary>
    Private Sub UpdateAdminList()
        Dim list As String() = System.Web.Security.Roles.GetUsersInRole("SettingsAdmins")
        lstSuperAdmins.Items.Clear()
        For Each s As String In list
            lstSuperAdmins.Items.Add(s.ToLower)
        Next
    End Sub

    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Dim m As New MailHelper()
        Dim UserID As Guid = m.GetUserID(txtEmail.Text.Trim())
        Result.Visible = True
        ' Checking membership first avoids calling AddUserToRole for someone already in the role,
        ' which the Roles API rejects. In that case the handler only shows the exists message.
        If Not System.Web.Security.Roles.IsUserInRole(txtEmail.Text.Trim(), "SettingsAdmins") Then
            System.Web.Security.Roles.AddUserToRole(txtEmail.Text.Trim(), "SettingsAdmins")
            Result.Text = String.Format(Resources.WebAdmin.RoleManager_Added, txtEmail.Text.Trim(), "SettingsAdmins")
        Else
            Result.Text = String.Format(Resources.WebAdmin.RoleManager_Exists, txtEmail.Text.Trim(), "SettingsAdmins")
        End If
        UpdateAdminList()
        txtEmail.Text = String.Empty

    End Sub

    Protected Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        If lstSuperAdmins.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Result.Visible = True
        ' Refuses to remove the last listed member, based on the list as last shown. For example,
        ' with two names listed, removing one leaves one, and a further Remove shows the warning
        ' instead.
        If lstSuperAdmins.Items.Count = 1 Then
            Result.Text = Resources.WebAdmin.SuperAdmin_RemoveLast
            Exit Sub
        End If
        System.Web.Security.Roles.RemoveUserFromRole(lstSuperAdmins.SelectedItem.Text, "SettingsAdmins")
        Result.Text = String.Format(Resources.WebAdmin.RoleManager_Deleted, lstSuperAdmins.SelectedItem.Text, "SettingsAdmins")

        UpdateAdminList()

    End Sub
End Class
