Option Strict On
Option Explicit On


Partial Public Class controls_user

    '''<summary>
    '''MySpamCenterToday control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MySpamCenterToday As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ViewBlockedMail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ViewBlockedMail As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Home control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Home As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''MySafeLists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MySafeLists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''MyBlockLists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MyBlockLists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Lists control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Lists As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ChangePass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ChangePass As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''SetOptions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SetOptions As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''ManageOtherMailbox control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ManageOtherMailbox As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''Options control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Options As Global.ComponentArt.Web.UI.NavBarItem

    '''<summary>
    '''AdminWeb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AdminWeb As Global.ComponentArt.Web.UI.NavBarItem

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
    Protected ReadOnly Property Profile() As Global.ProfileCommon
        Get
            Return CType(Me.Context.Profile,Global.ProfileCommon)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property
End Class
