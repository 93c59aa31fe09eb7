Partial Public Class system_help_superadmins
    Inherits Page

End Class
