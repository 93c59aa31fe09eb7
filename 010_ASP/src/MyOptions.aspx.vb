Partial Public Class user_help_options
    Inherits BasePage
    
End Class
