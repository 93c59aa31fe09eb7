Public Partial Class user_help_manage
    Inherits BasePage
End Class
