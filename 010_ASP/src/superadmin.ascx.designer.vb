Option Strict On
Option Explicit On

Partial Public Class controls_superadmin

    '''<summary>
    '''SpamCenterSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SpamCenterSettings As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Home control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Home As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageSites control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageSites As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Sites control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Sites As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageSettingsAdministrators control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageSettingsAdministrators As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Security control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Security As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''AgentStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AgentStatus As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Agents control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Agents As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageSystemSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageSystemSettings As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SpamCenterLicenses control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SpamCenterLicenses As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SystemSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SystemSettings As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''UserWeb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UserWeb As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''AdminWeb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AdminWeb As Global.ComponentArt.Web.UI.NavBarItem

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
End Class
