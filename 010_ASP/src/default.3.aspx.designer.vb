Option Strict On
Option Explicit On


Partial Public Class _default

    '''<summary>
    '''localize control.
    '''</summary>
    Protected WithEvents localize As Global.System.Web.UI.WebControls.Localize

    '''<summary>
    '''PageTitle control.
    '''</summary>
    Protected WithEvents PageTitle As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''Literal2 control.
    '''</summary>
    Protected WithEvents Literal2 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''Literal1 control.
    '''</summary>
    Protected WithEvents Literal1 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''Literal4 control.
    '''</summary>
    Protected WithEvents Literal4 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''MyPanel control.
    '''</summary>
    Protected WithEvents MyPanel As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Unauthenticated1 control.
    '''</summary>
    Protected WithEvents Unauthenticated1 As Global.ASP.controls_unauthenticated_ascx

End Class
