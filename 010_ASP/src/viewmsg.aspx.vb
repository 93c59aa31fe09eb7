' Page class inheriting System.Web.UI.Page directly rather than BasePage, and declaring only the
' Localize1 control.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class user_help_viewmsg
    Inherits Page

    Protected WithEvents Localize1 As Localize
End Class
