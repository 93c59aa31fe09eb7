' Declares a BasePage-derived page that holds just the Localize1 control field and adds no logic.
Imports System.Web.UI.WebControls

Public Class user_help_rss
    Inherits BasePage

    Protected WithEvents Localize1 As Localize

End Class
