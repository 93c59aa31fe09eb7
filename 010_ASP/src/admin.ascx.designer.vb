Option Strict On
Option Explicit On

Partial Public Class controls_admin

    '''<summary>
    '''MyAdminToday control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MyAdminToday As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ViewAllBlockedMail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ViewAllBlockedMail As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ViewBlockedMail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ViewBlockedMail As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ViewMailboxes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ViewMailboxes As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Home control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Home As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SiteSafeLists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SiteSafeLists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SiteBlockLists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SiteBlockLists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SystemLists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SystemLists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManagedMailboxes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManagedMailboxes As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageReviewers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageReviewers As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageAdministrators control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageAdministrators As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Security control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Security As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SiteOptions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SiteOptions As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ExcludeMailboxes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ExcludeMailboxes As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Options control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Options As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ViewReports control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ViewReports As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Reports control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Reports As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''UserWeb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UserWeb As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SettingsWeb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SettingsWeb As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Navigate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Navigate As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''NavBar1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NavBar1 As Global.ComponentArt.Web.UI.NavBar

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Me.Context.Profile, ProfileCommon)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property
End Class
