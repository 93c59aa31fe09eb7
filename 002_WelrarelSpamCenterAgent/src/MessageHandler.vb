' Filters incoming mail against per-site and per-mailbox rules, then releases each message to a
' pickup directory, discards it, or stores it in a quarantine database. Messages arrive in two
' ways. ProcessPop3Server fetches raw text from a POP3 mailbox and hands a parsed Message to
' ProcessNewMessage; otherwise a file path goes to the String overload, which parses the file
' itself. Both overloads apply the same ordered checks: recipient address, site lookup, optional
' directory validation, site white list, site SCL limit and site black list, then the mailbox's
' quarantine setting, white list, SCL limit and black list, and finally AddMessageToDb. Messages
' that raise errors are kept in a badmail folder beside the executing assembly, and that folder is
' pruned by age each time one is added.
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports System.Web.Security

''' <summary>
''' Its only instance state is the pickup directory and one field for the message being handled;
''' each Process call creates its own helpers and performance counters.
''' </summary>
Public Class MessageHandler
    ''' <summary>
    ''' Directory passed to ReturnMessagetoPickup when a message is released. GetConfigData sets it
    ''' once, and it stays Nothing if the resubPickupDir app setting is absent.
    ''' </summary>
    Private ResubDir As String
    ''' <summary>
    ''' The file overload of ProcessNewMessage sets this to the message it parses. The Message
    ''' overload has a parameter with the same name, which hides this field inside that method.
    ''' </summary>
    Private ParsedMail As Message
    ''' <summary>
    ''' Shared by every instance, its level comes from the LoggingLevel switch in the application
    ''' configuration and gates all tracing here. Checks written as = Verbose and &gt;= Verbose
    ''' behave the same, because Verbose is the highest TraceLevel.
    ''' </summary>
    Friend Shared CurrentLevel As New TraceSwitch("LoggingLevel", "Level of information to record")

    ''' <summary>
    ''' Hooks the AppDomain's unhandled-exception event before reading configuration, so later
    ''' failures anywhere in the process are traced. Each new instance adds one more handler.
    ''' </summary>
    Public Sub New()
        Dim MyDomain As AppDomain = AppDomain.CurrentDomain
        AddHandler MyDomain.UnhandledException, AddressOf OnError
        GetConfigData()
    End Sub

    ''' <summary>
    ''' Only writes trace lines; it cannot stop termination. It reports e.IsTerminating to show
    ''' whether the runtime is ending the process.
    ''' </summary>
    Public Sub OnError(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ' Wrapping ExceptionObject.ToString in a new Exception makes ex.Message equal that full
        ' text. For an Exception object, that text includes its type, message and stack trace.
        Dim ex As New Exception(e.ExceptionObject.ToString)
        Trace.WriteLine("Unhandled exception: " & ex.Message)
        Trace.WriteLine("CLR Terminating: " & e.IsTerminating.ToString)
    End Sub

    ''' <summary>
    ''' Reads settings inside a Try, so a configuration error only produces a trace line. In that
    ''' case ResubDir keeps whatever was assigned before the failure.
    ''' </summary>
    Private Sub GetConfigData()
        Try
            ResubDir = ConfigurationManager.AppSettings("resubPickupDir")
            Dim SpamCenterDB As String = My.Settings.SpamCenterDB
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Error getting config data")
        End Try
    End Sub

    ''' <summary>
    ''' Runs one pass over a POP3 mailbox: connect, list message IDs, then fetch, process and delete
    ''' each message in turn, then disconnect. An exception outside the per-message handler ends the
    ''' pass in the empty outer Catch. Messages not yet reached stay on the server for a later pass.
    ''' </summary>
    Public Function ProcessPop3Server(ByVal Server As Agent_Service.Pop3Server) As Boolean

        ' Opened writable here because failed messages are counted in this method, not in
        ' ProcessNewMessage.
        Dim badMailCounter As New PerformanceCounter("Welrarel SpamCenter", "badmail", False)
        Dim blowfish As New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter")
        Dim messageTicket As Integer
        Dim messageString As String
        Dim rawMessage As IO.MemoryStream
        Dim parsedMessage As Message
        Dim connectionResult As Boolean
        Dim client As Welrarel.Email.Pop3.Pop3MailClient
        Dim deletionResult As Boolean

        Try
            ' The stored server password is passed through blowfish.Decrypt before the client gets
            ' it. The same key string is used for site passwords further down.
            client = New Welrarel.Email.Pop3.Pop3MailClient(Server.ServerName, Server.Port, Server.UseSsl, Server.UserName, blowfish.Decrypt(Server.Password))
            connectionResult = client.Connect

            If CurrentLevel.Level >= TraceLevel.Verbose Then
                Trace.WriteLine(String.Format("Connecting to server {0}", Server.ServerName))
            End If

            Dim fileTickets As New List(Of Integer)
            ' All IDs are collected into fileTickets up front, so the loop below works from that
            ' local list while messages are being deleted.
            connectionResult = client.GetEmailIdList(fileTickets)

            If CurrentLevel.Level >= TraceLevel.Verbose Then
                Trace.WriteLine(String.Format("Messages found: {0}", fileTickets.Count))
            End If

            ' An ID whose raw text was fetched is deleted from the server after processing,
            ' whatever the outcome: stored, released, discarded or written to badmail. An ID whose
            ' text comes back Nothing is skipped and stays on the server.
            For Each messageTicket In fileTickets
                messageString = Nothing
                connectionResult = client.GetRawEmail(messageTicket, messageString)

                If Not messageString Is Nothing Then
                    ' The raw text is re-encoded as UTF-8 bytes so that Message can parse it from
                    ' a stream.
                    rawMessage = New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(messageString))
                    rawMessage.Position = 0

                    parsedMessage = Nothing
                    Try
                        ' Parsing and all filtering run inside this Try. An exception from either
                        ' one keeps the loop going and sends the raw text to badmail.
                        parsedMessage = New Message(rawMessage)
                        ProcessNewMessage(parsedMessage)
                    Catch ex As Exception
                        ' Counts the failure on the badmail performance counter. The stack trace
                        ' is written only at Verbose level.
                        badMailCounter.Increment()
                        Trace.WriteLine(My.Resources.MessageProcessingError & ": " & ex.Message.ToString)
                        If CurrentLevel.Level = TraceLevel.Verbose Then
                            Trace.WriteLine(ex.StackTrace)
                        End If
                        Trace.WriteLine(My.Resources.MoveToBadmail)

                        Dim badWriter As IO.StreamWriter
                        ' The badmail folder sits beside the executing assembly.
                        Dim myPath As String = Reflection.Assembly.GetExecutingAssembly().Location
                        myPath = IO.Path.GetDirectoryName(myPath)
                        ' Each failed message gets a new file name from a GUID in N format (32 hex
                        ' digits, no hyphens), so failures do not overwrite each other.
                        ' UTF8Encoding(False) writes no byte order mark. The badmail directory
                        ' must already exist; otherwise this throws and the outer Catch ends the
                        ' whole pass.
                        badWriter = New IO.StreamWriter(IO.Path.Combine(myPath, "badmail", Guid.NewGuid.ToString("N") & ".eml"), False, New System.Text.UTF8Encoding(False))
                        badWriter.Write(messageString)
                        badWriter.Flush()
                        badWriter.Close()
                        badWriter = Nothing

                        'cleaning up the badmail dir
                        ' don't keep files past badMailMaximumAge
                        Dim files() As String = IO.Directory.GetFiles(IO.Path.Combine(myPath, "badmail"))

                        ' Pruning happens only when a message fails. With badMailMaximumAge set to
                        ' 14, the cutoff is Now minus 14 days: a file created 15 days ago is
                        ' deleted and one created 13 days ago stays. The setting must parse as an
                        ' integer, or CInt throws here.
                        For Each myFile As String In files
                            Dim fileInfo = New IO.FileInfo(myFile)
                            If fileInfo.CreationTime < Now.AddDays(-1 * CInt(ConfigurationManager.AppSettings("badMailMaximumAge"))) Then fileInfo.Delete()
                        Next
                    End Try
                    'delete the email in any case
                    deletionResult = client.DeleteEmail(messageTicket)
                End If

            Next
            ' Reached only when the loop finishes without an exception escaping the per-message
            ' handler.
            connectionResult = client.Disconnect
        Catch ex As Exception
        End Try


    End Function

    ''' <summary>
    ''' Filters one already-parsed message for the POP3 path and has no delete step of its own. A
    ''' message that is neither released to the pickup directory nor stored in the database is
    ''' simply not acted on. The caller then removes it from the server.
    ''' </summary>
    Public Function ProcessNewMessage(ByVal ParsedMail As Message) As Boolean
        Dim mh As New MailHelper

        'instantiate perf counters
        Dim messagesCounter As New PerformanceCounter("Welrarel SpamCenter", "messages", False)
        ' Every counter is opened writable on the same category, and each call to this method
        ' creates fresh instances.
        Dim systemWhiteCount As New PerformanceCounter("Welrarel SpamCenter", "systemWhiteList", False)
        Dim userWhiteCount As New PerformanceCounter("Welrarel SpamCenter", "userWhiteList", False)
        Dim systemBlackCount As New PerformanceCounter("Welrarel SpamCenter", "systemBlackList", False)
        Dim userBlackCount As New PerformanceCounter("Welrarel SpamCenter", "userBlackList", False)
        Dim systemSCLCount As New PerformanceCounter("Welrarel SpamCenter", "systemSCL", False)
        Dim userSCLCount As New PerformanceCounter("Welrarel SpamCenter", "userSCL", False)
        Dim badMailCounter As New PerformanceCounter("Welrarel SpamCenter", "badmail", False)
        Dim noMailboxCounter As New PerformanceCounter("Welrarel SpamCenter", "badAddresses", False)
        Dim procTimeCounter As New PerformanceCounter("Welrarel SpamCenter", "processingTime", False)
        Dim msPerSecCounter As New PerformanceCounter("Welrarel SpamCenter", "messages/second", False)

        Dim msCounter As CounterSample
        Dim msCounter1 As CounterSample

        Dim processingStart As DateTime

        Try
            ' Takes a sample, adds one to the total message count, and samples again.
            ' ComputeCounter therefore sees exactly one message between the two samples, and the
            ' messages/second counter gets the rate over that short gap.
            msCounter = messagesCounter.NextSample
            messagesCounter.Increment()
            msCounter1 = messagesCounter.NextSample
            msPerSecCounter.RawValue = ComputeCounter(msCounter, msCounter1)

            ' Start time for the processing-time counter written in the Finally block. Everything
            ' after this point is timed, including the exception path.
            processingStart = Now

            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.ProcessingFile, ParsedMail.Subject))
            End If

            ' The sender is wrapped once here and reused by AddMessageToDb. The subject is trimmed
            ' and the received date converted to local time before any check runs.
            Dim fromAddress As New Mailbox(ParsedMail.Sender)

            Dim siteOptions As SiteOptions
            Dim subject As String = ParsedMail.Subject.Trim()
            Dim receivedDate As DateTime = ParsedMail.ReceivedDate.ToLocalTime()
            Dim SCL As Byte = ParsedMail.SCL
            Dim toArray As New ArrayList
            ' Receivers replaces the freshly created ArrayList. The loop below treats each entry
            ' as a String address.
            toArray = ParsedMail.Receivers

            Dim recipient As String
            ' Each recipient is checked on its own, but any Exit Try inside this loop leaves the
            ' whole Try, so the remaining recipients are not processed. Continue For moves on to
            ' the next recipient. For example, with recipients a, b and c, a site white-list hit
            ' on a releases the message once, and b and c are never checked.
            For Each recipient In toArray
                If recipient.IndexOf("@") = -1 Then
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.Write(String.Format(My.Resources.IncompleteAddress, recipient))
                    End If
                    ' An address without @ ends processing for this recipient and every later one,
                    ' and nothing is released or stored.
                    Exit Try
                End If

                'get the siteID and deal with the email
                Dim siteID As Guid
                ' GetSiteID maps the address to a site, and Guid.Empty means no site owns it.
                siteID = mh.GetSiteID(recipient)

                'if siteID is empty then mailbox doesn't actually exist!!
                If siteID = Guid.Empty Then
                    ' Counted as a bad address, and the loop goes on to the next recipient.
                    noMailboxCounter.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.NoSite, ParsedMail.Subject))
                    End If
                    Continue For
                Else
                    ' Get site options
                    siteOptions = New SiteOptions(siteID)
                End If

                ' ShowADAuth controls recipient validation. With "always", every recipient is
                ' validated through AdUtils. With "choose", validation runs only when the site's
                ' UseAdAuthentication is set. Any other value skips validation. If the setting is
                ' absent, calling ToLower on Nothing throws and the message goes to the Catch
                ' below.
                Dim blowfish As New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter")
                'if we are configured to check for valid email addreses in AD, so check appropriately
                If ConfigurationManager.AppSettings("ShowADAuth").ToLower = "always" Then
                    'need to create an AD object from scratch here as the user ID is derived from the 'validated' email address

                    Dim AD As Welrarel.ActiveDirectory.AdUtils
                    ' In always mode the directory object is built without a server. Credentials
                    ' are applied only when user, password and domain are all non-Nothing, so an
                    ' empty string still counts as present here.
                    AD = New Welrarel.ActiveDirectory.AdUtils
                    'If we have a user and password for the LDAP query, go set them.
                    If siteOptions.AdUser IsNot Nothing And siteOptions.AdPassword IsNot Nothing And siteOptions.AdDomain IsNot Nothing Then
                        AD.Domain = siteOptions.AdDomain
                        AD.User = siteOptions.AdUser
                        AD.Password = blowfish.Decrypt(siteOptions.AdPassword)
                    End If

                    ' A recipient the directory rejects is counted as a bad address and skipped.
                    ' Later recipients can still be handled.
                    If Not AD.IsValidEmail(recipient) Then
                        noMailboxCounter.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.InvalidAddress, recipient))
                        End If
                        Continue For
                    End If
                End If

                'are we configured to check with AD? If so check for that option
                If ConfigurationManager.AppSettings("ShowADAuth").ToLowerInvariant = "choose" Then
                    ' In choose mode the directory object is built with the site's AdServer, and
                    ' only for sites that opted in.
                    If siteOptions.UseAdAuthentication Then
                        Dim AD As Welrarel.ActiveDirectory.AdUtils

                        'This is a little parinoid, but we're paranoid programmers after all
                        AD = New Welrarel.ActiveDirectory.AdUtils(siteOptions.AdServer)
                        'If we have a user and password for the LDAP query, go set them.
                        If siteOptions.AdUser IsNot Nothing And siteOptions.AdPassword IsNot Nothing And siteOptions.AdDomain IsNot Nothing Then
                            AD.Domain = siteOptions.AdDomain
                            AD.User = siteOptions.AdUser
                            AD.Password = blowfish.Decrypt(siteOptions.AdPassword)
                        End If

                        If Not AD.IsValidEmail(recipient) Then
                            noMailboxCounter.Increment()
                            If CurrentLevel.Level >= TraceLevel.Info Then
                                Trace.WriteLine(String.Format(My.Resources.InvalidAddress, recipient))
                            End If
                            Continue For
                        End If

                    End If
                End If
                'END OF AD STUFF

                'check site whitelist
                If SiteWhiteList(siteID, ParsedMail) Then
                    ' A site white-list match releases the message to ResubDir and stops
                    ' processing for every remaining recipient.
                    systemWhiteCount.Increment()
                    mh.ReturnMessagetoPickup(ParsedMail, ResubDir)
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.SiteWhiteList, ParsedMail.Subject))
                    End If
                    Exit Try
                End If

                'check scl
                If SCL > siteOptions.MaximumSCL Then
                    ' Example: SCL 7 against a site MaximumSCL of 5 is counted here and stops
                    ' processing. The message is neither released nor stored, so it is gone once
                    ' the caller deletes it from the server. An SCL equal to the maximum passes.
                    systemSCLCount.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.SiteSCL, ParsedMail.Subject))
                    End If
                    Exit Try
                End If

                'check site blacklist
                If SiteBlackList(siteID, ParsedMail) Then
                    ' A site black-list match also stops processing without releasing or storing
                    ' the message.
                    systemBlackCount.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.SiteBlackList, ParsedMail.Subject))
                    End If
                    Exit Try
                End If

                'at this point we have a valid site, we have a sender, we have a recipient and we have no match against the white & black lists.

                Dim userID As Guid = mh.GetUserID(recipient, siteOptions)
                'check if the mailbox would accept this message for quarantine. we figure this by looking to see if deleteDays is set

                If Not mailboxAcceptsQuarantine(userID) Then
                    ' Only the first matching mailbox branch acts. No quarantine releases the
                    ' message; a white-list hit releases it; the SCL limit and the black list
                    ' discard it by doing nothing; a message passing all of them is stored. A
                    ' mailbox that keeps no quarantine never reaches its own lists or SCL limit.
                    mh.ReturnMessagetoPickup(ParsedMail, ResubDir)
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.NoQuarantine, ParsedMail.Subject))
                    End If
                ElseIf InWhiteList(userID, ParsedMail) Then ' is the sender in the white list?
                    ' A mailbox white-list hit takes precedence over that mailbox's SCL limit and
                    ' black list, because those branches are never reached.
                    userWhiteCount.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxWhiteList, ParsedMail.Subject))
                    End If
                    mh.ReturnMessagetoPickup(ParsedMail, ResubDir)
                ElseIf ExceedsUserSCL(userID, SCL) Then ' is the message over the mailbox SCL?
                    ' Over the mailbox limit, the message is only counted: it is not stored and
                    ' not released.
                    userSCLCount.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxSCL, ParsedMail.Subject))
                    End If
                ElseIf InBlackList(userID, ParsedMail) Then ' is the sender in the mailbox blocked senders list?
                    userBlackCount.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxBlackList, ParsedMail.Subject))
                    End If
                Else ' add the message
                    Dim addOk As Boolean
                    ' AddMessageToDb catches its own errors and returns False. A failed insert is
                    ' therefore only traced and never reaches the badmail handler.
                    addOk = AddMessageToDb(userID, fromAddress, receivedDate, SCL, subject, ParsedMail)
                    If addOk Then
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.AddingToDB, ParsedMail.Subject))
                        End If
                    Else
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.CouldNotAdd, ParsedMail.Subject))
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' Every exception raised after parsing is logged here and passed on, so
            ' ProcessPop3Server's badmail handler keeps the message before it is deleted.
            Trace.WriteLine(String.Format(My.Resources.CouldNotAdd, ParsedMail.Subject))
            ' Throw with no operand rethrows the same exception with its original stack trace.
            Throw
        Finally
            ' Runs on every exit, including Exit Try and the rethrow, so the processing-time
            ' counter and the ProcessedOK line are written even for failed messages.
            Dim processingInterval As TimeSpan = Now.Subtract(processingStart)
            ' TotalMilliseconds is a Double assigned to the counter's Long raw value, so fractions
            ' are rounded; 12.4 ms is recorded as 12.
            procTimeCounter.RawValue = processingInterval.TotalMilliseconds
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.ProcessedOK, ParsedMail.Subject, processingInterval.TotalMilliseconds))
            End If
        End Try
        ParsedMail = Nothing
    End Function

    ''' <summary>
    ''' Filters a message held in a file. Unlike the Message overload, it owns that file: the
    ''' Finally block deletes it on every exit unless an IOException was caught. The checks and
    ''' their order match that overload, with explicit deletes on the discard paths and a size limit
    ''' applied before parsing.
    ''' </summary>
    Public Function ProcessNewMessage(ByVal MyFile As String) As Boolean

        Dim myFileName As String
        ' Only the name part is used in trace lines and as the badmail copy's name.
        myFileName = IO.Path.GetFileName(MyFile)

        Dim mh As New MailHelper

        'instantiate perf counters
        Dim messagesCounter As New PerformanceCounter("Welrarel SpamCenter", "messages", False)
        Dim systemWhiteCount As New PerformanceCounter("Welrarel SpamCenter", "systemWhiteList", False)
        Dim userWhiteCount As New PerformanceCounter("Welrarel SpamCenter", "userWhiteList", False)
        Dim systemBlackCount As New PerformanceCounter("Welrarel SpamCenter", "systemBlackList", False)
        Dim userBlackCount As New PerformanceCounter("Welrarel SpamCenter", "userBlackList", False)
        Dim systemSCLCount As New PerformanceCounter("Welrarel SpamCenter", "systemSCL", False)
        Dim userSCLCount As New PerformanceCounter("Welrarel SpamCenter", "userSCL", False)
        Dim badMailCounter As New PerformanceCounter("Welrarel SpamCenter", "badmail", False)
        Dim noMailboxCounter As New PerformanceCounter("Welrarel SpamCenter", "badAddresses", False)
        Dim procTimeCounter As New PerformanceCounter("Welrarel SpamCenter", "processingTime", False)
        Dim msPerSecCounter As New PerformanceCounter("Welrarel SpamCenter", "messages/second", False)
        Dim msCounter As CounterSample
        Dim msCounter1 As CounterSample

        Dim processingStart As DateTime
        ' Set only by the IOException handler, so that the Finally block skips deleting the file.
        Dim failedDelete As Boolean

        Try
            ' Same before-and-after sampling as the Message overload, counting one message per
            ' call.
            msCounter = messagesCounter.NextSample
            messagesCounter.Increment()
            msCounter1 = messagesCounter.NextSample
            msPerSecCounter.RawValue = ComputeCounter(msCounter, msCounter1)

            ' Timing starts before the size check, so oversized files are timed too.
            processingStart = Now

            Dim f As New IO.FileInfo(MyFile)

            'If the file is too large permanently hold it.
            'The default limit is 150KB
            If f.Length > 153600 Then
                ' 153600 bytes is 150 × 1024. A 160,000-byte file is returned to the pickup
                ' directory unparsed and unfiltered, while a file of exactly 153,600 bytes is
                ' processed.
                mh.ReturnMessagetoPickup(MyFile, ResubDir)
                Exit Try
            End If

            ' Assigns the instance field rather than a local, so the parsed message stays on the
            ' instance until the end of this method.
            ParsedMail = New Message(MyFile)
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.ProcessingFile, myFileName))
            End If

            Dim fromAddress As New Mailbox(ParsedMail.Sender)

            Dim subject As String = ParsedMail.Subject.Trim()
            Dim receivedDate As DateTime = ParsedMail.ReceivedDate.ToLocalTime()
            Dim SCL As Byte = ParsedMail.SCL
            Dim toArray As New ArrayList
            toArray = ParsedMail.Receivers

            Dim recipient As String
            For Each recipient In toArray
                If recipient.IndexOf("@") = -1 Then
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.Write(String.Format(My.Resources.IncompleteAddress, recipient))
                    End If
                    ' The file is deleted and processing stops for every recipient.
                    IO.File.Delete(MyFile)
                    Exit Try
                End If

                'get the siteID and deal with the email
                Dim siteID As Guid
                siteID = mh.GetSiteID(recipient)

                'if siteID is empty then mailbox doesn't actually exist!!
                If siteID = Guid.Empty Then
                    noMailboxCounter.Increment()
                    If CurrentLevel.Level >= TraceLevel.Info Then
                        Trace.WriteLine(String.Format(My.Resources.NoSite, myFileName))
                    End If
                    Continue For
                Else

                    Dim siteOptions As SiteOptions
                    ' Site options and the Blowfish helper are created only after a site is found,
                    ' and they exist only inside this branch.
                    siteOptions = New SiteOptions(siteID)
                    Dim blowfish As New Welrarel.SpamCenter.Common.Encryption.BlowfishSimple("SpamCenter")
                    'if we are configured to alway check with AD, then do that.
                    If ConfigurationManager.AppSettings("ShowADAuth").ToLower = "always" Then
                        Dim AD As Welrarel.ActiveDirectory.AdUtils

                        'This is a little parinoid, but we're paranoid programmers after all
                        AD = New Welrarel.ActiveDirectory.AdUtils
                        'If we have a user and password for the LDAP query, go set them.
                        If Not String.IsNullOrEmpty(siteOptions.AdUser) And Not String.IsNullOrEmpty(siteOptions.AdPassword) And Not String.IsNullOrEmpty(siteOptions.AdDomain) Then
                            ' Unlike the Message overload, empty strings count as missing here.
                            ' The site's AdServer is applied along with the credentials.
                            AD.Domain = siteOptions.AdDomain
                            AD.User = siteOptions.AdUser
                            AD.Password = blowfish.Decrypt(siteOptions.AdPassword)
                            AD.AdServer = siteOptions.AdServer
                        End If

                        If Not AD.IsValidEmail(recipient) Then
                            noMailboxCounter.Increment()
                            If CurrentLevel.Level >= TraceLevel.Info Then
                                Trace.WriteLine(String.Format(My.Resources.InvalidAddress, recipient))
                            End If
                            Continue For
                        End If

                    End If

                    'are we configured to check with AD? If so check for that option
                    If ConfigurationManager.AppSettings("ShowADAuth").ToLowerInvariant = "choose" Then
                        ' Choose mode passes AdServer to the constructor and, when credentials are
                        ' set, to the AdServer property as well.
                        If siteOptions.UseAdAuthentication Then
                            Dim AD As Welrarel.ActiveDirectory.AdUtils

                            'This is a little parinoid, but we're paranoid programmers after all
                            AD = New Welrarel.ActiveDirectory.AdUtils(siteOptions.AdServer)
                            'If we have a user and password for the LDAP query, go set them.
                            If Not String.IsNullOrEmpty(siteOptions.AdUser) And Not String.IsNullOrEmpty(siteOptions.AdPassword) And Not String.IsNullOrEmpty(siteOptions.AdDomain) Then
                                AD.Domain = siteOptions.AdDomain
                                AD.User = siteOptions.AdUser
                                AD.Password = blowfish.Decrypt(siteOptions.AdPassword)
                                AD.AdServer = siteOptions.AdServer
                            End If

                            If Not AD.IsValidEmail(recipient) Then
                                noMailboxCounter.Increment()
                                If CurrentLevel.Level >= TraceLevel.Info Then
                                    Trace.WriteLine(String.Format(My.Resources.InvalidAddress, recipient))
                                End If
                                Continue For
                            End If

                        End If
                    End If
                    'END OF AD STUFF

                    'check site whitelist
                    If SiteWhiteList(siteID, ParsedMail) Then
                        systemWhiteCount.Increment()
                        ' The file is handed to ReturnMessagetoPickup. If it is still at MyFile
                        ' afterwards, the Finally block deletes it.
                        mh.ReturnMessagetoPickup(MyFile, ResubDir)
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.SiteWhiteList, myFileName))
                        End If
                        Exit Try
                    End If

                    'check scl
                    If SCL > siteOptions.MaximumSCL Then
                        systemSCLCount.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.SiteSCL, myFileName))
                        End If
                        ' Deleted here directly, so the File.Exists check in the Finally block
                        ' finds nothing left to delete.
                        IO.File.Delete(MyFile)
                        Exit Try
                    End If

                    'check site blacklist
                    If SiteBlackList(siteID, ParsedMail) Then
                        systemBlackCount.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.SiteBlackList, myFileName))
                        End If
                        ' Same explicit delete as the SCL branch, followed by leaving the Try for
                        ' all recipients.
                        IO.File.Delete(MyFile)
                        Exit Try
                    End If

                    'at this point we have a valid site, we have a sender, we have a recipient and we have no match against the white & black lists.

                    Dim userID As Guid = mh.GetUserID(recipient, siteOptions)
                    'added a routine to check if the mailbox would accept this message for quarantine. This is a bit of a toss as the solution really is to use separate databases for 'pool' configured mailboxes. We can do that in a future enhancement for multi-node. But this should work in the meantime and account for all scenarios.

                    If Not mailboxAcceptsQuarantine(userID) Then
                        ' Released the same way as the white-list branches; the Finally block then
                        ' removes MyFile if it still exists.
                        mh.ReturnMessagetoPickup(MyFile, ResubDir)
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.NoQuarantine, myFileName))
                        End If
                    ElseIf InWhiteList(userID, ParsedMail) Then ' is the sender in the white list?
                        userWhiteCount.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.MailboxWhiteList, myFileName))
                        End If
                        mh.ReturnMessagetoPickup(MyFile, ResubDir)
                    ElseIf ExceedsUserSCL(userID, SCL) Then ' is the message over the mailbox SCL?
                        userSCLCount.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.MailboxSCL, myFileName))
                        End If
                    ElseIf InBlackList(userID, ParsedMail) Then ' is the sender in the mailbox blocked senders list?
                        userBlackCount.Increment()
                        If CurrentLevel.Level >= TraceLevel.Info Then
                            Trace.WriteLine(String.Format(My.Resources.MailboxBlackList, myFileName))
                        End If
                    Else 'add the message
                        Dim addOk As Boolean
                        ' Passes the file path, so the stored body is the file's full text rather
                        ' than the parsed message.
                        addOk = AddMessageToDb(userID, fromAddress, receivedDate, SCL, subject, MyFile)
                        If addOk Then
                            If CurrentLevel.Level >= TraceLevel.Info Then
                                Trace.WriteLine(String.Format(My.Resources.AddingToDB, myFileName))
                            End If
                        Else
                            If CurrentLevel.Level >= TraceLevel.Info Then
                                Trace.WriteLine(String.Format(My.Resources.CouldNotAdd, myFileName))
                            End If
                        End If
                    End If
                End If
            Next

        Catch ex As IO.IOException
            ' Any IOException from a step in the Try lands here. It is not traced or counted as
            ' badmail, and the file is left in place for a later attempt.
            failedDelete = True
        Catch ex As Exception
            ' Any other exception counts as badmail. The file is copied, not moved, into the
            ' badmail folder, and the Finally block then deletes the original.
            badMailCounter.Increment()
            Trace.WriteLine(My.Resources.MessageProcessingError & ": " & ex.Message.ToString)
            If CurrentLevel.Level = TraceLevel.Verbose Then
                Trace.WriteLine(ex.StackTrace)
            End If
            Trace.WriteLine(My.Resources.MoveToBadmail)
            Dim myPath As String = Reflection.Assembly.GetExecutingAssembly().Location
            myFileName = IO.Path.GetFileName(MyFile)
            myPath = IO.Path.GetDirectoryName(myPath)
            ' Keeps the original file name and overwrites any badmail file with the same name. The
            ' badmail folder must already exist for the copy to succeed.
            System.IO.File.Copy(MyFile, IO.Path.Combine(myPath, "badmail", myFileName), True)

            ' cleaning up the badmail dir
            ' don't keep files past badMailMaximumAge
            Dim files() As String = IO.Directory.GetFiles(IO.Path.Combine(myPath, "badmail"))

            For Each file As String In files
                Dim fileInfo = New IO.FileInfo(file)
                ' Same age rule as the POP3 path: with badMailMaximumAge 14, files created more
                ' than 14 days ago are removed.
                If fileInfo.CreationTime < Now.AddDays(-1 * CInt(ConfigurationManager.AppSettings("badMailMaximumAge"))) Then fileInfo.Delete()
            Next
        Finally
            ' If an IO error occurred in the main try block, don't try to delete the file again.
            If Not failedDelete Then
                ' Only UnauthorizedAccessException is handled here. Any other exception from
                ' File.Exists or File.Delete leaves the Finally block before the timing lines
                ' below run.
                Try
                    If IO.File.Exists(MyFile) Then
                        IO.File.Delete(MyFile)
                    End If
                Catch ex As UnauthorizedAccessException
                    Trace.WriteLine(String.Format(My.Resources.CouldNotDelete, myFileName))
                    Trace.WriteLine(ex.Message)
                End Try
            End If
            Dim processingInterval As TimeSpan = Now.Subtract(processingStart)
            ' Same rounding of milliseconds to the counter's Long raw value as in the Message
            ' overload.
            procTimeCounter.RawValue = processingInterval.TotalMilliseconds
            If CurrentLevel.Level >= TraceLevel.Info Then
                Trace.WriteLine(String.Format(My.Resources.ProcessedOK, MyFile, processingInterval.TotalMilliseconds))
            End If
        End Try

        ParsedMail = Nothing
    End Function

    ''' <summary>
    ''' Compares the message's SCL with the MaximumSCL of a freshly loaded SiteOptions. Only a
    ''' strictly greater value returns True, so SCL 5 against a maximum of 5 gives False.
    ''' </summary>
    Public Function ExceedsSiteSCL(ByVal SiteId As Guid, ByVal SCL As Short) As Boolean

        Dim options As New SiteOptions(SiteId)
        If CurrentLevel.Level = TraceLevel.Verbose Then
            Trace.WriteLine(My.Resources.MessageSCL & " " & SCL & "; " & My.Resources.MaxSCL & " " & options.MaximumSCL)
        End If

        If SCL > options.MaximumSCL Then Return True

        Return False

    End Function

    Public Function ExceedsUserSCL(ByVal userID As Guid, ByVal SCL As Short) As Boolean

        Dim mailHelper As New MailHelper

        Dim userSCL As Integer
        ' MaxSCL is read as a mailbox property and converted to Integer. Example: SCL 6 with
        ' MaxSCL 4 returns True, while SCL 4 returns False.
        userSCL = mailHelper.GetUserProperty(userID, "MaxSCL")

        If SCL > userSCL Then Return True
        Return False
    End Function

    ''' <summary>
    ''' A site's white list is read through the same per-user queries with the site ID as the owner
    ''' key, so site rules and mailbox rules go through the same table adapters.
    ''' </summary>
    Public Function SiteWhiteList(ByVal SiteId As Guid, ByVal message As Message) As Boolean
        Return InWhiteList(SiteId, message)
    End Function

    ''' <summary>
    ''' Same reuse for the black list: the site ID goes where a user ID is expected.
    ''' </summary>
    Public Function SiteBlackList(ByVal SiteId As Guid, ByVal message As Message) As Boolean
        Return InBlackList(SiteId, message)
    End Function

    ''' <summary>
    ''' Sender rules are checked before phrase rules and the first match returns True. When neither
    ''' matches, the result is False.
    ''' </summary>
    Public Function InWhiteList(ByVal userID As Guid, ByVal message As Message) As Boolean

        Dim wasMatched As Boolean = False

        Dim fromAddress As New Mailbox(message.Sender)

        'check sender white list
        If InSenderWhiteList(userID, fromAddress) Then
            Return True
        End If

        'check phrase white list
        If InPhraseWhiteList(userID, message) Then
            Return True
        End If

        Return wasMatched
    End Function

    Public Function InBlackList(ByVal userID As Guid, ByVal message As Message) As Boolean

        Dim wasMatched As Boolean = False

        Dim fromAddress As New Mailbox(message.Sender)

        'check sender black list
        If InSenderBlackList(userID, fromAddress) Then
            Return True
        End If

        'check phrase black list
        If InPhraseBlackList(userID, message) Then
            Return True
        End If

        Return wasMatched
    End Function

    ''' <summary>
    ''' Each row's target is tested as a case-insensitive pattern against the text of
    ''' Mailbox.ToString. A target containing *.* matches every sender, and because OrElse stops
    ''' there, that target is never parsed as a regex. Rows are tested in table order, and the first
    ''' match ends the loop.
    ''' </summary>
    Private Function InSenderWhiteList(ByVal userID As Guid, ByVal fromAddress As Mailbox) As Boolean
        Dim whiteList As SpamCenterDSTableAdapters.WhiteListTableAdapter = New SpamCenterDSTableAdapters.WhiteListTableAdapter
        Dim WList As SpamCenterDS.WhiteListDataTable = whiteList.GetItemsByUserId(userID)
        Dim matched As Boolean = False

        For Each whitelistRow As SpamCenterDS.WhiteListRow In WList.Rows
            If whitelistRow.target.IndexOf("*.*") > -1 OrElse _
            Regex.IsMatch(fromAddress.ToString, whitelistRow.target, RegexOptions.IgnoreCase) Then

                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    ' The membership lookup happens only at Verbose level. Membership.GetUser
                    ' returns Nothing when no user has this key, which is how the trace text tells
                    ' a site ID apart from a mailbox.
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxSenderWhiteList, mu.Email, fromAddress.ToString))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SiteSenderWhiteList, fromAddress.ToString))
                    End If
                End If

                matched = True
                Exit For
            End If
        Next
        Return matched
    End Function
    ''' <summary>
    ''' Each phrase is a case-insensitive regex tried against the subject, then the text body, then
    ''' the HTML body. Rows are tried in table order, and the first hit in any part ends the search.
    ''' </summary>
    Private Function InPhraseWhiteList(ByVal userID As Guid, ByVal message As Message) As Boolean

        Dim whiteList As SpamCenterDSTableAdapters.WhiteListTableAdapter = New SpamCenterDSTableAdapters.WhiteListTableAdapter
        Dim WList As SpamCenterDS.WhiteListDataTable = whiteList.GetPhrasesByUserId(userID)
        Dim matched As Boolean = False

        For Each whitelistRow As SpamCenterDS.WhiteListRow In WList
            If Regex.IsMatch(message.Subject, whitelistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseWhiteList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseWhiteList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
            If Regex.IsMatch(message.TextBody, whitelistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseWhiteList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseWhiteList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
            If Regex.IsMatch(message.HTMLBody, whitelistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseWhiteList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseWhiteList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
        Next

        Return matched

    End Function

    ''' <summary>
    ''' Works like InSenderWhiteList, except that every target, including one containing *.*, is
    ''' evaluated as a regex.
    ''' </summary>
    Private Function InSenderBlackList(ByVal userID As Guid, ByVal fromAddress As Mailbox) As Boolean
        Dim blackList As SpamCenterDSTableAdapters.BlackListTableAdapter = New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim BList As SpamCenterDS.BlackListDataTable = blackList.GetItemsByUserId(userID)
        Dim matched As Boolean = False

        For Each blacklistRow As SpamCenterDS.BlackListRow In BList.Rows
            If Regex.IsMatch(fromAddress.ToString, blacklistRow.target, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxSenderBlackList, mu.Email, fromAddress.ToString))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SiteSenderBlackList, fromAddress.ToString))
                    End If
                End If
                matched = True
                Exit For
            End If
        Next
        Return matched

    End Function

    ''' <summary>
    ''' Uses the same subject, text body, HTML body order as InPhraseWhiteList, but with the
    ''' black-list phrase rows.
    ''' </summary>
    Private Function InPhraseBlackList(ByVal userID As Guid, ByVal message As Message) As Boolean

        Dim blackList As SpamCenterDSTableAdapters.BlackListTableAdapter = New SpamCenterDSTableAdapters.BlackListTableAdapter
        Dim BList As SpamCenterDS.BlackListDataTable = blackList.GetPhrasesByUserId(userID)
        Dim matched As Boolean = False

        For Each blacklistRow As SpamCenterDS.BlackListRow In BList
            If Regex.IsMatch(message.Subject, blacklistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseBlackList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseBlackList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
            If Regex.IsMatch(message.TextBody, blacklistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseBlackList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseBlackList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
            If Regex.IsMatch(message.HTMLBody, blacklistRow.phrase, RegexOptions.IgnoreCase) Then
                If CurrentLevel.Level = TraceLevel.Verbose Then
                    Dim mu As MembershipUser
                    mu = Membership.GetUser(userID)
                    If mu IsNot Nothing Then
                        Trace.WriteLine(String.Format(My.Resources.MailboxPhraseBlackList, mu.Email, message.Subject))
                    Else
                        Trace.WriteLine(String.Format(My.Resources.SitePhraseBlackList, message.Subject))
                    End If
                End If
                matched = True
                Exit For
            End If
        Next

        Return matched

    End Function

    ''' <summary>
    ''' A mailbox accepts quarantined mail when its DeleteDays property is above zero. A value of 0
    ''' or below returns False, and ProcessNewMessage then releases the message instead.
    ''' </summary>
    Public Function mailboxAcceptsQuarantine(ByVal userID As Guid) As Boolean
        Dim mailHelper As New MailHelper
        Dim DeleteDays As Integer = 7

        ' The property value replaces the initial 7 before the test below.
        DeleteDays = mailHelper.GetUserProperty(userID, "DeleteDays")


        If DeleteDays > 0 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Stores a file-based message for one mailbox. Every exception, whether from the heartbeat,
    ''' the file read or the insert, is traced and turned into False, so the caller keeps going.
    ''' </summary>
    Public Function AddMessageToDb(ByVal userID As Guid, ByVal sender As Mailbox, ByVal recDate As Date, ByVal SCL As Byte, ByVal subject As String, ByVal FileName As String) As Boolean

        Try
            Dim Q As SpamCenterDSTableAdapters.QueriesTableAdapter = New SpamCenterDSTableAdapters.QueriesTableAdapter
            ' Records this machine's lower-cased name through agent_heartbeat before each insert.
            Q.agent_heartbeat(My.Computer.Name.ToLower)

            If CurrentLevel.Level = TraceLevel.Verbose Then
                Dim mu As MembershipUser
                mu = Membership.GetUser(userID)
                If mu IsNot Nothing Then
                    Trace.WriteLine(String.Format(My.Resources.AddingtoDBforMB, mu.Email))
                End If
            End If

            Dim m As SpamCenterDSTableAdapters.MessagesTableAdapter = New SpamCenterDSTableAdapters.MessagesTableAdapter
            ' A received date later than the current time is replaced with Now. For example, a
            ' header dated an hour ahead is stored with the processing time.
            If recDate.ToLocalTime > Now Then recDate = Now
            ' An empty subject is stored as the NoSubject resource text. The caller has already
            ' trimmed the subject, so an all-space subject also ends up here.
            If subject = "" Then subject = My.Resources.NoSubject

            Dim myFile As IO.StreamReader
            Dim messageBody As String
            ' Reads the whole file as UTF-8 into memory as the stored body, and closes it before
            ' the insert.
            myFile = New IO.StreamReader(FileName, System.Text.Encoding.UTF8)
            messageBody = myFile.ReadToEnd
            myFile.Close()
            myFile = Nothing
            m.InsertMessage(userID, sender.ToString, recDate, SCL, subject, messageBody)

            Return True
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as the file overload, except that the stored body is whatever Message.ToString
    ''' returns.
    ''' </summary>
    Public Function AddMessageToDb(ByVal userID As Guid, ByVal sender As Mailbox, ByVal recDate As Date, ByVal SCL As Byte, ByVal subject As String, ByVal Message As Message) As Boolean

        Try
            Dim Q As SpamCenterDSTableAdapters.QueriesTableAdapter = New SpamCenterDSTableAdapters.QueriesTableAdapter
            Q.agent_heartbeat(My.Computer.Name.ToLower)

            If CurrentLevel.Level = TraceLevel.Verbose Then
                Dim mu As MembershipUser
                mu = Membership.GetUser(userID)
                If mu IsNot Nothing Then
                    Trace.WriteLine(String.Format(My.Resources.AddingtoDBforMB, mu.Email))
                End If
            End If

            Dim m As SpamCenterDSTableAdapters.MessagesTableAdapter = New SpamCenterDSTableAdapters.MessagesTableAdapter
            If recDate.ToLocalTime > Now Then recDate = Now
            If subject = "" Then subject = My.Resources.NoSubject

            m.InsertMessage(userID, sender.ToString, recDate, SCL, subject, Message.ToString)

            Return True
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Computes a rate between two samples of one counter: the change in raw value divided by the
    ''' elapsed seconds.
    ''' </summary>
    Private Shared Function ComputeCounter(ByVal s0 As CounterSample, ByVal s1 As CounterSample) As Single
        Dim numerator As Single = s1.RawValue - s0.RawValue
        ' Elapsed seconds are the timestamp difference divided by the counter's SystemFrequency.
        Dim denomenator As Single = CSng(s1.TimeStamp - s0.TimeStamp) / s1.SystemFrequency
        ' Example: a raw change of 1 over a 2,000-tick gap with SystemFrequency 10,000,000 gives 1
        ' / 0.0002 = 5000 per second.
        ComputeCounter = numerator / denomenator
    End Function

End Class
