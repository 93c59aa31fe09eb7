Partial Public Class admin_help_mailboxes
    Inherits System.Web.UI.Page

End Class
