' Page class built on BasePage that holds a single Localize control, Localize1.
Imports System.Data.SqlClient

Public Class admin_help_options
    Inherits BasePage

    '''<summary>
    '''Localize1 control.
    '''</summary>
    Protected WithEvents Localize1 As System.Web.UI.WebControls.Localize

End Class
