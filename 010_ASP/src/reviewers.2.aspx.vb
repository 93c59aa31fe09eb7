''' <summary>
''' Base for ASP.admin_help_reviewers_aspx; inherits Page directly, unlike the BasePage help pages.
''' </summary>
Public Class admin_help_reviewers
    Inherits System.Web.UI.Page

    '''<summary>
    '''Localize1 control.
    '''</summary>
    Protected WithEvents Localize1 As System.Web.UI.WebControls.Localize

End Class
