' Page class derived from BasePage whose only member is the Localize control field Localize1.
Imports System.Web.UI.WebControls

Public Class user_help_managing_now
    Inherits BasePage

    Protected WithEvents Localize1 As Localize
End Class
