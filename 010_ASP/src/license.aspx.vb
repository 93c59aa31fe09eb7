' Page class declaring one Localize control, WithEvents, so its events can be handled through
' Handles clauses.
Partial Public Class system_help_license
    Inherits System.Web.UI.Page

    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize

End Class
