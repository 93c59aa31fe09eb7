' An admin page that lets the user switch the Web Parts display mode and choose between editing
' shared or per-user personalization, with localized labels. Page_Init fills a drop-down list and
' a context menu with the same mode names, and both selection handlers turn the chosen name back
' into a mode on WebPartManager1. The checkbox handler changes the personalization scope and then
' calls LoadResources, so the "now viewing" text matches the new scope. Page_Load sets the
' checkbox from the current scope on first load.
Imports System.Web.UI
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.WebControls
Imports System.Web.UI.Page
Imports System.Web
Imports Welrarel.RSS.Net
Imports System.Text
Imports Welrarel.SpamCenter.Web.Reporting.WebParts
Imports Welrarel.SpamCenter.Web.Reporting.Blogs
Imports ComponentArt.Web.UI

Partial Class admin_default
    Inherits BasePage


    Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DropDownList1.SelectedIndexChanged
        ' The selected value is a mode name stored by Page_Init, so it can be looked up directly
        ' in SupportedDisplayModes by name.
        Dim mode As WebPartDisplayMode = WebPartManager1.SupportedDisplayModes(DropDownList1.SelectedValue)
        ' Set the display mode to the new mode.
        WebPartManager1.DisplayMode = mode

    End Sub

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        ' Display the names of the available display modes in the 
        ' DropDownList control.
        For Each mode As WebPartDisplayMode In WebPartManager1.SupportedDisplayModes
            ' Items are rebuilt on every request during Init, so the list holds the same values
            ' again when postback data is applied.
            Dim modeName As String = mode.Name
            Dim label As String = String.Empty
            ' The match ignores case; modes not named here keep an empty label.
            Select Case modeName.ToLower
                Case "browse"
                    label = Resources.Menus.Browse
                Case "design"
                    label = Resources.Menus.Design
                Case "catalog"
                    label = Resources.Menus.Catalog
                Case "edit"
                    label = Resources.Menus.Edit
            End Select
            ' This test is case-sensitive and exits before the item is added, so "Edit" and any
            ' modes after it in the collection appear in neither list.
            If modeName = "Edit" Then
                Exit For
            End If
            Dim item As New ListItem(label, modeName)
            Me.DropDownList1.Items.Add(item)

            Dim mitem As New ComponentArt.Web.UI.MenuItem
            mitem.Value = modeName
            mitem.Text = label
            Me.ContextMenu.Items.Add(mitem)
        Next mode
    End Sub

    Private Sub LoadResources()
        Instructions.Text = Resources.WebAdmin.WebPart_Instructions

        lblPageActions.Text = Resources.WebAdmin.WebParts_PageActions & ":"
        Me.chkModifyShared.Text = Resources.WebAdmin.ModifyShared

        Me.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MySpamCenterAdminToday
        PageTitle.Text = Resources.PageTitles.MySpamCenterToday

        ' The text depends on the checkbox, so callers must set the checkbox before calling this
        ' method.
        If chkModifyShared.Checked Then
            nowViewing.Text = String.Format(Resources.WebAdmin.SiteToday_Created, Resources.WebAdmin.AllSites)
        Else
            ' The site named in the text comes from SiteOptions built for SiteToShow.
            Dim s As New SiteOptions(Me.SiteToShow)
            nowViewing.Text = String.Format(Resources.WebAdmin.MyToday_Created, s.Name)
        End If

        PageTitle.Text = Resources.PageTitles.SpamCenterSettings
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cs As ClientScriptManager = Page.ClientScript
        ' The key check ensures the script block is registered only once per page type and key.
        If Not cs.IsClientScriptBlockRegistered(Me.GetType(), "Row_js") Then
            Dim scriptstr As StringBuilder = New StringBuilder()
            scriptstr.Append("<script type=""text/javascript"">" + vbCrLf)
            scriptstr.Append("    function clickHandler()" + vbCrLf)
            scriptstr.Append("    { " + vbCrLf)
            scriptstr.Append("        return true;" + vbCrLf)
            scriptstr.Append("    } " + vbCrLf)
            scriptstr.Append(vbCrLf)
            scriptstr.Append("  </script>" + vbCrLf)
            cs.RegisterClientScriptBlock(Me.GetType(), "Row_js", scriptstr.ToString(), False)
        End If

        If Not IsPostBack Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/default.aspx'); return false;")
            LoadResources()

        End If

        If Not IsPostBack Then
            ' This starts the checkbox in step with the current scope. When the scope is shared,
            ' it also replaces the text LoadResources may have set from the unchecked state.
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                chkModifyShared.Checked = True
                nowViewing.Text = String.Format(Resources.WebAdmin.SiteToday_Created, Resources.WebAdmin.AllSites)
            Else
                chkModifyShared.Checked = False
            End If
        End If

    End Sub

    Protected Sub ContextMenu_ItemSelected(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.MenuItemEventArgs) Handles ContextMenu.ItemSelected
        ' Each menu item's Value holds the mode name set in Page_Init.
        Dim mode As WebPartDisplayMode = WebPartManager1.SupportedDisplayModes(e.Item.Value)
        ' Set the display mode to the new mode.
        WebPartManager1.DisplayMode = mode

    End Sub

    Protected Sub chkModifyShared_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModifyShared.CheckedChanged
        ' ToggleScope flips between user and shared, so it is called only when the current scope
        ' differs from the box. Calling it blindly would undo a scope that already matched.
        If chkModifyShared.Checked = True Then
            If WebPartManager1.Personalization.Scope = PersonalizationScope.User Then
                WebPartManager1.Personalization.ToggleScope()
            End If
        Else
            If WebPartManager1.Personalization.Scope = PersonalizationScope.Shared Then
                WebPartManager1.Personalization.ToggleScope()
            End If

        End If
        ' This refreshes the labels so the "now viewing" text reflects the scope just chosen.
        LoadResources()
    End Sub


End Class
