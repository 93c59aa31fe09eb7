Option Strict On
Option Explicit On


Partial Public Class user_changepassword
    Protected WithEvents PageTitle As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents ChangePassword1 As Global.System.Web.UI.WebControls.ChangePassword
    Protected WithEvents MyPanel As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents User1 As Global.ASP.controls_user_ascx
End Class
