Namespace ASP

    ''' <summary>
    ''' The profile's "inherits" type (web.config). Mono builds its own ProfileCommon on top of it, so
    ''' Context.Profile stays a ProfileCommon of GlobalConfigs.vb, and the pages Mono compiles find this
    ''' name first in their namespace ASP.
    ''' </summary>
    Public Class ProfileCommon
        Inherits Global.ProfileCommon
    End Class

End Namespace
