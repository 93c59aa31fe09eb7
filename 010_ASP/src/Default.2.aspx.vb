' Lets a signed-in user change how the page's web parts are shown and whose view they edit.
' Page_Init fills a drop-down and a context menu with the same supported display modes, and both
' selection handlers set the WebPartManager's display mode by that mode name. A checkbox, visible
' only to the SettingsAdmins role, switches personalization between shared and user scope, and
' LoadResources then rewrites the localized labels saying whose view is shown. Page_Load sends
' users with no first name to the options page before any of this runs.
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports ComponentArt.Web.UI

Partial Class user_default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState
#Region "WebPartHandlers"


    Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        ' The list item's value is the mode Name stored in Page_Init, so the indexer finds the
        ' mode by that name.
        Dim mode As WebPartDisplayMode = WebPartManager1.SupportedDisplayModes(DropDownList1.SelectedValue)

        WebPartManager1.DisplayMode = mode
    End Sub
    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        ' This runs at Init, before view state and postback events are processed, so the drop-down
        ' and menu items exist when a selection is raised.
        For Each mode As WebPartDisplayMode In WebPartManager1.SupportedDisplayModes
            Dim modeName As String = mode.Name

            ' Add mode to DropDownList.
            Dim modetext As String = ""
            ' A mode other than these four keeps modetext empty, so its item is added with blank
            ' text.
            Select Case modeName.ToLower
                Case "browse"
                    modetext = Resources.Menus.Browse
                Case "design"
                    modetext = Resources.Menus.Design
                Case "catalog"
                    modetext = Resources.Menus.Catalog
                Case "edit"
                    modetext = Resources.Menus.Edit
            End Select
            'Dont add the Edit option
            If modeName = "Edit" Then Exit For
            Dim item As New ListItem(modetext, modeName)
            DropDownList1.Items.Add(item)

            Dim mi As New ComponentArt.Web.UI.MenuItem
            mi.Value = modeName
            mi.Text = modetext
            ContextMenu.Items.Add(mi)
        Next mode


    End Sub
#End Region
    Private Sub LoadResources()
        'Set the label values and do translations here
        Instructions.Text = Resources.WebAdmin.WebPart_Instructions
        lblPageActions.Text = Resources.WebAdmin.WebParts_PageActions & ":"
        chkModifyShared.Text = Resources.WebAdmin.ModifyShared

        Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MySpamCenterToday
        PageTitle.Text = Resources.PageTitles.MySpamCenterToday
        ' Shared scope shows the all-mailboxes text. Otherwise the text names the person whose
        ' view is shown.
        If chkModifyShared.Checked Then
            nowViewing.Text = String.Format(Resources.WebAdmin.SiteToday_Created, Resources.WebAdmin.AllMailboxes)
        Else
            Dim u As MembershipUser = Membership.GetUser(UserToShow)
            ' With no membership user, the label is cleared and the method returns before any
            ' profile lookup.
            If u Is Nothing Then
                nowViewing.Text = String.Empty
                Exit Sub
            End If

            Dim profileDP As New ProfileCommon
            profileDP = profileDP.GetProfile(u.UserName)
            ' Trim drops the joining space, so two empty names give "" rather than " " and fall
            ' back to the email address.
            Dim f As String = Trim(profileDP.FirstName & " " & profileDP.LastName)
            If f.Length = 0 Then
                f = u.Email
            End If

            nowViewing.Text = String.Format(Resources.WebAdmin.MyToday_Created, f)
        End If

    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If User.IsInRole("SettingsAdmins") Then
            chkModifyShared.Visible = True
        Else
            chkModifyShared.Visible = False
        End If
        If Profile.FirstName = "" Then
            ' Response.Redirect with only a URL ends the response, so nothing after it runs for
            ' this request.
            Response.Redirect("~/user/MyOptions.aspx")
            Exit Sub
        End If
        'Here is the first time we have the full user profile available
        If Not IsPostBack Then
            ' The checkbox is set from the current scope only on the first request. On later
            ' postbacks it keeps the user's choice, which CheckedChanged applies.
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                chkModifyShared.Checked = True
            Else
                chkModifyShared.Checked = False
            End If
        End If

        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/default.aspx'); return false;")
            ' Runs on the first request and again when the scope checkbox changes. Labels keep their
            ' text across other postbacks through view state.
            LoadResources()
        End If
        'This injects the code to add user names on the click of the graphic and db icon
        Dim cs As ClientScriptManager = Page.ClientScript

        ' The key and type check keeps the block from being emitted twice. False is passed because
        ' the string already carries its own script tags.
        If (Not (cs.IsClientScriptBlockRegistered(Me.GetType(), "Row_js"))) Then
            Dim js As New System.Text.StringBuilder
            js.Append("<script type=""text/javascript"">" & vbNewLine)
            js.Append("    function clickHandler()" & vbNewLine)
            js.Append("    { " & vbNewLine)
            js.Append("        return true;" & vbNewLine)
            js.Append("    } " & vbNewLine)
            js.Append(vbNewLine)
            js.Append("  </script>" & vbNewLine)

            cs.RegisterClientScriptBlock(Me.GetType(), "Row_js", js.ToString(), False)
        End If

    End Sub
    Protected Sub ContextMenu_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles ContextMenu.ItemSelected
        Dim mode As WebPartDisplayMode = WebPartManager1.SupportedDisplayModes(e.Item.Value)
        WebPartManager1.DisplayMode = mode
    End Sub

    Protected Sub chkModifyShared_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModifyShared.CheckedChanged
        ' ToggleScope flips the scope rather than setting it, so it is called only when the
        ' current scope differs from the checkbox. LoadResources then refreshes the viewing text
        ' for the new scope.
        If chkModifyShared.Checked Then
            If WebPartManager1.Personalization.Scope = PersonalizationScope.User Then
                WebPartManager1.Personalization.ToggleScope()
            End If
        Else
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                WebPartManager1.Personalization.ToggleScope()
            End If
        End If
        LoadResources()
    End Sub

End Class
