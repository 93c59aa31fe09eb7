' Page class derived from BasePage, declaring just the Localize1 control field.
Imports System.Data.SqlClient

Public Class admin_help_safelist
    Inherits BasePage

    '''<summary>
    '''Localize1 control.
    '''</summary>
    Protected WithEvents Localize1 As System.Web.UI.WebControls.Localize

End Class
