' Page class with one protected Localize field, declared WithEvents so handler methods can use
' Handles to bind its events.
Partial Public Class system_help_managesite
    Inherits System.Web.UI.Page

    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize

End Class
