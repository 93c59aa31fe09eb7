Partial Public Class user_help_quarantine
    Inherits BasePage
    
End Class
