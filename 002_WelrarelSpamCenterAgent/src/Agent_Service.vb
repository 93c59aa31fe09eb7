Imports System.Configuration
Imports Welrarel.SpamCenter.Common

''' <summary>
''' The service "SpamCenter.Agent": every timedcheck × 6 seconds it hands each .eml file of the
''' archive folders and the mail of each POP3 mailbox to MessageHandler.
''' </summary>
Public Class Agent_Service
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' One mailbox of the pop3Servers section. The password is still encrypted.
    ''' </summary>
    Public Class Pop3Server
        Public ServerName, UserName, Password As String
        Public Port As Integer
        Public UseSsl As Boolean
    End Class

    Private WithEvents Timer1 As New System.Timers.Timer With {.AutoReset = False}
    Private Handler As New MessageHandler

    Shared Sub Main()
        System.ServiceProcess.ServiceBase.Run(New Agent_Service)
    End Sub

    ''' <summary>
    ''' Makes the badmail folder and the counter category MessageHandler writes to. Mono keeps such a
    ''' category in the process's own memory, so it is made again in each process.
    ''' </summary>
    Public Sub New()
        Me.ServiceName = "SpamCenter.Agent"
        IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "badmail"))
        If Not PerformanceCounterCategory.Exists("Welrarel SpamCenter") Then
            Dim counters As New CounterCreationDataCollection
            For Each name As String In "messages systemWhiteList userWhiteList systemBlackList userBlackList systemSCL userSCL badmail badAddresses processingTime messages/second".Split(" "c)
                counters.Add(New CounterCreationData(name, "", PerformanceCounterType.NumberOfItems32))
            Next
            PerformanceCounterCategory.Create("Welrarel SpamCenter", "", PerformanceCounterCategoryType.SingleInstance, counters)
        End If
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        Timer1.Interval = CType(ConfigurationManager.AppSettings("timedcheck"), Int32) * 6000
        Timer1.Start()
    End Sub

    Protected Overrides Sub OnStop()
        Timer1.Stop()
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        Try
            CheckMail()
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
        End Try
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' One round: the .eml files of the ";"-separated directories, then each POP3 mailbox.
    ''' </summary>
    Public Sub CheckMail()
        For Each folder As String In ConfigurationManager.AppSettings("directories").Split(";"c)
            If folder <> "" Then
                For Each file As String In IO.Directory.GetFiles(folder, "*.eml")
                    Handler.ProcessNewMessage(file)
                Next
            End If
        Next
        For Each server As ServerElement In CType(ConfigurationManager.GetSection("pop3Servers"), Pop3ServersConfigSection).ServerItems
            Handler.ProcessPop3Server(New Pop3Server With {.ServerName = server.ServerName, .Port = server.Port, .UseSsl = server.UseSsl, .UserName = server.AccountName, .Password = server.Password})
        Next
    End Sub
End Class
