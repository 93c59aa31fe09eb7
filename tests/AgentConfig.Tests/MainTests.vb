Imports System.Web.Security
Imports System.Windows.Forms
Imports Microsoft.Win32

' The form as the program builds it, on scratch copies of the agent's exe.config (beside the test
' assembly, where the tool looks for it) and of the site's config/spamcenter.config and web.config
' (in "Welrarel SpamCenter" beside the test assembly's folder, as the tool lays them out).
' Needs a display (Xvfb) and the database stand-in (scripts/db-start.sh).
Public Class MainTests
    ''' <summary>
    ''' The shared paths are worked out once for the class; Open restores the agent and site configs
    ''' before every test, but web.config is copied only once, in the shared constructor.
    ''' </summary>
    Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Shared ReadOnly AgentFile As String = Path.Combine(Dir, "Welrarel.SpamCenter.Agent.exe.config")
    Shared ReadOnly Site As String = Path.Combine(Path.GetDirectoryName(Dir), "Welrarel SpamCenter")
    Shared ReadOnly SiteFile As String = Path.Combine(Site, "config", "spamcenter.config")
    Shared ReadOnly WebFile As String = Path.Combine(Site, "web.config")

    ' The tool finds its files from Assembly.GetEntryAssembly(), which a test domain lacks until
    ' it runs an exe: this one, whose Main does nothing.
    Shared Sub New()
        ' The tool expects the site's config folder to exist.
        IO.Directory.CreateDirectory(Path.GetDirectoryName(SiteFile))
        File.Copy(Path.Combine(Dir, "web.config"), WebFile, True)
        ' The check keeps this from running when the host already has an entry assembly.
        If Reflection.Assembly.GetEntryAssembly() Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(GetType(MainTests).Assembly.Location)
    End Sub

    ''' <summary>
    ''' This is the entry point that ExecuteAssembly needs, and it does nothing.
    ''' </summary>
    Public Shared Sub Main()
    End Sub

    Private Shared Function Open() As AgentConfig.Main
        ' Fresh copies mean every test starts from the same agent and site settings, whatever
        ' earlier tests saved.
        File.Copy(Path.Combine(Dir, "agent.config"), AgentFile, True)
        File.Copy(Path.Combine(Dir, "spamcenter.config"), SiteFile, True)
        Dim f As New AgentConfig.Main()
        ' Show runs the form's Load; a message box raised while loading would be answered and its
        ' caption returned, so the empty result asserts that the form loaded silently.
        Assert.Equal("", Dialogs(Sub() f.Show()))
        Return f
    End Function

    Private Shared Function Find(Of T As Control)(f As Form, name As String) As T
        ' searchAllChildren True reaches controls nested in tabs and group boxes; the first match
        ' is taken, and a missing name throws IndexOutOfRangeException while a wrong type throws
        ' InvalidCastException.
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ' Runs act; each dialog it opens is answered, and their captions are returned.
    Private Shared Function Dialogs(act As Action, Optional answer As DialogResult = DialogResult.Yes) As String
        Dim shown = ""
        ' A Windows Forms timer ticks from the message loop, which keeps running while a modal
        ' dialog blocks act, so the handler can close that dialog from inside it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   ' Setting DialogResult closes the modal form; only one dialog
                                   ' is answered per tick, and each caption is followed by a
                                   ' semicolon, so two dialogs give "A;B;".
                                   If d.Modal Then shown &= d.Text & ";" : d.DialogResult = answer : Exit For
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            ' Disposing stops the timer, so it cannot answer dialogs that later actions open.
            t.Dispose()
        End Try
        Return shown
    End Function

    ' Clicks the button on its tab, as a user does.
    Private Shared Function Click(f As Form, name As String, Optional answer As DialogResult = DialogResult.Yes) As String
        Dim b = Find(Of Button)(f, name)
        Dim p As Control = b
        ' The walk goes up the parents until it reaches a tab page or the form; selecting that
        ' page matters because PerformClick raises Click only when the button can be selected.
        Do Until TypeOf p Is TabPage OrElse p Is f : p = p.Parent : Loop
        If TypeOf p Is TabPage Then Find(Of TabControl)(f, "TabControl1").SelectedTab = DirectCast(p, TabPage)
        Return Dialogs(Sub() b.PerformClick(), answer)
    End Function

    Private Shared Function X(file As String, xpath As String) As String
        Dim d As New Xml.XmlDocument()
        d.Load(file)
        ' The null-conditional gives Nothing when no node matches, which lets the tests assert
        ' that an entry was removed.
        Return d.SelectSingleNode(xpath)?.Value
    End Function

    Private Shared Function Setting(file As String, key As String) As String
        ' Returns the value attribute of the appSettings entry with that key, or Nothing if there
        ' is none.
        Return X(file, "//appSettings/add[@key='" & key & "']/@value")
    End Function

    ' What Trace received while act ran (the tool traces its errors).
    Private Shared Function Traced(act As Action) As String
        ' The listener is attached only while act runs, and it is flushed before reading because
        ' it may buffer what it was given.
        Dim w As New StringWriter(), l As New TextWriterTraceListener(w)
        Trace.Listeners.Add(l)
        act()
        Trace.Listeners.Remove(l)
        l.Flush()
        Return w.ToString()
    End Function

    <Fact>
    Public Sub GeneralLoggingLevelGoesToTheSwitch()
        Dim f = Open()
        Dim level = Find(Of ComboBox)(f, "ComboBox1")
        Assert.Equal("Normal", level.Text)
        ' Choosing the third entry is expected to write 4 as the LoggingLevel switch value.
        level.SelectedIndex = 2
        Click(f, "btnApply")
        Assert.Equal("4", X(AgentFile, "//switches/add[@name='LoggingLevel']/@value"))
        ' Saving the switch must leave the TextLog listener entry in place.
        Assert.NotNull(X(AgentFile, "//trace/listeners/add[@name='TextLog']/@type"))
        f.Close()
    End Sub

    ' The agent beside the tests, run by mono-service as the ServiceController stand-in does.
    <Fact>
    Public Sub GeneralStatusLinkStartsAndStopsTheAgent()
        Dim f = Open()
        Dim status = Find(Of LinkLabel)(f, "ServiceStatus")
        Assert.Equal("Stopped", status.Text)
        ' OnLinkClicked is protected, so it is invoked by reflection with the first link, which
        ' raises LinkClicked as a real click would.
        Dim clicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        clicked.Invoke(status, {New LinkLabelLinkClickedEventArgs(status.Links(0))})
        Assert.Equal("Running", status.Text)
        Threading.Thread.Sleep(2000) ' stopped sooner, mono-service dies before it can remove its lock file
        clicked.Invoke(status, {New LinkLabelLinkClickedEventArgs(status.Links(0))})
        Assert.Equal("Stopped", status.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub DirectoriesAddAtMostFiveAndRemove()
        Dim f = Open()
        Dim box = Find(Of TextBox)(f, "txtNewFolder")
        ' The copied agent.config already lists one directory, the archive folder, so four
        ' additions bring the list to five; the fifth addition is refused with the "Add
        ' directories" dialog.
        For Each d In {"/a", "/b", "/c", "/d"}
            box.Text = d
            Assert.Equal("", Click(f, "btnAdd"))
        Next
        box.Text = "/e"
        Dim list = Find(Of ListBox)(f, "lstDirectories")
        Assert.Equal("Add directories;", Click(f, "btnAdd"))
        list.SelectedItem = "/b"
        Click(f, "btnRemove")
        Click(f, "btnApply")
        ' The directories are saved joined by semicolons in list order, with the removed entry
        ' gone.
        Assert.Equal("archive;/a;/c;/d", Setting(AgentFile, "directories"))
        f.Close()
    End Sub

    ' The mailbox of scripts/pop3-start.sh.
    <Fact>
    Public Sub MailboxIsCheckedAddedWithItsPasswordEncryptedAndRemoved()
        Dim f = Open()
        Find(Of TextBox)(f, "txtPop3Server").Text = "127.0.0.1"
        Find(Of TextBox)(f, "txtPop3Port").Text = "11110"
        Find(Of TextBox)(f, "txtPop3User").Text = "spam@example.test"
        ' A failed check leaves the Add button disabled, and only a successful check with the
        ' right password enables it.
        Find(Of TextBox)(f, "txtPop3Password").Text = "wrong"
        Click(f, "btnCheck")
        Dim add = Find(Of Button)(f, "btnAddMailbox")
        Assert.False(add.Enabled)
        Find(Of TextBox)(f, "txtPop3Password").Text = "SpamPop3"
        Click(f, "btnCheck")
        Assert.True(add.Enabled)
        Click(f, "btnAddMailbox")
        Dim password = X(AgentFile, "//pop3Servers/add[@serverName='127.0.0.1']/@password")
        ' The stored password is not the plain text, but BlowfishSimple with the key the test
        ' gives turns it back into the plain text.
        Assert.NotEqual("SpamPop3", password)
        Assert.Equal("SpamPop3", New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter").Decrypt(password))
        Assert.Equal("spam@example.test", X(AgentFile, "//pop3Servers/add/@accountName"))
        ' The mailbox list shows each entry as server:port.
        Find(Of ListBox)(f, "lstMailboxes").SelectedItem = "127.0.0.1:11110"
        Click(f, "btnRemoveMailbox")
        ' No pop3 entry remains at all, so the copied agent.config starts without mailboxes.
        Assert.Null(X(AgentFile, "//pop3Servers/add/@serverName"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EmailHandlingGoesToAgentAndSite()
        Dim f = Open()
        Find(Of TextBox)(f, "txtPickup").Text = "/srv/pickup"
        Find(Of TextBox)(f, "MaxBadMail").Text = "12"
        Click(f, "btnApply")
        ' The pickup field goes to the agent's resubPickupDir and to the site's PickupDir, and the
        ' bad-mail age goes to the agent only.
        Assert.Equal("/srv/pickup", Setting(AgentFile, "resubPickupDir"))
        Assert.Equal("12", Setting(AgentFile, "badMailMaximumAge"))
        Assert.Equal("/srv/pickup", Setting(SiteFile, "PickupDir"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DatabaseGoesToBothConnectionStringsAndIsChecked()
        Dim f = Open()
        ' The server field is filled at load from the existing connection string.
        Assert.Equal("127.0.0.1,1433", Find(Of TextBox)(f, "txtdbServer").Text)
        Find(Of TextBox)(f, "txtdbName").Text = "spamcenter"
        Click(f, "btnApply")
        ' All three connection strings receive the same text, built from the server, database name
        ' and credential fields.
        Dim expected = "Data Source=127.0.0.1,1433;Initial Catalog=spamcenter;User Id=sa;Password=SpamCenter1"
        Assert.Equal(expected, X(AgentFile, "//connectionStrings/add[@name='Welrarel.SpamCenter.Agent.My.MySettings.SpamCenterDB']/@connectionString"))
        Assert.Equal(expected, X(AgentFile, "//connectionStrings/add[@name='SQLServices']/@connectionString"))
        Assert.Equal(expected, X(WebFile, "//connectionStrings/add[@name='SQLServices']/@connectionString"))
        ' btnCheckDB reports through Trace: a good connection traces no "Error", and a wrong
        ' password does.
        Assert.DoesNotContain("Error", Traced(Sub() Click(f, "btnCheckDB")))
        Find(Of TextBox)(f, "txtdbPassword").Text = "wrong"
        Assert.Contains("Error", Traced(Sub() Click(f, "btnCheckDB")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ActiveDirectoryGoesToAgentAndSite()
        Dim f = Open()
        ' The OU typed while the first option is selected is still saved after switching to the
        ' second option, which is written as ShowADAuth "Choose" to both files.
        Find(Of RadioButton)(f, "rdoAD1").Checked = True
        Find(Of TextBox)(f, "txtDefaultOu").Text = "OU=Mail,DC=example,DC=test"
        Find(Of RadioButton)(f, "rdoAD2").Checked = True
        Click(f, "btnApply")
        For Each file In {AgentFile, SiteFile}
            Assert.Equal("Choose", Setting(file, "ShowADAuth"))
            Assert.Equal("OU=Mail,DC=example,DC=test", Setting(file, "DefaultOu"))
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ConfigurationFilesDecideWhatIsWritten()
        Dim f = Open()
        Dim other = Path.Combine(Site, "config", "other.config")
        File.Copy(SiteFile, other, True)
        ' The location boxes decide where Apply writes: with a missing agent file the agent's
        ' value stays the copied default, the default site file is untouched, and only the chosen
        ' site file gets the new folder.
        Find(Of TextBox)(f, "AgentConfigLocation").Text = Path.Combine(Site, "missing.config")
        Find(Of TextBox)(f, "WebConfigLocation").Text = other
        Find(Of TextBox)(f, "txtPickup").Text = "/srv/other"
        Click(f, "btnApply")
        Assert.Equal("pickup", Setting(AgentFile, "resubPickupDir"))
        Assert.Equal("/tmp/pickup", Setting(SiteFile, "PickupDir"))
        Assert.Equal("/srv/other", Setting(other, "PickupDir"))
        ' a save that fails is shown
        Find(Of CheckBox)(f, "chkUpdateAgent").Checked = True
        Assert.Equal("Error;", Click(f, "btnApply"))
        ' Browse for the web site: its config file
        Dim browser = CType(GetType(AgentConfig.Main).GetProperty("FolderBrowserDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FolderBrowserDialog)
        browser.SelectedPath = Site
        Click(f, "WebBrowse", DialogResult.OK)
        Assert.Equal(SiteFile, Find(Of TextBox)(f, "WebConfigLocation").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AdministratorsAreCreatedAndPutInAndOutOfTheRole()
        ' The test makes sure the role exists before the tool adds the new user to it.
        If Not Roles.RoleExists("SettingsAdmins") Then Roles.CreateRole("SettingsAdmins")
        ' A random name keeps repeated runs from meeting an existing user.
        Dim name = "admin" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.test"
        Dim f = Open()
        Find(Of TextBox)(f, "txtAdmin").Text = name
        Click(f, "btnAddAdmin")
        ' Closing and reopening shows that the admin list is loaded from the role's members, not
        ' only from what the form added.
        f.Close()
        Assert.NotNull(Membership.GetUser(name))
        Assert.Equal(name, Web.Profile.ProfileBase.Create(name)("EmailAddress"))
        Assert.True(Roles.IsUserInRole(name, "SettingsAdmins"))
        f = Open()
        Dim list = Find(Of ListBox)(f, "lstAdmins")
        Assert.Contains(name, list.Items.Cast(Of String))
        list.SelectedItem = name
        Click(f, "btnRemoveAdmin")
        Assert.DoesNotContain(name, list.Items.Cast(Of String))
        Assert.False(Roles.IsUserInRole(name, "SettingsAdmins"))
        f.Close()
        ' The one-argument DeleteUser also deletes the user's related data, such as the profile
        ' and role membership.
        Membership.DeleteUser(name)
    End Sub

    <Fact>
    Public Sub OkSavesAndSetsTheSclValuesCancelSavesNothing()
        Const key = "Software\Microsoft\Exchange\ContentFilter"
        ' ContentFilterState is set to 2 beforehand and must be unchanged after OK, while OK
        ' writes ArchiveSCL as 1.
        Registry.LocalMachine.CreateSubKey(key).SetValue("ContentFilterState", 2)
        Try
            Dim f = Open()
            Find(Of TextBox)(f, "txtPickup").Text = "/srv/ok"
            ' OK's dialog is answered No, and the form still saves and closes.
            Click(f, "btnOK", DialogResult.No)
            Assert.True(f.IsDisposed)
            Assert.Equal("/srv/ok", Setting(AgentFile, "resubPickupDir"))
            Dim k = Registry.LocalMachine.OpenSubKey(key)
            Assert.Equal(1, k.GetValue("ArchiveSCL"))
            Assert.Equal(2, k.GetValue("ContentFilterState"))
            k.Close()
        Finally
            ' Finally removes the key, so the registry is clean even when an assertion fails.
            Registry.LocalMachine.DeleteSubKeyTree(key)
        End Try
        Dim g = Open()
        Find(Of TextBox)(g, "txtPickup").Text = "/srv/cancel"
        Click(g, "btnCancel")
        Assert.True(g.IsDisposed)
        ' Cancel closes the form without saving, so the agent keeps the copied default.
        Assert.Equal("pickup", Setting(AgentFile, "resubPickupDir"))
    End Sub
End Class
