Option Strict On
Option Explicit On

Partial Public Class controls_unauthenticated

    '''<summary>
    '''Login control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Login As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''CreateAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CreateAccount As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Retrieve control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Retrieve As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Home control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Home As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''MySpamCenterToday control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MySpamCenterToday As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SpamCenter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SpamCenter As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''NavBar1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NavBar1 As Global.ComponentArt.Web.UI.NavBar
End Class
