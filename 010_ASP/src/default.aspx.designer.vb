Option Strict On
Option Explicit On

Partial Public Class user_help_default
    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize
End Class
