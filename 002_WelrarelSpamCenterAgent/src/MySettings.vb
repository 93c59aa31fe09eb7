Namespace My
    ''' <summary>
    ''' The agent's settings. SpamCenterDB is the connection string that AgentConfig writes.
    ''' </summary>
    Friend Class MySettings
        Public ReadOnly Property SpamCenterDB() As String
            Get
                Return Configuration.ConfigurationManager.ConnectionStrings("Welrarel.SpamCenter.Agent.My.MySettings.SpamCenterDB").ConnectionString
            End Get
        End Property
    End Class

    <HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Settings As New MySettings
    End Module
End Namespace
