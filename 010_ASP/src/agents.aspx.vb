' Page class exposing one Localize control field, declared WithEvents so event handlers can bind
' to it with Handles.
Partial Public Class system_help_agents
    Inherits System.Web.UI.Page

    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize

End Class
