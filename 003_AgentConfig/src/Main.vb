' A settings form for a background agent service and its web front end. On load it reads the
' agent's exe config, found beside this program, into the controls, and marks edits through the
' Dirty property, which also drives the Apply button. OK and Apply call SaveSettings, which writes
' the agent config, the web site's spamcenter.config through ConfigEditor, and the site's
' web.config connection string through WebConfigurationManager. The form also starts and stops the
' service through ServiceController1, manages members of the SettingsAdmins role through the
' ASP.NET Roles and Membership APIs, and edits POP3 mailbox entries in the agent config. Mailbox
' edits are saved straight away rather than through SaveSettings. On load, LoadResources must run
' before LoadSettings, and Dirty is cleared only after every field has been filled.
Imports System.ServiceProcess.ServiceBase
Imports System.ServiceProcess
Imports System.ServiceProcess.TimeoutException
Imports System.ServiceProcess.ServiceControllerStatus
Imports Welrarel.SpamCenter.Common
Imports System.Configuration
Imports System.Web.Configuration
Imports System.Web.Security
Imports System.Web.Security.Roles
Imports System.Web.Security.Membership
Imports System.Web.Profile
Imports System.text.RegularExpressions
Imports Welrarel.Email.Pop3
Imports Welrarel.SpamCenter.Common.Encryption

''' <summary>
''' One form holds all the state: control contents, the Dirty flag, and the service controller whose
''' status appears in the ServiceStatus link label.
''' </summary>
Public Class Main
  ''' <summary>
  ''' Backing field for Dirty. Set it only through the property so that btnApply.Enabled stays in
  ''' step with it.
  ''' </summary>
  Private _dirty As Boolean = False

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' Load order matters. Setting the location text boxes raises their TextChanged handlers, and
  ''' LoadSettings fills many fields that set Dirty, so the flag is cleared last. Any exception from
  ''' loading is shown in a message box, and the fields not yet filled stay at their designer
  ''' values.
  ''' </summary>
  Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Try
        ' ServiceController.Status throws when the named service is not installed, so the inner
        ' Try shows the resource text instead and lets the rest of loading continue.
        Me.ServiceStatus.Text = ServiceController1.Status.ToString
      Catch ex As Exception
        Me.ServiceStatus.Text = My.Resources.ServiceNotFound
      End Try

      ' Both config paths come from this tool's own folder. With the tool at C:\A\B\tool.exe, the
      ' agent file is C:\A\B\Welrarel.SpamCenter.Agent.exe.config and the web file is C:\A\Welrarel
      ' SpamCenter\config\spamcenter.config.
      Dim FilePath As String = System.Reflection.Assembly.GetEntryAssembly().Location
      FilePath = IO.Path.GetDirectoryName(FilePath)
      ' Setting this text raises AgentConfigLocation_TextChanged, which ticks chkUpdateAgent only
      ' when the file exists. The web location below ticks chkUpdateWeb only on Leave, so that box
      ' keeps its designer state at load.
      Me.AgentConfigLocation.Text = IO.Path.Combine(FilePath, "Welrarel.SpamCenter.Agent.exe.config")
      FilePath = IO.Path.GetDirectoryName(FilePath)
      Me.WebConfigLocation.Text = IO.Path.Combine(FilePath, "Welrarel SpamCenter", "config", "spamcenter.config")

      ' LoadSettings picks the logging level by setting ComboBox1.Text to one of the resource
      ' strings, so the items must already hold those strings.
      LoadResources()
      LoadSettings()
      ' Apply starts disabled. This line is skipped if loading throws, leaving whatever the
      ' earlier TextChanged handlers set.
      Me.Dirty = False
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub

  ''' <summary>
  ''' Setting Dirty also enables or disables btnApply, so Apply can only be clicked while there are
  ''' unsaved edits.
  ''' </summary>
  Public Property Dirty() As Boolean
    Get
      Return _dirty
    End Get
    Set(ByVal Value As Boolean)
      _dirty = Value
      Me.btnApply.Enabled = Value
    End Set
  End Property

  ''' <summary>
  ''' Steps run in order: save, set the registry values, then offer a restart only if the service is
  ''' Running and Dirty is still True. SaveSettings does not clear Dirty, so an edited form always
  ''' reaches the prompt. The Finally block closes the form on every path, including when a wait
  ''' times out.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      ' SaveSettings shows its own errors, so the restart prompt and the close still happen
      ' after a failed save.
      Me.SaveSettings()
      Me.SetSCL()
      ' WaitForStatus throws System.ServiceProcess.TimeoutException if the state is not reached
      ' within these 30 seconds. The Catch below only traces it, and the form still closes.
      Dim timeout As New TimeSpan(0, 0, 30)
      If Me.ServiceController1.Status = ServiceProcess.ServiceControllerStatus.Running Then
        'Ask to restart service
        If Me.Dirty Then
          Dim res As DialogResult = MessageBox.Show("Do you want to stop and restart the service so that your new settings will take take effect?", "Restart Service", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
          If res = Windows.Forms.DialogResult.Yes Then
            Me.ServiceController1.Stop()
            ' This shows the state right after Stop returns, typically StopPending, before the
            ' wait finishes.
            Me.ServiceStatus.Text = Me.ServiceController1.Status.ToString
            Me.ServiceController1.WaitForStatus(ServiceControllerStatus.Stopped, timeout)
            Me.ServiceController1.Start()
            Me.ServiceStatus.Text = Me.ServiceController1.Status.ToString
            Me.ServiceController1.WaitForStatus(ServiceControllerStatus.Running, timeout)
            Me.ServiceStatus.Text = Me.ServiceController1.Status.ToString
          End If
        End If
        ' Dirty is cleared only inside the Running branch. When the service is stopped it stays
        ' set, but the form closes regardless.
        Me.Dirty = False
      End If
    Catch ex As Exception
      Trace.WriteLine("Error " & ex.Message)
    Finally
      Me.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Captions come from resources. ComboBox1 is given exactly three items, Low, Normal and High,
  ''' which SaveSettings and LoadSettings map to switch values 1, 3 and 4 by comparing text.
  ''' </summary>
  Private Sub LoadResources()
    Me.Label9.Text = My.Resources.LoggingLevel
    Me.Label10.Text = My.Resources.AgentStatus
    Me.btnBrowse.Text = My.Resources.Browse
    Me.btnRemove.Text = My.Resources.Remove
    Me.btnAdd.Text = My.Resources.Add
    Me.Label8.Text = My.Resources.days
    Me.Label6.Text = My.Resources.AutodeleteBadmail
    Me.btnPickupBrowse.Text = My.Resources.Browse
    Me.Label11.Text = My.Resources.ChooseExchangePickup
    Me.GroupBox1.Text = My.Resources.EditDatabase
    Me.Label5.Text = My.Resources.Password & ":"
    Me.btnCheckDB.Text = My.Resources.CheckSettings
    Me.Label4.Text = My.Resources.User & ":"
    Me.Label3.Text = My.Resources.Database & ":"
    Me.Label2.Text = My.Resources.Server & ":"
    Me.GroupBox2.Text = My.Resources.ADOptions
    Me.Label7.Text = My.Resources.DefaultOU
    Me.WebBrowse.Text = My.Resources.Browse
    Me.agentBrowse.Text = My.Resources.Browse
    Me.btnOK.Text = My.Resources.OK
    Me.btnCancel.Text = My.Resources.Cancel
    Me.btnApply.Text = My.Resources.Apply
    Me.Text = My.Resources.AppTitle
    Me.GroupBox3.Text = My.Resources.ManageSettingsAdmins
    Me.btnAddAdmin.Text = My.Resources.Add
    Me.btnRemoveAdmin.Text = My.Resources.Remove
    Me.ComboBox1.Items.Clear()
    Me.ComboBox1.Items.AddRange(New Object() {My.Resources.Low, My.Resources.Normal, My.Resources.High})
  End Sub

  ''' <summary>
  ''' The agent file is written only when chkUpdateAgent is ticked, and the web files only when
  ''' chkUpdateWeb is ticked. Any exception, such as a key Item returns as Nothing, stops the
  ''' remaining writes; it is traced and shown to the user.
  ''' </summary>
  Public Sub SaveSettings()
    Try
      ' An agent file missing at AgentConfigLocation aborts the whole save before anything is
      ' written, including the web part. The file actually opened below is the one beside this
      ' executable.
      If Me.chkUpdateAgent.Checked Then
        If Not System.IO.File.Exists(Me.AgentConfigLocation.Text) Then
          Throw New System.Exception("Configuration file not found")
        End If
      End If

      If chkUpdateAgent.Checked Then
        'Save agent's settings

        'First create a new configuration file
        'The problem that I've faced while editing the configuration file is that .net
        'is caching the configuration file and is not reloading it for all changes
        'that are happing on sub-folders of the current application. This is the only
        'code so far that does not cause and exception leak in the CLR.
        Dim configFile As New ExeConfigurationFileMap()
        configFile.ExeConfigFilename = IO.Path.Combine(My.Application.Info.DirectoryPath, _
                                        "Welrarel.SpamCenter.Agent.exe.config")
        'Note that there are other overloads that open custom configuration files
        'with ConfigurationManager.OpenMappedExeConfiguration(..)
        Dim config As System.Configuration.Configuration = _
           ConfigurationManager.OpenMappedExeConfiguration(configFile, ConfigurationUserLevel.None)

        'The connection string in the configuration file looks like this:
        '<connectionStrings>
        '  <add name="SpamCenterDB"
        '     connectionString="Data Source=127.0.0.1;Initial Catalog=SpamCenter;User Id=spamcenter;Password="

        Dim connStr As String() = {Me.txtdbServer.Text, Me.txtdbName.Text, Me.txtdbUser.Text, Me.txtdbPassword.Text}
        ' The array fills {0} to {3} in order. For example, server db1, database SC, user sc and
        ' password x produce "Data Source=db1;Initial Catalog=SC;User Id=sc;Password=x". The field
        ' values are inserted exactly as typed.
        config.ConnectionStrings.ConnectionStrings.Item("Welrarel.SpamCenter.Agent.My.MySettings.SpamCenterDB").ConnectionString = _
          String.Format("Data Source={0};Initial Catalog={1};User Id={2};Password={3}", connStr)
        ' The agent's data adapters read SQLServices.
        config.ConnectionStrings.ConnectionStrings.Item("SQLServices").ConnectionString = _
          config.ConnectionStrings.ConnectionStrings.Item("Welrarel.SpamCenter.Agent.My.MySettings.SpamCenterDB").ConnectionString

        'Pickup folder, badmail maximum age
        config.AppSettings.Settings.Item("resubPickupDir").Value = Me.txtPickup.Text
        ' The text is stored as typed, with no numeric check.
        config.AppSettings.Settings.Item("badMailMaximumAge").Value = Me.MaxBadMail.Text

        'Default OU
        config.AppSettings.Settings.Item("DefaultOu").Value = Me.txtDefaultOu.Text

        'showAuth
        If Me.rdoAD1.Checked = True Then
          ' Each radio button writes its own word. If none is checked, ShowADAuth keeps the value
          ' it was loaded with.
          config.AppSettings.Settings.Item("ShowADAuth").Value = "Always"
        End If

        If Me.rdoAD2.Checked = True Then
          config.AppSettings.Settings.Item("ShowADAuth").Value = "Choose"
        End If

        If Me.rdoAD3.Checked = True Then
          config.AppSettings.Settings.Item("ShowADAuth").Value = "Never"
        End If

        'Exchange folders
        Dim strTemp As New System.Text.StringBuilder
        ' Folders are joined with ";" and the trailing separator is removed. For example, items
        ' C:\a and C:\b build "C:\a;C:\b;", which becomes "C:\a;C:\b". With an empty list the key
        ' is not touched, so removing every folder leaves the old value in the file.
        If Me.lstDirectories.Items.Count > 0 Then
          Dim I As Int16
          For I = 0 To Me.lstDirectories.Items.Count - 1
            strTemp.Append(Me.lstDirectories.Items.Item(I))
            strTemp.Append(";")
          Next
          strTemp.Remove(strTemp.Length - 1, 1)
          config.AppSettings.Settings.Item("directories").Value = strTemp.ToString
        End If

        'Log event level
        Dim loggingLevel As Integer

        '<configSections>
        '   <section name="system.diagnostics" type="System.Diagnostics.SystemDiagnosticsSection, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089, processorArchitecture=MSIL" />
        '</configSections>
        '  <system.diagnostics>
        '    <switches>
        '      <!--  Logging levels
        '            Levels Defined in SourceSwitch Enumeration
        '            ActivityTracing = 1
        '            Verbose = 2
        '            Warning = 4
        '            All = 8        
        '       -->
        '      <!-- Warning level is the default for production -->
        '      <add name="LoggingLevel" value="1"/>
        '    </switches>
        '  </system.diagnostics>

        Dim mySection As System.Configuration.ConfigurationSection = config.GetSection("system.diagnostics")
        ' The combo text is compared with the resource strings, giving Low as 1, Normal as 3 and
        ' High as 4. Text matching none of them leaves loggingLevel at 0, and 0 is what gets
        ' written.
        Select Case Me.ComboBox1.Text
          Case My.Resources.Low
            loggingLevel = "1"
          Case My.Resources.Normal
            loggingLevel = "3"
          Case My.Resources.High
            loggingLevel = "4"
        End Select
        ' The switches collection is reached through the section's ElementInformation property bag
        ' rather than a typed section class, because GetSection returns only a base
        ' ConfigurationSection here. A missing system.diagnostics section makes mySection Nothing,
        ' and the exception lands in the Catch.
        Dim switches As System.Configuration.ConfigurationElementCollection = _
          CType(mySection.ElementInformation.Properties.Item("switches").Value, _
       System.Configuration.ConfigurationElementCollection)
        For Each configEl As System.Configuration.ConfigurationElement In switches
          ' Only the switch named LoggingLevel is changed. Other switches are saved unchanged.
          If configEl.ElementInformation.Properties.Item("name").Value = "LoggingLevel" Then
            configEl.ElementInformation.Properties.Item("value").Value = loggingLevel
          End If
        Next

        'Save the configuration file.
        ' Mono drops a loaded system.diagnostics section unless it saves in Full mode.
        config.Save(System.Configuration.ConfigurationSaveMode.Full, True)
      End If

      ' This branch runs whether or not the agent branch ran.
      If Me.chkUpdateWeb.Checked Then

        'Save web settings
        'First the config file
        If System.IO.File.Exists(Me.WebConfigLocation.Text) Then
          Dim myConfig As New ConfigEditor(Me.WebConfigLocation.Text)
          ' The same pickup folder goes to PickupDir here and to resubPickupDir in the agent file.
          myConfig.Item("PickupDir").Value = Me.txtPickup.Text
          myConfig.Item("DefaultOu").Value = Me.txtDefaultOu.Text
          If Me.rdoAD1.Checked = True Then
            myConfig.Item("ShowADAuth").Value = "Always"
          End If
          If Me.rdoAD2.Checked = True Then
            myConfig.Item("ShowADAuth").Value = "Choose"
          End If
          If Me.rdoAD3.Checked = True Then
            myConfig.Item("ShowADAuth").Value = "Never"
          End If
          myConfig.Save()

        End If

        'Then web.config contained databases info
        ' Outside a web host Mono opens this program's own config for any virtual path, so the tool
        ' acts as the host of /spamcenter: the site folder above config/spamcenter.config.
        AppDomain.CurrentDomain.SetData(".:!MonoAspNetHostedApp!:.", "yes")
        AppDomain.CurrentDomain.SetData(".appVPath", "/spamcenter")
        ' The site root is two folders above the file. For example,
        ' C:\Site\config\spamcenter.config gives C:\Site.
        AppDomain.CurrentDomain.SetData(".appPath", IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Me.WebConfigLocation.Text)))
        Dim wconfig As System.Configuration.Configuration = _
        WebConfigurationManager.OpenWebConfiguration("/spamcenter")
        ' With no web.config the Sub ends quietly. By then the agent file and spamcenter.config
        ' may already have been saved.
        If Not wconfig.HasFile Then
          Exit Sub
        End If
        Dim connStr As String() = {Me.txtdbServer.Text, Me.txtdbName.Text, Me.txtdbUser.Text, Me.txtdbPassword.Text}
        ' Only SQLServices is set in the web config, using the same format string as the agent
        ' file. Saving in Modified mode writes only changed settings.
        wconfig.ConnectionStrings.ConnectionStrings.Item("SQLServices").ConnectionString = _
        String.Format("Data Source={0};Initial Catalog={1};User Id={2};Password={3}", connStr)
        'Save the configuration file.
        wconfig.Save(ConfigurationSaveMode.Modified, False)
      End If
    Catch ex As Exception
      Trace.WriteLine("Error " & ex.Message)
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try

  End Sub

  ''' <summary>
  ''' Entries are appended without clearing lstAdmins, so calling this twice would list each admin
  ''' twice. The role data comes from whatever role provider this program's own config sets up.
  ''' </summary>
  Private Sub PopulateAdmins()
    Dim settingsAdmins() As String = System.Web.Security.Roles.GetUsersInRole("SettingsAdmins")
    If settingsAdmins.Length > 0 Then
      Dim admin As String
      For Each admin In settingsAdmins
        Me.lstAdmins.Items.Add(admin)
      Next
    End If
  End Sub

  ''' <summary>
  ''' Turns both values on under the HKLM key: each is set to 1 only when it reads as 0. A missing
  ''' value comes back as Nothing and CInt(Nothing) is 0, so it is created as 1. A value such as 2
  ''' is left alone. All failures are swallowed so the OK button carries on.
  ''' </summary>
  Private Sub SetSCL()
    Dim skey As Microsoft.Win32.RegistryKey = Nothing
    Try
      'Create the Archive SCL bypass value
      skey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Exchange\ContentFilter", True)

      'Right now, Exchange 2007 does not have this key
      If skey Is Nothing Then
        ' When the key is absent nothing is created or written.
        Exit Sub
      End If

      'There is no need to create the key, but set the value to 1
      Dim i As Integer = CInt(skey.GetValue("ArchiveSCL"))
      If i = 0 Then
        skey.SetValue("ArchiveSCL", 1)
      End If

      i = CInt(skey.GetValue("ContentFilterState"))
      If i = 0 Then
        skey.SetValue("ContentFilterState", 1)
      End If

    Catch securityEx As System.Security.SecurityException
      'Skip the exception
    Catch ex As Exception
      'Skip all other exceptions
    Finally
      ' The handle is closed on every path. After the early Exit Sub, skey is Nothing and this
      ' check skips the Close.
      If skey IsNot Nothing Then
        skey.Close()
      End If
    End Try
 
  End Sub

  ''' <summary>
  ''' Reads the agent file beside this executable in this order: admins, mailboxes, app settings,
  ''' logging level, database fields. A missing key makes Item return Nothing, and the resulting
  ''' exception reaches Main_Load's Catch, leaving the later fields unfilled.
  ''' </summary>
  Private Sub LoadSettings()
    Me.PopulateAdmins()

    'Get the configuration file.
    ' We still use ConfigurationManager since the AppSettings work fine with that class
    Dim configFile As New ExeConfigurationFileMap()
    configFile.ExeConfigFilename = IO.Path.Combine(My.Application.Info.DirectoryPath, _
                                    "Welrarel.SpamCenter.Agent.exe.config")
    'Note that there are other overloads that open custom configuration files
    'with ConfigurationManager.OpenMappedExeConfiguration(..)
    Dim config As System.Configuration.Configuration = _
       ConfigurationManager.OpenMappedExeConfiguration(configFile, ConfigurationUserLevel.None)

    'Load the Pop3 servers collection
    'Cast to proper type
    Dim pop3Servers As Welrarel.SpamCenter.Common.Pop3ServersConfigSection = DirectCast(config.GetSection("pop3Servers"), Welrarel.SpamCenter.Common.Pop3ServersConfigSection)

    Dim server As ServerElement = Nothing
    Dim serverItem As ServerElement

    'Iterate over the ServerItems Collection
    For Each serverItem In pop3Servers.ServerItems
      ' Entries read "name:port", for example "mail1:995". btnRemoveMailbox_Click relies on this
      ' format and cuts the name at the first colon.
      Me.lstMailboxes.Items.Add(serverItem.ServerName & ":" & serverItem.Port)
    Next

    Me.txtPickup.Text = config.AppSettings.Settings.Item("resubPickupDir").Value
    Me.MaxBadMail.Text = config.AppSettings.Settings.Item("badMailMaximumAge").Value
    ' timedcheck is multiplied by 6000 ms. For example, 10 gives 60000 ms, so Timer1 ticks once a
    ' minute. A value of 0 gives Interval 0, which Timer rejects with an exception.
    Me.Timer1.Interval = CType(config.AppSettings.Settings.Item("timedcheck").Value, Int32) * 6000
    ' ToLower makes the match case-insensitive. Any other word leaves every radio button in its
    ' designer state.
    Select Case config.AppSettings.Settings.Item("ShowADAuth").Value.ToLower
      Case "always"
        Me.rdoAD1.Checked = True
      Case "choose"
        Me.rdoAD2.Checked = True
      Case "never"
        Me.rdoAD3.Checked = True
    End Select
    Me.txtDefaultOu.Text = config.AppSettings.Settings.Item("DefaultOu").Value
    ' Empty pieces are skipped by the check below, so "C:\a;;C:\b;" yields two folders.
    Dim directories() As String = config.AppSettings.Settings.Item("directories").Value.Split(";")
    Dim i As Int16
    For i = 0 To directories.GetUpperBound(0)
      If directories(i) <> "" Then Me.lstDirectories.Items.Add(directories(i))
    Next

    'Logging section
    '<configSections>
    '   <section name="system.diagnostics" type="System.Diagnostics.SystemDiagnosticsSection, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089, processorArchitecture=MSIL" />
    '</configSections>
    '  <system.diagnostics>
    '    <switches>
    '      <!--  Logging levels
    '            Levels Defined in SourceSwitch Enumeration
    '            ActivityTracing = 1
    '            Verbose = 2
    '            Warning = 4
    '            All = 8        
    '       -->
    '      <!-- Warning level is the default for production -->
    '      <add name="LoggingLevel" value="1"/>
    '    </switches>
    '  </system.diagnostics>

    Dim mySection As System.Configuration.ConfigurationSection = config.GetSection("system.diagnostics")
    Dim switches As System.Configuration.ConfigurationElementCollection = _
      CType(mySection.ElementInformation.Properties.Item("switches").Value, _
         System.Configuration.ConfigurationElementCollection)

    For Each configEl As System.Configuration.ConfigurationElement In switches
      If configEl.ElementInformation.Properties.Item("name").Value = "LoggingLevel" Then
        ' Only 1, 3 and 4 map to a combo entry. Any other stored level leaves ComboBox1's text
        ' unchanged.
        Select Case CType(configEl.ElementInformation.Properties.Item("value").Value, Integer)
          Case 1 : Me.ComboBox1.Text = My.Resources.Low
          Case 3 : Me.ComboBox1.Text = My.Resources.Normal
          Case 4 : Me.ComboBox1.Text = My.Resources.High
        End Select
      End If
    Next

    'Get database settings
    Dim connectionString As String
    connectionString = config.ConnectionStrings.ConnectionStrings.Item("Welrarel.SpamCenter.Agent.My.MySettings.SpamCenterDB").ConnectionString
    ' Each piece is expected as "Key=Value", and a trailing ";" yields an empty last piece that
    ' matches nothing.
    Dim ConnectionElements() As String = connectionString.Split(";")
    '<connectionStrings>
    '  <add name="SpamCenterDB" 
    'connectionString="Data Source=127.0.0.1;Initial Catalog=SpamCenter;User Id=spamcenter;Password=sEcReT;"
    'providerName="System.Data.SqlClient" />
    '</connectionStrings>
    Dim item As String
    For Each item In ConnectionElements
      ' IgnoreCase lets "data source=db1" match too. The value is everything after the first "=",
      ' trimmed, so " Data Source= db1 " gives "db1". The ElseIf order decides which field a piece
      ' fills.
      If System.Text.RegularExpressions.Regex.IsMatch(item, "Data Source=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
        Me.txtdbServer.Text = item.Substring(item.IndexOf("=") + 1).Trim
      ElseIf System.Text.RegularExpressions.Regex.IsMatch(item, "Initial Catalog=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
        Me.txtdbName.Text = item.Substring(item.IndexOf("=") + 1).Trim
      ElseIf System.Text.RegularExpressions.Regex.IsMatch(item, "User Id=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
        Me.txtdbUser.Text = item.Substring(item.IndexOf("=") + 1).Trim
      ElseIf System.Text.RegularExpressions.Regex.IsMatch(item, "Password=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
        Me.txtdbPassword.Text = item.Substring(item.IndexOf("=") + 1).Trim
      End If
    Next

    ' Filling the text boxes above fired their TextChanged handlers, so the flag is cleared here
    ' once loading is done.
    Me.Dirty = False
  End Sub

  Private Sub lstDirectories_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.btnRemove.Enabled = True
  End Sub

  Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
    Me.SaveSettings()
  End Sub

  Private Sub btnCheckDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  Private Sub btnRemove_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.lstDirectories.Items.Remove(Me.lstDirectories.SelectedItem)
  End Sub

  ''' <summary>
  ''' Only warns. The caller goes on to start the service whether or not folders are configured.
  ''' </summary>
  Private Sub PreStartCheck()
    'This function checks that the minimal elements of the SpamCenter agent's configurations are present before
    'allowing the service to start
    If Me.lstDirectories.Items.Count = 0 Then
      MsgBox(My.Resources.AddDirectoriesBeforeStart, MsgBoxStyle.Critical, My.Resources.ServicePreStart)
    End If

  End Sub


  ''' <summary>
  ''' Builds a SqlClient string with quoted values. For example, server db1, user sc, password x and
  ''' database SC give "server='db1';user id='sc'; password='x'; Database='SC'".
  ''' </summary>
  Private Sub btnCheckDB_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDB.Click
    'Check database connection and show a messagebox with the result
    Dim sb As New System.Text.StringBuilder
    Dim conn As System.Data.SqlClient.SqlConnection = Nothing

    sb.Append("server='")
    sb.Append(Me.txtdbServer.Text)
    sb.Append("';user id='")
    sb.Append(Me.txtdbUser.Text)
    sb.Append("'; password='")
    sb.Append(Me.txtdbPassword.Text)
    sb.Append("'; Database='")

    If Me.txtdbPassword.TextLength > 0 Then
      'Password already there
      sb.Append(Me.txtdbName.Text)
    Else
      Dim ConfigFilePath As String = System.Reflection.Assembly.GetEntryAssembly().Location
      ConfigFilePath = IO.Path.GetDirectoryName(ConfigFilePath)
      Dim ConfigFile As String = IO.Path.Combine(ConfigFilePath, "Welrarel.SpamCenter.Agent.exe.config")
      Try
        If System.IO.File.Exists(ConfigFile) Then
          Dim info As New ConfigEditor(ConfigFile)
          sb.Append(info.Item("dbpass").Value)
        End If
      Catch ex As Exception
      End Try

    End If

    sb.Append("'")

    Try
      ' The success message appears only if Open returns. The connection is disposed in Finally on
      ' both outcomes, and a failure shows the exception text.
      conn = New System.Data.SqlClient.SqlConnection(sb.ToString)
      conn.Open()
      MsgBox("Connection successful", MsgBoxStyle.Information, "Database connection")
    Catch ex As Exception
      MsgBox("Connection failed: " & ex.Message, MsgBoxStyle.Critical, "Database connection")
      Trace.WriteLine("Error " & ex.Message)
    Finally
      If Not conn Is Nothing Then
        conn.Dispose()
      End If
    End Try
  End Sub

  ''' <summary>
  ''' Toggles the service: Running is stopped, and any other state is started after the folder
  ''' warning. Dirty is cleared first. Errors, including a wait timing out after 30 seconds, are
  ''' only traced and the label keeps its last text.
  ''' </summary>
  Private Sub ServiceStatus_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ServiceStatus.LinkClicked
    'Start or stop the agent's service
    Dim timeout As New TimeSpan(0, 0, 30)
    Me.Dirty = False
    Try
      If ServiceController1.Status = ServiceControllerStatus.Running Then
        ServiceController1.Stop()
        Me.ServiceStatus.Text = ServiceController1.Status.ToString
        ServiceController1.WaitForStatus(ServiceControllerStatus.Stopped, timeout)
      Else
        PreStartCheck()
        ServiceController1.Start()
        Me.ServiceStatus.Text = ServiceController1.Status.ToString
        ServiceController1.WaitForStatus(ServiceControllerStatus.Running, timeout)
      End If
      Me.ServiceStatus.Text = ServiceController1.Status.ToString
    Catch ex As Exception
      'ServiceController exists but an error occurred
      Trace.WriteLine("Error " & ex.Message)
    End Try
  End Sub


    ''' <summary>
    ''' Filling txtNewFolder raises both of its TextChanged handlers, which enable btnAdd and set
    ''' Dirty.
    ''' </summary>
    Private Sub btnBrowse_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
      Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog
      If result = Windows.Forms.DialogResult.OK Then
        Me.txtNewFolder.Text = Me.FolderBrowserDialog1.SelectedPath
      End If
  End Sub

  ''' <summary>
  ''' The list is capped at five folders here. The text is added as typed, so blank or repeated
  ''' entries are accepted. Clearing the box afterwards raises TextChanged, which sets Dirty.
  ''' </summary>
  Private Sub btnAdd_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    If Me.lstDirectories.Items.Count >= 5 Then
      Dim result As DialogResult = MessageBox.Show(My.Resources.MaxDirectories, My.Resources.AddDirectories, MessageBoxButtons.OK, MessageBoxIcon.Error)
    Else
      Me.lstDirectories.Items.Add(Me.txtNewFolder.Text)
      Me.txtNewFolder.Text = ""
    End If
  End Sub

  Private Sub btnRemove_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
    Me.lstDirectories.Items.Remove(Me.lstDirectories.SelectedItem)
    Me.Dirty = True
  End Sub

  ''' <summary>
  ''' txtNewFolder.TextChanged has two handlers: this one enables btnAdd, and
  ''' txtNewFolder_TextChanged sets Dirty. Both run on each change.
  ''' </summary>
  Private Sub txtNewFolder_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewFolder.TextChanged
    Me.btnAdd.Enabled = True
  End Sub

  Private Sub lstDirectories_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDirectories.SelectedIndexChanged
    Me.btnRemove.Enabled = True
  End Sub

  Private Sub btnPickupBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickupBrowse.Click
    Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog
    If result = Windows.Forms.DialogResult.OK Then
      Me.txtPickup.Text = Me.FolderBrowserDialog1.SelectedPath
    End If
  End Sub

  Private Sub txtDefaultDomain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultOu.TextChanged
    Me.Dirty = True
  End Sub


  Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    Me.Dirty = True
  End Sub


  Private Sub txtNewFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewFolder.TextChanged
    Me.Dirty = True
  End Sub

  Private Sub txtPickup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPickup.TextChanged
    Me.Dirty = True
  End Sub


  Private Sub txtdbServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Dirty = True
  End Sub

  Private Sub txtdbName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Dirty = True
  End Sub

  Private Sub txtdbUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Dirty = True
  End Sub

  Private Sub txtdbPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Dirty = True
  End Sub


    ''' <summary>
    ''' The picked folder gets the fixed agent file name appended. The TextChanged handler then
    ''' ticks or unticks chkUpdateAgent depending on whether that file exists.
    ''' </summary>
    Private Sub agentBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles agentBrowse.Click
      Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog
      If result = Windows.Forms.DialogResult.OK Then
        Me.AgentConfigLocation.Text = IO.Path.Combine(Me.FolderBrowserDialog1.SelectedPath, _
        "Welrarel.SpamCenter.Agent.exe.config")
      End If
    End Sub

    ''' <summary>
    ''' Expects the site folder and appends config\spamcenter.config. chkUpdateWeb changes only when
    ''' the text box loses focus, not from this.
    ''' </summary>
    Private Sub WebBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowse.Click
      Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog
      If result = Windows.Forms.DialogResult.OK Then
        Me.WebConfigLocation.Text = IO.Path.Combine(Me.FolderBrowserDialog1.SelectedPath, _
        "config", "spamcenter.config")
      End If
    End Sub

    ''' <summary>
    ''' The location box and browse button are usable only while their update box is ticked.
    ''' </summary>
    Private Sub chkUpdateAgent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdateAgent.CheckedChanged
      Me.agentBrowse.Enabled = Me.chkUpdateAgent.Checked
      Me.AgentConfigLocation.Enabled = Me.chkUpdateAgent.Checked
    End Sub

    Private Sub chkUpdateWeb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdateWeb.CheckedChanged
      Me.WebConfigLocation.Enabled = Me.chkUpdateWeb.Checked
      Me.WebBrowse.Enabled = Me.chkUpdateWeb.Checked
    End Sub

    ''' <summary>
    ''' Existence is checked on every change, so typing a path that does not exist unticks
    ''' chkUpdateAgent and SaveSettings then skips the agent file.
    ''' </summary>
    Private Sub AgentConfigLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentConfigLocation.TextChanged
      Me.Dirty = True
      If System.IO.File.Exists(Me.AgentConfigLocation.Text) Then
        Me.chkUpdateAgent.Checked = True
      Else
        Me.chkUpdateAgent.Checked = False
      End If
    End Sub

    ''' <summary>
    ''' chkUpdateWeb follows file existence, but only when focus leaves the box.
    ''' </summary>
    Private Sub WebConfigLocation_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebConfigLocation.Leave
      If System.IO.File.Exists(Me.WebConfigLocation.Text) Then
        Me.chkUpdateWeb.Checked = True
      Else
        Me.chkUpdateWeb.Checked = False
      End If
    End Sub
    Private Sub WebConfigLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebConfigLocation.TextChanged
      Me.Dirty = True
    End Sub

    Private Sub txtdbServer_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdbServer.TextChanged
      Me.Dirty = True
    End Sub

    Private Sub txtdbName_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdbName.TextChanged
      Me.Dirty = True
    End Sub

    Private Sub txtdbUser_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdbUser.TextChanged
      Me.Dirty = True
    End Sub

    Private Sub txtdbPassword_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdbPassword.TextChanged
      Me.Dirty = True
    End Sub

    Private Sub rdoAD2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAD2.CheckedChanged
      Me.txtDefaultOu.Enabled = Not Me.rdoAD2.Checked
    End Sub

    Private Sub rdoAD3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAD3.CheckedChanged
      Me.txtDefaultOu.Enabled = Not Me.rdoAD3.Checked
    End Sub

  ''' <summary>
  ''' txtDefaultOu is editable only while rdoAD1 (Always) is checked. Checking any radio button also
  ''' unchecks another, so both handlers run and agree on the final state.
  ''' </summary>
  Private Sub rdoAD1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAD1.CheckedChanged
    Me.txtDefaultOu.Enabled = Me.rdoAD1.Checked
  End Sub


  ''' <summary>
  ''' Needs non-empty text containing "@". The name is lowercased for the role calls and the list.
  ''' An address already in the role is not added to the role again, but it is still added to the
  ''' list again. Membership exceptions are not caught here.
  ''' </summary>
  Private Sub btnAddAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAdmin.Click
    If Me.txtAdmin.Text.Length > 0 And Me.txtAdmin.Text.IndexOf("@") > -1 Then
      Dim userID As Guid = Me.GetUserID(Me.txtAdmin.Text)
      If Not System.Web.Security.Roles.IsUserInRole(Me.txtAdmin.Text.ToLower, "SettingsAdmins") Then
        System.Web.Security.Roles.AddUserToRole(Me.txtAdmin.Text.ToLower, "SettingsAdmins")
      End If
      Me.lstAdmins.Items.Add(Me.txtAdmin.Text.ToLower)
      Me.txtAdmin.Text = ""
    End If

  End Sub

  ''' <summary>
  ''' Looks the address up as a user name. If there is no such user, it creates one with the address
  ''' as both name and email, and a password generated to the provider's minimum length and
  ''' non-alphanumeric count, then saves a profile whose EmailAddress is the lowercased address. A
  ''' null ProviderUserKey returns Nothing, which becomes Guid.Empty.
  ''' </summary>
  Friend Function GetUserID(ByVal userEmail As String) As System.Guid
    Dim user As MembershipUser = System.Web.Security.Membership.GetUser(userEmail)

    Dim prof As ProfileBase

    If user Is Nothing Then
      user = System.Web.Security.Membership.CreateUser(userEmail, System.Web.Security.Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters), userEmail)
      prof = New ProfileBase
      prof = ProfileBase.Create(userEmail)
      prof("EmailAddress") = userEmail.ToLower
      prof.Save()
    End If
    Dim userID As Object = user.ProviderUserKey
    If userID Is Nothing Then
      Return Nothing
    Else
      Return CType(userID, System.Guid)
    End If
  End Function

  ''' <summary>
  ''' The role is changed before the list, so if RemoveUserFromRole throws, the entry stays listed.
  ''' </summary>
  Private Sub btnRemoveAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAdmin.Click
    If Not Me.lstAdmins.SelectedItem Is Nothing Then
      Dim result As DialogResult = MessageBox.Show(My.Resources.RemoveUser, My.Resources.Confirm, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If result = Windows.Forms.DialogResult.Yes Then
        System.Web.Security.Roles.RemoveUserFromRole(Me.lstAdmins.SelectedItem, "SettingsAdmins")
        Me.lstAdmins.Items.RemoveAt(Me.lstAdmins.SelectedIndex)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Refreshes the status label at the interval LoadSettings derived from timedcheck. Errors are
  ''' traced and the label keeps its old text.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    Try
      Me.ServiceStatus.Text = ServiceController1.Status.ToString
    Catch ex As Exception
      Trace.WriteLine("Error " & ex.Message)
    End Try
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Connects and disconnects once to test the settings. btnAddMailbox is enabled here only when
  ''' that succeeds. A non-numeric port makes CInt throw, which is reported as a failed connection.
  ''' </summary>
  Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
    Try
      Dim client As New Pop3MailClient(Me.txtPop3Server.Text, CInt(Me.txtPop3Port.Text), Me.chkUsePop3Ssl.Checked, Me.txtPop3User.Text, Me.txtPop3Password.Text)
      client.Connect()
      client.Disconnect()
      Me.btnAddMailbox.Enabled = True
      MsgBox("Connection successful", MsgBoxStyle.Information, "Mailbox connection")
    Catch ex As Exception
      MsgBox("Connection failed: " & ex.Message, MsgBoxStyle.Exclamation, "Mailbox connection")
    End Try

  End Sub

  ''' <summary>
  ''' Ticking or unticking SSL replaces whatever port was typed with the standard POP3 port, 995
  ''' with SSL or 110 without.
  ''' </summary>
  Private Sub chkUsePop3Ssl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsePop3Ssl.CheckedChanged
    If Me.chkUsePop3Ssl.Checked Then
      Me.txtPop3Port.Text = 995
    Else
      Me.txtPop3Port.Text = 110
    End If
  End Sub

  ''' <summary>
  ''' Writes the pop3Servers section immediately, whatever chkUpdateAgent is set to. The lowercased
  ''' server name is the key. The password is stored as the value be.Encrypt returns, not as typed.
  ''' </summary>
  Private Sub btnAddMailbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMailbox.Click
    ' POP3 linking logic
    'Get the configuration file.
    Dim configFile As New ExeConfigurationFileMap()
    configFile.ExeConfigFilename = IO.Path.Combine(My.Application.Info.DirectoryPath, _
                                    "Welrarel.SpamCenter.Agent.exe.config")
    'Note that there are other overloads that open custom configuration files
    'with ConfigurationManager.OpenMappedExeConfiguration(..)
    Dim config As System.Configuration.Configuration = _
       ConfigurationManager.OpenMappedExeConfiguration(configFile, ConfigurationUserLevel.None)

    'Load the Pop3 servers collection
    'Cast to proper type
    Dim pop3Servers As Welrarel.SpamCenter.Common.Pop3ServersConfigSection = DirectCast(config.GetSection("pop3Servers"), Welrarel.SpamCenter.Common.Pop3ServersConfigSection)

    'Create an Encryption object for encrypting passwords
    Dim be As New BlowfishSimple("SpamCenter")

    'If we already have a ServerElement for this server
    If pop3Servers.ServerItems.ContainsKey(Me.txtPop3Server.Text.ToLower) Then
      Dim newServer As New ServerElement
      ' The element taken from the collection is edited in place and Save writes those changes.
      ' The list entry is not updated, so it keeps showing the old port until the next load.
      newServer = pop3Servers.ServerItems(Me.txtPop3Server.Text.ToLower)
      newServer.AccountName = Me.txtPop3User.Text
      newServer.Port = CInt(Me.txtPop3Port.Text)
      newServer.Password = be.Encrypt(Me.txtPop3Password.Text)
      newServer.UseSsl = Me.chkUsePop3Ssl.Checked
      config.Save(ConfigurationSaveMode.Modified)
    Else
      'No ServerElement for this server
      Dim newServer As New ServerElement
      newServer.ServerName = Me.txtPop3Server.Text.ToLower
      newServer.AccountName = Me.txtPop3User.Text
      newServer.Port = CInt(Me.txtPop3Port.Text)
      newServer.Password = be.Encrypt(Me.txtPop3Password.Text)
      newServer.UseSsl = Me.chkUsePop3Ssl.Checked
      ' The list entry uses the same "name:port" form as LoadSettings, so removal can find it.
      pop3Servers.ServerItems.AddNewElement(newServer)
      config.Save(ConfigurationSaveMode.Modified)
      ' We saved, add the new entry to the list
      Me.lstMailboxes.Items.Add(Me.txtPop3Server.Text.ToLower & ":" & Me.txtPop3Port.Text)
    End If
  End Sub

  Private Sub btnRemoveMailbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveMailbox.Click
    If Not Me.lstMailboxes.SelectedItem Is Nothing Then
      'Get the configuration file.
      Dim configFile As New ExeConfigurationFileMap()
      configFile.ExeConfigFilename = IO.Path.Combine(My.Application.Info.DirectoryPath, _
                                        "Welrarel.SpamCenter.Agent.exe.config")
      'Note that there are other overloads that open custom configuration files
      'with ConfigurationManager.OpenMappedExeConfiguration(..)
      Dim config As System.Configuration.Configuration = _
         ConfigurationManager.OpenMappedExeConfiguration(configFile, ConfigurationUserLevel.None)

      'Load the Pop3 servers collection
      'Cast to proper type
      Dim pop3Servers As Welrarel.SpamCenter.Common.Pop3ServersConfigSection = DirectCast(config.GetSection("pop3Servers"), Welrarel.SpamCenter.Common.Pop3ServersConfigSection)

      ' Takes the text before the first colon. For example, "mail1:995" gives "mail1", which
      ' matches the lowercased key stored when the entry was added.
      Dim serverName As String = Me.lstMailboxes.SelectedItem.ToString.Substring(0, Me.lstMailboxes.SelectedItem.ToString.IndexOf(":"))

      'If we already have a ServerElement for this server
      If pop3Servers.ServerItems.ContainsKey(serverName) Then
        Dim newServer As New ServerElement
        newServer = pop3Servers.ServerItems(serverName)
        pop3Servers.ServerItems.RemoveElement(newServer)
        ' Mono writes an emptied collection only when told to save all.
        config.Save(ConfigurationSaveMode.Modified, True)
        Me.lstMailboxes.Items.Remove(Me.lstMailboxes.SelectedItem)
      End If
    End If
  End Sub
End Class
