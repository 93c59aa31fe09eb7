''' <summary>
''' Base of the welcome page handler, adding nothing beyond BasePage.
''' </summary>
Public Class admin_help_welcome
    Inherits BasePage
End Class
