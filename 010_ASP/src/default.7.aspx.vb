' Settings page that lets a user switch the Web Parts display mode and the personalization scope.
' On every request, Page_Init builds a drop-down list and a context menu from the manager's
' supported display modes, each item carrying the mode name as its value. Both selection handlers
' look the mode up by that name. The checkbox handler toggles between user and shared scope so
' that the scope matches the box.
Imports System
Imports System.Text
Imports System.Web
Imports System.Web.Mail
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports ComponentArt.Web.UI
Imports System.Web.UI.WebControls.WebParts

Public Partial Class config_default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState
    
    ''' <summary>
    ''' SelectedValue holds the mode name stored in Page_Init, which the collection's indexer
    ''' resolves back to a WebPartDisplayMode.
    ''' </summary>
    Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        WebPartManager1.DisplayMode = WebPartManager1.SupportedDisplayModes(DropDownList1.SelectedValue)
    End Sub

    ''' <summary>
    ''' Runs on postbacks too, so both lists are refilled on each request before the event handlers
    ''' read them.
    ''' </summary>
    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        For Each m As WebPartDisplayMode In WebPartManager1.SupportedDisplayModes()
            Dim modeName As String = m.Name
            Dim text As String = ""
            ' Names are compared in lower case here; a mode that matches none of the four keeps an
            ' empty text.
            If modeName.ToLower = "browse" Then
                text = Resources.Menus.Browse
            ElseIf modeName.ToLower = "design" Then
                text = Resources.Menus.Design
            ElseIf modeName.ToLower = "catalog" Then
                text = Resources.Menus.Catalog
            ElseIf modeName.ToLower = "edit" Then
                text = Resources.Menus.Edit
            End If

            ' Dont show the Edit mode
            If modeName = "Edit" Then

                ' Exit For ends the whole loop, not just this pass, so Edit and every mode listed
                ' after it get no entry; the comparison above is case-sensitive, unlike the text
                ' lookup.
                Exit For
            End If

            ' Make a ListItem to populate with
            ' textual display name and display mode name.
            Dim item As ListItem = New ListItem(text, modeName)

            ' Add the modename to the dropdown list
            DropDownList1.Items.Add(item)

            ' The context menu mirrors the drop-down, with the same value and text for each mode.
            Dim mNode As ComponentArt.Web.UI.MenuItem = New ComponentArt.Web.UI.MenuItem()
            mNode.Value = modeName
            mNode.Text = text
            ContextMenu.Items.Add(mNode)
        Next m
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On first load the checkbox is set from the current scope, so it starts in step with what
        ' chkModifyShared_CheckedChanged will toggle.
        If Not Page.IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/default.aspx'); return false;")
            LoadResources()
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                chkModifyShared.Checked = True
            Else
                chkModifyShared.Checked = False
            End If
        End If
        Dim sm As ClientScriptManager = Page.ClientScript
        ' Inject client-side JavaScript into the page.
        If (Not sm.IsClientScriptBlockRegistered(Me.GetType(), "Row_js")) Then
            ' The page type and the key Row_js identify the block, and the check above keeps it
            ' from being registered twice.
            Dim sb As StringBuilder = New StringBuilder
            sb.Append("<script type=""text/javascript"">" & ControlChars.CrLf)
            ' Define the JavaScript function. 
            sb.Append("    function clickHandler()" & ControlChars.CrLf)
            sb.Append("    { " & ControlChars.CrLf)
            sb.Append("        return true;" & ControlChars.CrLf)
            sb.Append("    } " & ControlChars.CrLf)
            sb.Append(ControlChars.CrLf)

            sb.Append("  </script>" & ControlChars.CrLf)
            ' addScriptTags is False because the string already carries its own script tags.
            sm.RegisterClientScriptBlock(Me.GetType(), "Row_js", sb.ToString(), False)
        End If
    End Sub
    
    Private Sub LoadResources()
        Instructions.Text = Resources.WebAdmin.WebPart_Instructions
        lblPageActions.Text = Resources.WebAdmin.WebParts_PageActions & ":"
        chkModifyShared.Text = Resources.WebAdmin.ModifyShared

        Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.SpamCenterSettings
        PageTitle.Text = Resources.PageTitles.SpamCenterSettings
    End Sub

   
    Protected Sub ContextMenu_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles ContextMenu.ItemSelected
        ' The item Value is the mode name set in Page_Init, so this performs the same switch as
        ' the drop-down.
        Me.WebPartManager1.DisplayMode = Me.WebPartManager1.SupportedDisplayModes(e.Item.Value)
    End Sub

    ''' <summary>
    ''' ToggleScope only flips between the two scopes, so it is called only when the current scope
    ''' differs from the box; calling it unconditionally would undo a scope that already matches.
    ''' </summary>
    Protected Sub chkModifyShared_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModifyShared.CheckedChanged
        If chkModifyShared.Checked = True Then
            If WebPartManager1.Personalization.Scope = PersonalizationScope.User Then
                WebPartManager1.Personalization.ToggleScope()
            End If
        Else
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                WebPartManager1.Personalization.ToggleScope()
            End If
        End If
    End Sub
End Class
