''' <summary>
''' Base for ASP.admin_help_site_aspx, which assigns Localize1; renaming that field breaks the page.
''' </summary>
Public Class admin_help_site
    Inherits System.Web.UI.Page

    '''<summary>
    '''Localize1 control.
    '''</summary>
    Protected WithEvents Localize1 As System.Web.UI.WebControls.Localize

End Class
