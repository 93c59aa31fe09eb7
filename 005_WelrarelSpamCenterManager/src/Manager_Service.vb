' Runs as a Windows service that prunes a spam quarantine database and mails members summaries of
' their held messages. OnStart starts a 15-second timer and registers two daily schedules read
' from spamcenter.config. Their triggers reach ScheduleCallback, which either runs the deletion
' pass (activity refresh, inactive-account removal, purge and age-based message deletion) or,
' after a licensed-user count check, builds one HTML notification per due member. Notification
' mails are written as .eml files to the queue folder. Every timer tick, and the end of each
' mailing run, copies queued files into the configured pickup folder and deletes them from the
' queue. The timer is stopped while a sweep or mailing run is in progress and restarted
' afterwards.
Imports Welrarel.EventManager
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Web.Profile
Imports System.Globalization
Imports System.Threading
Imports System.Web.Security
Imports System.Text.RegularExpressions
Imports System.Web.HttpUtility
Imports System.Web
Imports Welrarel.Email.Mime
Imports System.ServiceProcess
Imports System.Net.Mail
Imports System.IO.Path
Imports Welrarel.SpamCenter.Manager.ManagerDS

''' <summary>
''' Service class hosted by Main. The shared directory and timeout properties are used by the other
''' members to locate files and to set database command timeouts.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Manager_Service
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' InitializeComponent sets the service name, and ShutdownService looks the service up by that
    ''' same string, so the two must stay identical.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserService overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the designer container; the base class is disposed in
        ' either case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' The main entry point for the process
    <System.Diagnostics.DebuggerNonUserCode()> _
    <MTAThread()> _
    Shared Sub Main()
        ' ServiceBase.Run hands the array to the service control manager and blocks until every
        ' service in it has stopped, so code after it does not run while the service is alive.
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '
        '   ServicesToRun = New System.ServiceProcess.ServiceBase () {New Service1, New MySecondUserService}
        '
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New Manager_Service}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Drives the queue sweep. OnStart sets it to fire every 15 seconds, and CheckandSend and
    ''' SendHTMLMail stop it while they work so that no new tick fires during that work.
    ''' </summary>
    Private Timer1 As New System.Timers.Timer()

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'Manager_Service
        '
        Me.ServiceName = "SpamCenter.Manager"

    End Sub

#Region " Members "
    ''' <summary>
    ''' Read from the LoggingLevel switch in the service configuration. Optional log lines compare
    ''' against it: Info for progress counts and Verbose for per-user detail.
    ''' </summary>
    Friend Shared CurrentLevel As New TraceSwitch("LoggingLevel", "Level of information to record")
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Order matters here: handlers are attached before the timer starts, and the timer is running
    ''' before the schedules and license are set up, so queue sweeps begin even if the settings or
    ''' license steps later fail or stop the service.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        Dim currentDomain = AppDomain.CurrentDomain
        ' Unhandled exceptions on any thread are logged through OnError before the runtime decides
        ' whether to end the process.
        AddHandler currentDomain.UnhandledException, AddressOf OnError
        AddHandler Timer1.Elapsed, AddressOf TimerElapsed
        Trace.WriteLine("Manager Version: " & _
                        System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString)

        ' Each path is computed from the assembly location at call time. PickupDirectory also
        ' reads spamcenter.config, so a missing or malformed file surfaces here as an exception
        ' before the timer is set up.
        Trace.WriteLine("Web Directory: " & WebDirectory)
        Trace.WriteLine("Queue Directory: " & QueueDirectory)
        Trace.WriteLine("Pickup Directory: " & PickupDirectory)
        Trace.WriteLine("Current Directory: " & ServiceDirectory)
        Trace.WriteLine("Logging Level: " & CurrentLevel.Level.ToString)
        Trace.WriteLine(My.Resources.Service_Starting)
        ' AutoReset keeps the 15000 ms (15 second) interval repeating. Enabled and Start both
        ' switch the timer on, and the pair is used the same way wherever the timer is restarted.
        Timer1.AutoReset = True
        Timer1.Interval = 15000
        Timer1.Enabled = True
        Timer1.Start()
        ReadInitialSettings()
        CheckLicense()

    End Sub

    ''' <summary>
    ''' Only writes the stopping message and closes the trace listeners; the timer and schedules are
    ''' not touched. Any error while logging is swallowed so it does not block the stop.
    ''' </summary>
    Protected Overrides Sub OnStop()
        Try
            Trace.WriteLine(My.Resources.Service_Stopping)
            Trace.Close()
        Catch ex As Exception
            'Just don't do anything.
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as OnStop, run when the system shuts down.
    ''' </summary>
    Protected Overrides Sub OnShutdown()
        Try
            Trace.WriteLine(My.Resources.Service_Stopping)
            Trace.Close()
        Catch ex As Exception
            'Just don't do anything, as we're shutting down the service
        End Try
    End Sub

    ''' <summary>
    ''' ExceptionObject is typed Object and need not be an Exception, so its ToString is wrapped
    ''' only to log it as text. For an exception that text includes the type and stack trace.
    ''' IsTerminating tells whether the runtime will end the process afterwards.
    ''' </summary>
    Public Sub OnError(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim myEx As New Exception(e.ExceptionObject.ToString())
        Trace.WriteLine("Unhandled exception: " & myEx.Message)
        Trace.WriteLine("CLR Terminating: " & e.IsTerminating.ToString)

    End Sub
#End Region

#Region "Properties"

    Public Shared ReadOnly Property ServiceDirectory() As String
        Get
            Dim myPath As String
            myPath = System.Reflection.Assembly.GetExecutingAssembly().Location
            ' Takes the folder holding the assembly. For example,
            ' C:\App\bin\Manager.exe gives C:\App\bin.
            myPath = Path.GetDirectoryName(myPath)
            Return myPath
        End Get
    End Property

    ''' <summary>
    ''' Parent of the folder holding the assembly, found by stripping two path levels. For example,
    ''' C:\App\bin\Manager.exe gives C:\App\bin and then C:\App. The queue, config and template
    ''' paths are all built under this folder.
    ''' </summary>
    Public Shared ReadOnly Property WebDirectory() As String
        Get
            Dim myPath As String
            myPath = System.Reflection.Assembly.GetExecutingAssembly().Location
            myPath = Path.GetDirectoryName(myPath)
            myPath = Path.GetDirectoryName(myPath)
            Return myPath
        End Get
    End Property

    ''' <summary>
    ''' For example, C:\App gives C:\App\queue. Notification mails are written here and swept on to
    ''' PickupDirectory.
    ''' </summary>
    Public Shared ReadOnly Property QueueDirectory() As String
        Get
            Return Path.Combine(WebDirectory, "queue")
        End Get
    End Property

    ''' <summary>
    ''' Re-reads spamcenter.config under WebDirectory on every access and returns its PickupDir
    ''' entry, so an edit to that entry takes effect at the next copy without a restart.
    ''' </summary>
    Public Shared ReadOnly Property PickupDirectory() As String
        Get
            Dim pickupConfig As New ConfigEditor(Path.Combine(WebDirectory, "config", "spamcenter.config"))
            Return pickupConfig.Item("PickupDir").Value
        End Get
    End Property

    'Returns the timeout value for db calls
    Public Shared ReadOnly Property TimeOut() As Integer
        Get
            ' When the timeout app setting is present it must be a whole number, since
            ' Integer.Parse throws otherwise; when absent, 60 is used. Every table adapter in this
            ' class takes its command timeout from here.
            If System.Configuration.ConfigurationManager.AppSettings("timeout") IsNot Nothing Then
                Return Integer.Parse(System.Configuration.ConfigurationManager.AppSettings("timeout"))
            Else
                Return 60
            End If
        End Get
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Turns the NotifyTime and DeleteTime entries of spamcenter.config into two daily schedules
    ''' named Notifications and Delete, and ScheduleCallback dispatches on those names. Any error,
    ''' such as a missing file or an unparsable time, is logged and ends the method. A failure at
    ''' DeleteTime therefore leaves only Notifications registered, and a failure at NotifyTime
    ''' leaves neither.
    ''' </summary>
    Private Sub ReadInitialSettings()
        Dim ServiceConfig As ConfigEditor
        'read logging level, database location from service configuration file
        Try
            Dim XMLLocation As String = System.Reflection.Assembly.GetExecutingAssembly().Location & ".config"

            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(My.Resources.Reading_settings)
            End If
            ServiceConfig = New ConfigEditor(Path.Combine(WebDirectory, "config", "spamcenter.config"))
            ' A time-only value parses to that time today. If that time has already passed, the
            ' first run moves to the next day. For example, with 09:00 and a start at 14:00, the
            ' first trigger is 09:00 tomorrow; with a start at 08:00 it is 09:00 today.
            Dim NotifyTime As DateTime = DateTime.Parse(ServiceConfig.Item("NotifyTime").Value)
            If DateTime.Now > NotifyTime Then
                NotifyTime = NotifyTime.AddDays(1)
            End If

            Dim NotifySchedule As New DailySchedule("Notifications", NotifyTime)
            ' Both schedules share ScheduleCallback, which switches on the name given at
            ' construction, so these strings and its Case labels must match.
            AddHandler NotifySchedule.OnTrigger, AddressOf ScheduleCallback
            Scheduler.AddSchedule(NotifySchedule)
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(My.Resources.Adding_Job_Email & ", " & NotifyTime.ToString)
            End If


            ' Same rollover rule as NotifyTime.
            Dim DeleteTime As DateTime = DateTime.Parse(ServiceConfig.Item("DeleteTime").Value)
            If DateTime.Now > DeleteTime Then
                DeleteTime = DeleteTime.AddDays(1)
            End If
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(My.Resources.Adding_Job_Deletion & ", " & DeleteTime.ToString)
            End If
            Dim DeleteSchedule As New DailySchedule("Delete", DeleteTime)

            AddHandler DeleteSchedule.OnTrigger, AddressOf ScheduleCallback
            Scheduler.AddSchedule(DeleteSchedule)

        Catch ex As Exception
            Trace.WriteLine("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the daily clean-up in a fixed order. Account activity is refreshed and inactive
    ''' accounts are removed. Rows marked deleted are purged. Each site's messages are then aged out
    ''' by the site limit, and each member's by their DeleteDays profile value. Database maintenance
    ''' runs last. Apart from the purge, exceptions are not caught here.
    ''' </summary>
    Private Sub DeleteOldSpam()
        'Update activity date first
        UpdateActivity()
        'Delete old accounts. This uses a switch to grab the lastactivitydate field
        DeleteOldAccounts()

        ' One adapter serves the purge, the site and per-user deletes and the final maintenance
        ' call, all with the configured timeout.
        Dim tA As New ManagerDSTableAdapters.QueriesTableAdapter()
        tA.CommandTimeout = Welrarel.SpamCenter.Manager.Manager_Service.TimeOut
        Dim deletedCount As Integer = 0

        'First, purge all deleted spam
        Try
            ' The scalar result is converted to a string and parsed. Any exception, whether from
            ' the query itself or from a null or non-numeric result, is swallowed and only makes
            ' the logged count 0.
            deletedCount = Integer.Parse(CType(tA.purgeDeletedSpam, String))
        Catch ex As Exception
            deletedCount = 0
        End Try
        If CurrentLevel.Level >= TraceLevel.Info Then
            Trace.WriteLine(String.Format(My.Resources.Purging_Deleted_Spam, _
                                          deletedCount))
        End If

        ' Reset so that deletedCount now holds each member's result in turn while siteCount
        ' accumulates them.
        deletedCount = 0
        Dim sitesTA As New ManagerDSTableAdapters.SitesTableAdapter()
        Dim siteDt As ManagerDS.SitesDataTable = sitesTA.GetData()
        'Get each or our sites
        For Each siteRow As ManagerDS.SitesRow In siteDt.Rows
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.Delete_SiteBegin, siteRow.name))
            End If
            'Get all our users and their delete settings

            'We're now dealing with either site-wide or user-choice spam ages: find the default, and set the minimum default for this
            Dim spamDeleteDays As Integer = 7
            ' The site deletion age comes from maxUserSpamAge when members may choose their own
            ' age, and from maxSpamAge otherwise. Both branches replace the starting value of 7.
            If siteRow.allowUserChoiceSpamAge Then
                'Limit all users to the maxUserSpamAge
                spamDeleteDays = siteRow.maxUserSpamAge
            Else
                spamDeleteDays = siteRow.maxSpamAge
            End If
            ' Site-wide pass with the chosen age, run before the per-user pass that uses each
            ' member's own DeleteDays.
            tA.DeleteSiteMessages(siteRow.siteID, spamDeleteDays)

            Dim siteCount As Integer = 0
            ' A fresh adapter per site, with the configured select timeout.
            Dim userInSite As New ManagerDSTableAdapters.UsersInSiteTableAdapter()
            userInSite.SelectCommandTimeout = Manager_Service.TimeOut
            Dim usersInSiteDt As ManagerDS.UsersInSiteDataTable = userInSite.GetDataBySiteId(siteRow.siteID)
            Dim currentUser As MembershipUser
            Dim deleteDays As Integer
            Dim currentProfile As ProfileBase
            For Each usersInSiteRow As ManagerDS.UsersInSiteRow In usersInSiteDt.Rows
                ' Looks up each member by the key in UsersInSite and reads DeleteDays from their
                ' profile. A key with no member, or a profile value that cannot convert to
                ' Integer, raises an exception that ends the whole pass.
                currentUser = Membership.GetUser(usersInSiteRow.UserId)
                currentProfile = ProfileBase.Create(currentUser.UserName)
                deleteDays = CType(currentProfile("DeleteDays"), Integer)

                ' The provider key is passed through its string form into a Guid. The returned
                ' count is added to the site total for the summary line.
                deletedCount = CInt(tA.deleteOldSpam(New Guid(currentUser.ProviderUserKey.ToString), deleteDays))
                siteCount += deletedCount
                If CurrentLevel.Level >= TraceLevel.Info Then
                    Trace.WriteLine(String.Format(My.Resources.Deleting_Old_Messages_User, _
                                                  deletedCount, _
                                                  currentUser.UserName))
                End If
            Next
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.Deleting_Old_Messages, siteCount, siteRow.name))
            End If
            userInSite = Nothing
        Next
        ' Runs once, after every site has been processed.
        tA.DatabaseMaintenance()

        sitesTA = Nothing
        tA = Nothing


    End Sub

    ''' <summary>
    ''' For each site, removes members whose last activity is older than the site's
    ''' deleteInactiveUsers day count. The DeleteUser query on the application database runs first,
    ''' and then the member is removed from membership along with related data. For example, with
    ''' 90, a member last active 100 days ago is removed and one active 80 days ago is kept.
    ''' </summary>
    Private Sub DeleteOldAccounts()
        Dim delOldSitesTA As New ManagerDSTableAdapters.SitesTableAdapter()
        Dim delOldSitesDt As ManagerDS.SitesDataTable = delOldSitesTA.GetData()
        Dim accountsDeleted As Integer

        For Each siteRow As ManagerDS.SitesRow In delOldSitesDt.Rows
            accountsDeleted = 0
            Dim delOldUsersInSiteTA As New ManagerDSTableAdapters.UsersInSiteTableAdapter()
            delOldUsersInSiteTA.SelectCommandTimeout = Manager_Service.TimeOut
            Dim delOldUsersInSiteDT As New ManagerDS.UsersInSiteDataTable()
            Dim currentUser As MembershipUser
            delOldUsersInSiteDT = delOldUsersInSiteTA.GetDataBySiteId(siteRow.siteID)
            For Each usersInSiteRow As ManagerDS.UsersInSiteRow In delOldUsersInSiteDT
                currentUser = Membership.GetUser(usersInSiteRow.UserId)
                'Make sure that we should even check for this user
                If Now.AddDays(-1 * siteRow.deleteInactiveUsers) > currentUser.LastActivityDate Then
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.Deleting_account, currentUser.UserName, currentUser.LastActivityDate))
                    End If

                    'Update accounts deleted
                    Dim queries As New ManagerDSTableAdapters.QueriesTableAdapter()
                    queries.CommandTimeout = Manager_Service.TimeOut
                    'Delete the user from the membership DB, but leave the message profile, as those will be cleaned up
                    queries.DeleteUser(CType(currentUser.ProviderUserKey, Guid))
                    Membership.DeleteUser(currentUser.UserName, True)

                    accountsDeleted += 1
                End If
            Next
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.Deleting_Old_Accounts, accountsDeleted, siteRow.name))
            End If
            delOldUsersInSiteTA = Nothing
        Next

        delOldSitesTA = Nothing

    End Sub
    ''' <summary>
    ''' Calls the updateActivity query once per site, each time with its own adapter and the
    ''' configured timeout. DeleteOldSpam runs this before DeleteOldAccounts so the inactivity test
    ''' comes after it.
    ''' </summary>
    Private Sub UpdateActivity()
        Dim updateActivityTA As New ManagerDSTableAdapters.SitesTableAdapter()
        Dim updateActivityDT As ManagerDS.SitesDataTable = updateActivityTA.GetData()

        For Each SiteRow As ManagerDS.SitesRow In updateActivityDT.Rows
            Dim queries As New ManagerDSTableAdapters.QueriesTableAdapter()
            queries.CommandTimeout = Manager_Service.TimeOut
            queries.updateActivity(SiteRow.siteID)
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.Update_Activity, SiteRow.name))
            End If
        Next

        updateActivityTA = Nothing
    End Sub

    ''' <summary>
    ''' Total stored messages for one member, regardless of the last-sent date. SendHTMLMail uses it
    ''' for the {totalMsgs} token and mails only members for whom it is above zero.
    ''' </summary>
    Private Function getTotalMessages(ByVal userID As System.Guid) As Integer
        Dim tA As New ManagerDSTableAdapters.QueriesTableAdapter()
        tA.CommandTimeout = Manager_Service.TimeOut
        Dim result As Integer = CType(tA.TotalMessageCount(userID), Integer)
        tA = Nothing
        Return result

    End Function

    ''' <summary>
    ''' Renders the messages as an HTML table, or as a single paragraph when there are none, into a
    ''' string that SendHTMLMail substitutes for {grid}. The thread UI culture is switched first so
    ''' the resource header texts are looked up for the member's culture.
    ''' HtmlTextWriter.WriteBeginTag leaves each tag open for attributes, which is why every one is
    ''' closed by an explicit &gt; character.
    ''' </summary>
    Private Function GetMessageGrid(ByVal CultureInfo As System.Globalization.CultureInfo,
                ByVal SiteOptions As SiteOptions, ByVal MessagesDT As ManagerDS.MessagesDataTable) As String
        Dim output As New System.Text.StringBuilder
        Dim outstream As New System.IO.StringWriter(output)
        Dim ctrl As New System.Web.UI.HtmlTextWriter(outstream)
        Thread.CurrentThread.CurrentUICulture = CultureInfo
        Dim RowIsOdd As Boolean

        If MessagesDT.Rows.Count > 0 Then

            'Create a table with the results
            ctrl.WriteLine()
            ctrl.WriteBeginTag("table")
            ctrl.WriteAttribute("id", "messages")
            ctrl.Write(">"c)
            ctrl.WriteLine()
            ctrl.Indent += 1

            ctrl.WriteBeginTag("tr")
            ctrl.Write(">"c)
            ctrl.WriteLine()
            ctrl.Indent += 1
            ctrl.WriteBeginTag("td")
            ctrl.WriteAttribute("class", "tablehead")
            ctrl.Write(">"c)
            ctrl.Write(My.Resources.Sender)
            ctrl.WriteEndTag("td")
            ctrl.WriteLine()
            ' The subject column appears in the header and in every row only when the site options
            ' enable it, so the column count stays equal across rows.
            If SiteOptions.IncludeSubjects Then
                ctrl.WriteBeginTag("td")
                ctrl.WriteAttribute("class", "tablehead")
                ctrl.Write(">"c)
                ctrl.Write(My.Resources.Subject)
                ctrl.WriteEndTag("td")
                ctrl.WriteLine()
            End If
            ctrl.WriteBeginTag("td")
            ctrl.WriteAttribute("class", "tablehead")
            ctrl.WriteAttribute("align", "center")
            ctrl.Write(">"c)
            ctrl.Write(My.Resources.SCL)
            ctrl.WriteEndTag("td")
            ctrl.WriteLine()
            ctrl.WriteBeginTag("td")
            ctrl.WriteAttribute("class", "tablehead")
            ctrl.WriteAttribute("align", "right")
            ctrl.Write(">"c)
            ctrl.Write(My.Resources.Received)
            ctrl.WriteEndTag("td")
            ctrl.WriteLine()
            ctrl.Indent -= 1
            ctrl.WriteEndTag("tr")
            ctrl.WriteLine()

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Fill the grid with the messages
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For Each mdr As ManagerDS.MessagesRow In MessagesDT.Rows
                ctrl.WriteBeginTag("tr")
                ctrl.Write(">"c)
                ctrl.WriteLine()
                ctrl.Indent += 1
                ctrl.WriteBeginTag("td")
                ' RowIsOdd starts False, so the first data row gets class oddrow, the second
                ' evenrow, and so on. It flips once per message, after the row is closed.
                If RowIsOdd Then
                    ctrl.WriteAttribute("class", "evenrow")
                Else
                    ctrl.WriteAttribute("class", "oddrow")
                End If
                ctrl.Write(">"c)
                ' Sender, subject, level and date are HTML-encoded because they come from stored
                ' mail and are placed inside markup.
                ctrl.Write(HttpUtility.HtmlEncode(mdr.sender))
                ctrl.WriteEndTag("td")
                ctrl.WriteLine()
                If SiteOptions.IncludeSubjects Then
                    ctrl.WriteBeginTag("td")
                    If RowIsOdd Then
                        ctrl.WriteAttribute("class", "evenrow")
                    Else
                        ctrl.WriteAttribute("class", "oddrow")
                    End If
                    ctrl.Write(">"c)
                    ctrl.Write(HttpUtility.HtmlEncode(mdr.subject))
                    ctrl.WriteEndTag("td")
                    ctrl.WriteLine()
                End If
                ctrl.WriteBeginTag("td")
                If RowIsOdd Then
                    ctrl.WriteAttribute("class", "evenrow")
                Else
                    ctrl.WriteAttribute("class", "oddrow")
                End If
                ctrl.WriteAttribute("align", "center")
                ctrl.Write(">"c)
                ctrl.Write(HttpUtility.HtmlEncode(CStr(mdr.SCL)))
                ctrl.WriteEndTag("td")
                ctrl.WriteLine()
                ctrl.WriteBeginTag("td")
                ctrl.WriteAttribute("align", "right")
                If RowIsOdd Then
                    ctrl.WriteAttribute("class", "evenrow")
                Else
                    ctrl.WriteAttribute("class", "oddrow")
                End If
                ctrl.Write(">"c)
                ' Format g is the short date plus short time pattern of the given culture.
                ctrl.Write(HttpUtility.HtmlEncode(mdr.receivedDate.ToString("g", CultureInfo)))
                ctrl.WriteEndTag("td")
                ctrl.WriteLine()
                ctrl.Indent -= 1
                ctrl.WriteEndTag("tr")
                ctrl.WriteLine()
                RowIsOdd = Not RowIsOdd
            Next
            ctrl.Indent -= 1

            ctrl.WriteEndTag("table")
            ctrl.WriteLine()
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Done filling messages grid
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Else
            If CurrentLevel.Level >= TraceLevel.Verbose Then
                Trace.WriteLine("There were no messages, so we're closing the email.")
            End If
            ctrl.WriteBeginTag("p")
            ctrl.Write(">"c)
            ctrl.WriteLine()
            ctrl.WriteLine(My.Resources.SendHTML_No_Messages)
            ctrl.WriteLine()
            ctrl.WriteEndTag("p")

        End If

        ' Flushing and closing both writers pushes everything buffered into the StringBuilder
        ' before it is read.
        ctrl.Flush()
        ctrl.Close()
        outstream.Flush()
        outstream.Close()
        Return output.ToString
    End Function

    ''' <summary>
    ''' For each site and each member in it, decides whether a notification is due. When it is, the
    ''' method fills an HTML template with the member's details and message grid and writes the mail
    ''' into the queue folder. A final CheckandSend moves the queued files to the pickup folder. The
    ''' timer stays off for the run so no sweep runs while these files are being written.
    ''' </summary>
    Public Sub SendHTMLMail()
        'for each site
        'for each unique user in the site
        'get the last sent date written to the notifications table for all non-digest notifications
        'get all messages more recent than last sent date for that user.
        'if there are any messages for that user, send them an email
        Dim currentProfile As ProfileBase

        If CurrentLevel.Level >= TraceLevel.Info Then
            Trace.WriteLine("Entering SendHTML Email loop")
        End If
        Timer1.Enabled = False
        Timer1.Stop()
        Dim ServiceConfig As New ConfigEditor(Path.Combine(WebDirectory, "config", "spamcenter.config"))
        ' Mailing goes ahead when the Notifications entry is absent or true. Only an explicit
        ' false ends the run, and the timer is restarted first. A value that is not a Boolean
        ' makes CBool throw.
        If Not ServiceConfig.Exists("Notifications") OrElse CBool(ServiceConfig.Item("Notifications").Value) Then
            'OK to proceed, do nothing
        Else
            Trace.WriteLine("Could not find configuration file")
            Timer1.Enabled = True
            Timer1.Start()
            Exit Sub
        End If

        Dim sites As New ManagerDSTableAdapters.SitesTableAdapter()
        Dim sitesDT As ManagerDS.SitesDataTable = sites.GetData()
        If CurrentLevel.Level >= TraceLevel.Verbose Then
            Trace.WriteLine("Site rows detected: " & sitesDT.Rows.Count)
        End If
        For Each SiteDR As ManagerDS.SitesRow In sitesDT.Rows
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.SendHTML_Begin, SiteDR.name))
            End If
            'get each unique user in this site
            Dim uniqueUsersInSites As New ManagerDSTableAdapters.UsersInSiteTableAdapter()
            uniqueUsersInSites.SelectCommandTimeout = Manager_Service.TimeOut
            Dim UsersInSiteDT As ManagerDS.UsersInSiteDataTable = uniqueUsersInSites.GetDataBySiteId(SiteDR.siteID)
            'Pull all site options up front
            Dim currentSiteOptions As New SiteOptions(SiteDR.siteID)
            If CurrentLevel.Level >= TraceLevel.Verbose Then
                Trace.WriteLine("User rows detected in site: " & UsersInSiteDT.Rows.Count)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'stuff that need to be done PER USER
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For Each UsersInSiteDR As ManagerDS.UsersInSiteRow In UsersInSiteDT.Rows
                Dim CultureData As CultureInfo
                Dim lastsent As Date

                'Get notification emails from here
                Dim currentUser As MembershipUser
                currentUser = Membership.GetUser(UsersInSiteDR.UserId)
                If CurrentLevel.Level >= TraceLevel.Verbose Then
                    Trace.WriteLine("------------------------------------------------------------")
                    Trace.WriteLine("membership user: " & currentUser.Email)
                End If
                currentProfile = ProfileBase.Create(currentUser.UserName)

                'sort out the locale from the user profile
                'and cache the short date and short time patterns
                Dim myShortDate As String = ""
                Dim myShortTime As String = ""
                Try
                    ' An unset or unrecognised Culture profile value falls back to the service's
                    ' current culture, so this member is still processed.
                    CultureData = New CultureInfo(currentProfile("Culture").ToString())
                Catch ex As Exception
                    CultureData = CultureInfo.CurrentCulture
                    If CurrentLevel.Level >= TraceLevel.Verbose Then
                        Trace.WriteLine("Error retrieving culture: " & ex.Message)
                    End If
                End Try
                myShortDate = CultureData.DateTimeFormat.ShortDatePattern.ToString
                myShortTime = CultureData.DateTimeFormat.ShortTimePattern.ToString
                ' Set per member so that resource strings used later, such as the subject line,
                ' are looked up for that member's culture.
                Thread.CurrentThread.CurrentUICulture = CultureData

                'See if we even need to process this mail
                Dim last As New ManagerDSTableAdapters.NotificationsTableAdapter()

                Dim lastDT As ManagerDS.NotificationsDataTable = last.GetDataByUserID(CType(currentUser.ProviderUserKey, Guid))
                If CurrentLevel.Level >= TraceLevel.Verbose Then
                    Trace.WriteLine("last sent rows detected: " & lastDT.Rows.Count)
                End If
                ' Exactly one notifications row supplies the last sent time. No row, or several
                ' rows, fall back to 30 days ago, so messages from the last 30 days are included.
                If lastDT.Rows.Count = 1 Then
                    Dim lastDR As ManagerDS.NotificationsRow = CType(lastDT.Rows(0), ManagerDS.NotificationsRow)
                    lastsent = lastDR.lastMessageSent
                Else
                    lastsent = Now.AddDays(-30)
                End If


                If CurrentLevel.Level >= TraceLevel.Verbose Then
                    Trace.WriteLine("lastsent string format set to: " & lastsent.ToShortDateString & " " & lastsent.ToLongTimeString)
                    Trace.WriteLine("User profile EmailEveryNDays: " & CStr(currentProfile("EmailEveryNDays")))
                End If
                'Doing everything on Mailsent, we just start checking if we're past the interval.
                '-23 makes sure that we get the 9am message every other day, but no extra messages.
                If CType(currentProfile("EmailEveryNDays"), Int16) > 0 Then
                    If Now.AddHours(-23 * CType(currentProfile("EmailEveryNDays"), Int16)) > lastsent Then

                        If CurrentLevel.Level >= TraceLevel.Verbose Then
                            Trace.WriteLine("Last sent updated")
                            Trace.WriteLine("Entering If for notifications")
                        End If

                        Dim messages As New ManagerDSTableAdapters.MessagesTableAdapter()
                        Dim messagesDT As ManagerDS.MessagesDataTable = Nothing
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.SendHTML_User, _
                                                          currentUser.Email))
                        End If
                        ' Fetches only messages newer than lastsent, for the grid and the
                        ' {newMessages} count.
                        messagesDT = messages.GetDataByUserID(UsersInSiteDR.UserId, _
                                                              lastsent)
                        If CurrentLevel.Level >= TraceLevel.Verbose Then
                            Trace.WriteLine("Messages count: " & messagesDT.Rows.Count)
                        End If
                        Dim newMessagesCount As Integer = messagesDT.Rows.Count
                        Dim TotalMessagesCount As Integer = getTotalMessages(UsersInSiteDR.UserId)
                        If CurrentLevel.Level >= TraceLevel.Verbose Then
                            Trace.WriteLine("Total messages: " & TotalMessagesCount)
                        End If
                        ' Format f is the culture's long date with short time.
                        Dim LastLogin As String = currentUser.LastLoginDate.ToString("f", CultureData)
                        If CurrentLevel.Level >= TraceLevel.Verbose Then
                            Trace.WriteLine("Last login: " & LastLogin)
                        End If
                        Dim rightNow As String = Now.ToShortDateString & " " & Now.ToShortTimeString
                        If CurrentLevel.Level >= TraceLevel.Verbose Then
                            Trace.WriteLine("Total Messages: " & TotalMessagesCount)
                        End If
                        ' Members with no stored messages get no mail. Members whose stored
                        ' messages are all older than lastsent still get one, with the no-messages
                        ' paragraph as the grid.
                        If TotalMessagesCount > 0 Then


                            Dim updateSent As New ManagerDSTableAdapters.QueriesTableAdapter()
                            updateSent.CommandTimeout = Manager_Service.TimeOut
                            ' The sent marker is written before the template is loaded and the
                            ' mail is built. A failure in those later steps therefore still counts
                            ' as sent for the interval check.
                            updateSent.UpdateMailSent(UsersInSiteDR.UserId)

                            If CurrentLevel.Level >= TraceLevel.Verbose Then
                                Trace.WriteLine("Updated MailSent")
                            End If

                            Dim EmailTemplate As StreamReader = Nothing
                            Dim EmailTemplateFile As String = ""
                            Try
                                ' Template lookup order under library\templates: first
                                ' <siteID>.htm in the member's two-letter language, then in en,
                                ' then custom.htm in the language, then in en, then
                                ' notification.htm in the language, and last en\notification.htm
                                ' without an existence check. For example, a French member of site
                                ' 3 tries fr\3.htm, en\3.htm, fr\custom.htm, en\custom.htm,
                                ' fr\notification.htm and en\notification.htm.
                                If File.Exists(Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, currentSiteOptions.SiteID.ToString & ".htm")) Then
                                    EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, currentSiteOptions.SiteID.ToString & ".htm")
                                Else
                                    If File.Exists(Path.Combine(WebDirectory, "library", "templates", "en", currentSiteOptions.SiteID.ToString & ".htm")) Then
                                        EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", "en", currentSiteOptions.SiteID.ToString & ".htm")
                                    ElseIf File.Exists(Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, "custom.htm")) Then
                                        EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, "custom.htm")
                                    ElseIf File.Exists(Path.Combine(WebDirectory, "library", "templates", "en", "custom.htm")) Then
                                        EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", "en", "custom.htm")
                                    ElseIf File.Exists(Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, "notification.htm")) Then
                                        EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", CultureData.TwoLetterISOLanguageName, "notification.htm")
                                    Else
                                        EmailTemplateFile = Path.Combine(WebDirectory, "library", "templates", "en", "notification.htm")
                                    End If
                                End If
                                EmailTemplate = New StreamReader(EmailTemplateFile)
                            Catch ex As Exception
                                ' A template that cannot be opened ends the whole run. The timer
                                ' is restarted here, and the remaining members and sites, along
                                ' with the final CheckandSend, wait for the next trigger.
                                Trace.Write("Error reading template " & EmailTemplateFile & ": " & ex.Message)
                                Timer1.Enabled = True
                                Timer1.Start()
                                Exit Sub
                            End Try
                            Dim df As String = Nothing

                            df = EmailTemplate.ReadToEnd()
                            EmailTemplate.Close()
                            If CurrentLevel.Level >= TraceLevel.Verbose Then
                                Trace.WriteLine("Reading template completed: " & EmailTemplateFile)
                            End If

                            'Set Mail Substitutions
                            df = Regex.Replace(df, "{mailbox}", HtmlEncode(currentUser.Email), RegexOptions.IgnoreCase)
                            df = Regex.Replace(df, "{now}", HtmlEncode(Now.ToString("f", CultureData)), RegexOptions.IgnoreCase)
                            ' N0 gives a whole number with the culture's group separator, for
                            ' example 1234 as 1,234 in an English culture.
                            df = Regex.Replace(df, "{newMessages}", newMessagesCount.ToString("N0", CultureData), RegexOptions.IgnoreCase)
                            df = Regex.Replace(df, "{totalMsgs}", TotalMessagesCount.ToString("N0", CultureData), RegexOptions.IgnoreCase)
                            df = Regex.Replace(df, "{lastLogin}", LastLogin, RegexOptions.IgnoreCase)
                            df = Regex.Replace(df, "{logo}", currentSiteOptions.Logo, RegexOptions.IgnoreCase)
                            df = Regex.Replace(df, "{SpamCenterURL}", HtmlEncode(currentSiteOptions.WebURL), RegexOptions.IgnoreCase)
                            Dim FirstName As String = CStr(currentProfile("FirstName"))
                            df = Regex.Replace(df, "{firstName}", HtmlEncode(FirstName), RegexOptions.IgnoreCase)
                            If CurrentLevel.Level >= TraceLevel.Verbose Then
                                Trace.WriteLine("First Name: " & FirstName)
                            End If
                            Dim FullName As String = FirstName & " " & CStr(currentProfile("LastName"))
                            df = Regex.Replace(df, "{fullName}", HtmlEncode(FullName), RegexOptions.IgnoreCase)
                            If CurrentLevel.Level >= TraceLevel.Verbose Then
                                Trace.WriteLine("Full Name: " & FullName)
                                Trace.WriteLine("Substitutions complete")
                            End If
                            Dim messagegrid As String = ""

                            messagegrid = GetMessageGrid(CultureData, currentSiteOptions, messagesDT)

                            df = Regex.Replace(df, "{grid}", messagegrid, RegexOptions.IgnoreCase)
                            If CurrentLevel.Level >= TraceLevel.Verbose Then
                                ' The size shown is the character count divided by 1024, not
                                ' encoded bytes; 20480 characters shows as 20.00 in an English
                                ' culture.
                                Trace.WriteLine("HTML portion of message creation complete. Size: " & (df.Length / 1024).ToString("n", CultureData) & " kb.")
                            End If
                            Dim MyMail As Net.Mail.MailMessage
                            MyMail = New Net.Mail.MailMessage()
                            ' Any error while building or writing this member's mail is logged,
                            ' and the loop moves on to the next member.
                            Try
                                MyMail.BodyEncoding = System.Text.Encoding.UTF8
                                MyMail.SubjectEncoding = System.Text.Encoding.UTF8
                                MyMail.Subject = My.Resources.Welrarel_SpamCenter_Update
                                ' The sender address comes from the site options and the display
                                ' name from resources. A malformed address makes MailAddress
                                ' throw, which the Catch below logs.
                                MyMail.From = New MailAddress(currentSiteOptions.Email.ToString(), My.Resources.Welrarel_SpamCenter)
                                MyMail.IsBodyHtml = True
                                MyMail.Body = df
                                MyMail.To.Add(currentUser.Email)

                                If CurrentLevel.Level >= TraceLevel.Verbose Then
                                    Trace.WriteLine("Message creation complete")
                                End If
                                'Write the message to the queue directory; it is relayed from there
                                Dim client As New SmtpClient
                                ' No network send happens here. SmtpClient writes the message as a
                                ' .eml file into the queue folder, and CheckandSend later moves it
                                ' on.
                                client.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                                client.PickupDirectoryLocation = Manager_Service.QueueDirectory
                                client.Send(MyMail)
                                If CurrentLevel.Level >= TraceLevel.Verbose Then
                                    Trace.WriteLine("Message written to disk and sent")
                                End If
                            Catch ee As Exception
                                Trace.WriteLine(ee.Message)
                            End Try

                        End If 'from totalmessages >0
                    End If
                End If
            Next
        Next
        'Now, check and send to relay
        CheckandSend(Manager_Service.QueueDirectory)
        Timer1.Enabled = True
        Timer1.Start()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Moves every .eml file in the given folder to the pickup folder through RedeliverMail, one
    ''' file at a time. A file whose move fails stays where it is for a later sweep. The Finally
    ''' block restarts the timer even when the folder is missing or listing it fails.
    ''' </summary>
    Private Sub CheckandSend(ByVal queueDir As String)
        'Assume that any email in pickup is ready for pickup, as the queuing service failed.
        Try
            Timer1.Enabled = False
            Timer1.Stop()
            Dim mySubDir As New System.IO.DirectoryInfo(queueDir)
            Dim myFiles() As System.IO.FileInfo
            ' Only .eml files are taken, which is the extension the pickup-directory SmtpClient
            ' writes.
            myFiles = mySubDir.GetFiles("*.eml")
            For Each myFile As System.IO.FileInfo In myFiles
                RedeliverMail(myFile.FullName)
            Next
            mySubDir = Nothing
            myFiles = Nothing

        Catch ex As Exception
            Trace.WriteLine(My.Resources.Error_Label & ": " & ex.Message)
        Finally
            Timer1.Enabled = True
            Timer1.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Handles a file-created event by passing the file to RedeliverMail, and logs the file name
    ''' when the move fails. On success it deletes the file again at its original path.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs)
        'Move the new file to the pickup directory so that the relay process picks it up.
        Try
            Dim result As Boolean
            result = RedeliverMail(e.FullPath)
            If Not result Then
                Trace.WriteLine(String.Format(My.Resources.Redeliver_Error, e.Name))
            Else
                'The sending process has already deleted these. The hangup here is that
                'files can't be moved off of smtp's directory because that deletes it in the duplicate
                'directory we created.
                File.Delete(e.FullPath)
            End If
        Catch ex As Exception
            Trace.WriteLine(My.Resources.Error_Label & ": " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies one mail file into the pickup folder under the same name, overwriting any file
    ''' already there, and then deletes the source. True means both steps succeeded. The copy comes
    ''' before the delete so a failed copy leaves the source for the next sweep. A missing pickup
    ''' folder logs that folder and returns False; any other error logs its message and returns
    ''' False.
    ''' </summary>
    Private Function RedeliverMail(ByVal myFile As String) As Boolean
        Dim myFilename As String = Path.GetFileName(myFile)
        Try
            ' At Info level the file is parsed only to log its sender and first receiver. Any
            ' parse failure is ignored so logging does not stop delivery.
            If CurrentLevel.Level >= TraceLevel.Info Then
                Try
                    Dim msg As New Message(myFile)
                    Dim addr As New MailboxAddress(msg.Sender)
                    Trace.WriteLine(String.Format(My.Resources.Delivering_Message, _
                                                  addr.MailboxString, _
                                                  msg.Receivers.Item(0).ToString))
                Catch ex As Exception
                End Try
            End If

            'Copy to outgoing spamcenter folder, we'll do the actual sending.
            File.Copy(myFile, Path.Combine(PickupDirectory, myFilename), True)
            File.Delete(myFile)
            Return True
        Catch ed As DirectoryNotFoundException
            Trace.WriteLine(My.Resources.Error_Label & ": " & String.Format(My.Resources.Error_Directory, Manager_Service.PickupDirectory))
            Return False
        Catch ex As Exception
            'Log an error condition
            Trace.WriteLine(My.Resources.Error_Label & ": " & ex.Message)
            Return False
        End Try
    End Function

    'Receives one of our approved callbacks. Uses a case statement to handle the logic
    Private Sub ScheduleCallback(ByVal ScheduleName As String)
        ' Names not matched by a Case are ignored.
        Select Case ScheduleName
            Case "Delete"
                'Handle a schedule with this ScheduleName
                DeleteOldSpam()
            Case "Notifications"
                ' Trial licenses skip the user count check. Otherwise the notification run is
                ' skipped while current users exceed licensed users, and equal counts still send.
                ' For example, 50 licensed with 51 in use skips the mail, while 50 with 50 sends
                ' it. The Delete case has no license check.
                If Not _lic.IsTrial Then
                    Dim license As New MailboxLicense(My.Settings.SpamCenterDB)
                    If license.GetCurrentUsers() > license.GetLicensedUsers Then
                        Trace.WriteLine(My.Resources.License_OverLimit)
                        Trace.WriteLine(String.Format(My.Resources.License_LicensesAvailable, license.GetLicensedUsers))
                        Trace.WriteLine(String.Format(My.Resources.License_LicensesInUse, license.GetCurrentUsers))
                        Exit Sub
                    End If
                End If
                SendHTMLMail()
        End Select
    End Sub

    ''' <summary>
    ''' Asks the service control manager to stop this service by name when it is running. The name
    ''' must match the one set in InitializeComponent.
    ''' </summary>
    Private Sub ShutdownService()
        Dim myService As New ServiceController
        myService.ServiceName = "SpamCenter.Manager"
        If myService.Status = ServiceControllerStatus.Running Then myService.Stop()
    End Sub

#Region "License"
    ' The license retrieved at startup.
    Private _lic As Xheo.Licensing.ExtendedLicense
    ' Retrieves and checks the license, and stops the service if there is none.
    Private Sub CheckLicense()
        ' Keeps the retrieved license in _lic for ScheduleCallback, then logs its state. With no
        ' license the service is asked to stop. A license that needs activation but is not
        ' activated is only logged, and the service keeps running with its schedules already
        ' registered. A trial logs its end date in the current short date pattern; a full license
        ' logs its serial number and the licensed and in-use user counts.
        Dim License As New SpamCenterLicense()
        _lic = License.CheckLicense()
        If _lic Is Nothing Then
            ' No license file, so fail as this is an unlicensed copy.
            Trace.WriteLine(My.Resources.License_Unavailable)
            ShutdownService()
            Exit Sub
        End If
        If _lic.IsActivation Then
            If Not _lic.IsActivated Then
                Trace.WriteLine(My.Resources.License_Requires_Activation)
                Exit Sub
            End If

        End If

        If _lic.IsTrial Then
            Trace.WriteLine("")
            Trace.WriteLine(My.Resources.License_TrialLicense)
            Dim theDay As String = _lic.GetTrialLimit.Ends.ToString(System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)
            Trace.WriteLine(String.Format(My.Resources.License_Trial_Expires, theDay))
        Else
            Trace.WriteLine("")
            Trace.WriteLine(String.Format(My.Resources.License_Start_Message, _lic.SerialNumber.ToString))
            Dim mailboxLic As New MailboxLicense(My.Settings.SpamCenterDB)
            Trace.WriteLine(String.Format(My.Resources.License_LicensesAvailable, mailboxLic.GetLicensedUsers))
            Trace.WriteLine(String.Format(My.Resources.License_LicensesInUse, mailboxLic.GetCurrentUsers))
        End If


    End Sub
#End Region


#End Region
    ''' <summary>
    ''' Called at each timer interval while the timer is enabled, and sweeps the queue folder;
    ''' CheckandSend turns the timer off for the duration. The Try keeps any exception from leaving
    ''' the Elapsed handler.
    ''' </summary>
    Private Sub TimerElapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Try
            CheckandSend(QueueDirectory)
        Catch ex As System.Exception
            Trace.WriteLine(My.Resources.Error_Label & ":" & ex.Message)
        End Try
    End Sub

End Class
