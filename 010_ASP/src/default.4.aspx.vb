' Page class holding a single WithEvents Localize control field; Partial lets other declarations
' of this class extend it.
Partial Public Class system_help_default
    Inherits System.Web.UI.Page

    Protected WithEvents Localize1 As Global.System.Web.UI.WebControls.Localize

End Class
