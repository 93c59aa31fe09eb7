' Declares a page class on BasePage with one WithEvents Localize control field, Localize1.
Imports System.Data.SqlClient

Public Class admin_help_quarantine
    Inherits BasePage

    '''<summary>
    '''Localize1 control.
    '''</summary>
    Protected WithEvents Localize1 As System.Web.UI.WebControls.Localize

End Class
