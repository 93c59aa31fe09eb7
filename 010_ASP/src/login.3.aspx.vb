Imports System.Web.UI

Partial Public Class help_login
    Inherits System.Web.UI.Page

End Class
