''' <summary>
''' Empty code-behind class with only the standard framework Page behavior.
''' </summary>
Public Class admin_help_admins
    Inherits System.Web.UI.Page

End Class
