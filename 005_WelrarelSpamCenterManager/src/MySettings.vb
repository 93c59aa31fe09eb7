Namespace My
    ''' <summary>
    ''' The Manager's settings. SpamCenterDB is the connection string of its exe.config.
    ''' </summary>
    Friend Class MySettings
        Public Shared ReadOnly Property [Default]() As New MySettings
        Public ReadOnly Property SpamCenterDB() As String
            Get
                Return Configuration.ConfigurationManager.ConnectionStrings("Welrarel.SpamCenter.Manager.My.MySettings.SpamCenterDB").ConnectionString
            End Get
        End Property
    End Class

    <HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Settings As MySettings = MySettings.Default
    End Module
End Namespace
