' Page class declaring a protected WithEvents Localize field, reachable from derived classes and
' bindable through Handles.
Partial Public Class system_help_siteprops
    Inherits System.Web.UI.Page

    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize

End Class
