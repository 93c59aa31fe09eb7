Imports System.Configuration
Imports Welrarel.SpamCenter.Common

Public Class ServersCollectionTests

    ' The agent's exe.config as AgentConfig opens it, with one mailbox already set up.
    Private Shared Function NewConfigFile() As String
        ' Each test gets its own temp file, so the tests cannot see each other's saves.
        Dim f = Path.Combine(Path.GetTempPath(), "sc-agent-" & Guid.NewGuid().ToString("N") & ".config")
        ' The section is declared with its type so that the configuration system builds a
        ' Pop3ServersConfigSection; the one existing entry checks that adding and removing leave
        ' other entries alone.
        File.WriteAllText(f, "<?xml version=""1.0""?><configuration><configSections>" &
            "<section name=""pop3Servers"" type=""Welrarel.SpamCenter.Common.Pop3ServersConfigSection, Welrarel.SpamCenter.Common""/>" &
            "</configSections><pop3Servers><add serverName=""pop.example.org"" accountName=""other"" port=""110"" useSsl=""false"" password=""x""/></pop3Servers></configuration>")
        Return f
    End Function

    Private Shared Function Open(f As String, ByRef config As Configuration) As ServersCollection
        Dim map As New ExeConfigurationFileMap()
        map.ExeConfigFilename = f
        ' The Configuration is handed back through ByRef so that the caller saves the same object
        ' the returned collection belongs to.
        config = ConfigurationManager.OpenMappedExeConfiguration(map, ConfigurationUserLevel.None)
        Return DirectCast(config.GetSection("pop3Servers"), Pop3ServersConfigSection).ServerItems
    End Function

    Private Shared Function NewServer(name As String) As ServerElement
        Dim s As New ServerElement
        s.ServerName = name
        s.AccountName = "spam"
        s.Port = 995
        s.UseSsl = True
        s.Password = "secret"
        Return s
    End Function

    <Fact>
    Public Sub ServerIsSavedFoundByNameAndRemoved()
        Dim f = NewConfigFile()
        Dim config As Configuration = Nothing
        Open(f, config).AddNewElement(NewServer("mail.example.com"))
        ' Save with Modified writes the changed section, and reopening from disk proves the entry
        ' was stored.
        config.Save(ConfigurationSaveMode.Modified)

        Dim servers = Open(f, config)
        Assert.True(servers.ContainsKey("mail.example.com"))
        Dim s = servers("mail.example.com")
        ' The fields are compared as one array of strings.
        Assert.Equal({"spam", "995", "True", "secret"}, {s.AccountName, s.Port.ToString(), s.UseSsl.ToString(), s.Password})
        servers.RemoveElement(s)
        config.Save(ConfigurationSaveMode.Modified)

        servers = Open(f, config)
        Assert.False(servers.ContainsKey("mail.example.com"))
        Assert.True(servers.ContainsKey("pop.example.org"))
    End Sub

    <Fact>
    Public Sub KeyIsCaseSensitive()
        Dim f = NewConfigFile()
        Dim config As Configuration = Nothing
        Dim servers = Open(f, config)
        servers.AddNewElement(NewServer("mail.example.com"))
        ' In other case the name is another server.
        Assert.False(servers.ContainsKey("Mail.Example.com"))
        ' The indexer returns Nothing for a missing key instead of throwing.
        Assert.Null(servers("Mail.Example.com"))
        servers.AddNewElement(NewServer("Mail.Example.com"))
        config.Save(ConfigurationSaveMode.Modified)
        ' Three entries are expected: the existing one plus two names that differ only in case,
        ' saved as separate elements.
        Assert.Equal(3, Open(f, config).Count)
    End Sub
End Class
