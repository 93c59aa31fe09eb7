' Fills the site chooser on the first request only, choosing its sites from the user's roles.
' Users in Admins but not SettingsAdmins get a single item for their own site, and the chooser
' stays hidden. Users in SettingsAdmins get every row of the sites table and see the chooser only
' when there are at least two sites. In both branches the item whose value matches SiteToShow is
' selected, and a change calls the client-side selectSite with the list.
Imports System.Security.Principal
Public Class controls_ctl_sites
    Inherits BaseControl
    Protected WithEvents ChooseSite As System.Web.UI.WebControls.Label
    Protected WithEvents SiteList As System.Web.UI.WebControls.DropDownList
    Dim SiteDT As SpamCenterDS.SitesDataTable

    ''' <summary>
    ''' CType throws if Context.Profile is not a ProfileCommon.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Me.Context.Profile, ProfileCommon)
        End Get
    End Property
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Items are built only on the first request, and postbacks rebuild nothing here. Users in
        ' neither role keep the label text "Label" from the markup and an empty list.
        If Not IsPostBack Then
            If My.User.IsInRole("Admins") And Not My.User.IsInRole("SettingsAdmins") Then
                Dim o As New SiteOptions(My.User.Name)
                SiteList.Items.Clear()

                Dim item As New System.Web.UI.WebControls.ListItem()
                item.Value = o.SiteID.ToString()
                item.Text = o.Name
                SiteList.Items.Add(item)

                ' For example, if SiteToShow is 7 and an item has value 7, that item is selected.
                ' Otherwise the first item stays selected.
                If SiteList.Items.FindByValue(SiteToShow.ToString) IsNot Nothing Then
                    SiteList.SelectedIndex = SiteList.Items.IndexOf(SiteList.Items.FindByValue(SiteToShow.ToString))
                End If
                ChooseSite.Text = Resources.WebAdmin.ChooseSite & ":"

                SiteList.Attributes.Add("onchange", "selectSite(this);")
                ChooseSite.Visible = False
                SiteList.Visible = False
            ElseIf My.User.IsInRole("SettingsAdmins") Then
                SiteDT = New SpamCenterDS.SitesDataTable()
                Dim daSites As New SpamCenterDSTableAdapters.SitesTableAdapter()
                daSites.Fill(SiteDT)
                ' The list must be cleared first because AppendDataBoundItems is on, so DataBind
                ' would otherwise add to the items already there.
                SiteList.Items.Clear()
                SiteList.DataSource = SiteDT
                SiteList.DataValueField = "siteID"
                SiteList.DataTextField = "name"
                SiteList.DataBind()
                If SiteList.Items.FindByValue(SiteToShow.ToString) IsNot Nothing Then
                    SiteList.SelectedIndex = SiteList.Items.IndexOf(SiteList.Items.FindByValue(SiteToShow.ToString))
                End If

                ChooseSite.Text = Resources.WebAdmin.ChooseSite & ":"

                SiteList.Attributes.Add("onchange", "selectSite(this);")
                ' For example, 0 or 1 site hides both controls, while 3 sites shows them.
                If SiteList.Items.Count < 2 Then
                    ChooseSite.Visible = False
                    SiteList.Visible = False
                Else
                    ChooseSite.Visible = True
                    SiteList.Visible = True
                End If
            End If
        End If

    End Sub


End Class
