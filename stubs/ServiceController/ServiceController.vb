' Stand-in for System.ServiceProcess.ServiceController, whose members all throw under Mono.
' It controls a service as it runs here: "Welrarel.<ServiceName>.exe" beside the program, run by
' mono-service, whose lock file (/tmp/<exe>.lock) holds the process id.
Imports System.IO

Namespace System.ServiceProcess

    ''' <summary>
    ''' Has no Paused, PausePending or ContinuePending, which the framework's enum has.
    ''' </summary>
    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
    End Enum

    Public Class ServiceController
        Inherits ComponentModel.Component

        Public Property ServiceName As String

        Private ReadOnly Property Exe As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Welrarel." & ServiceName & ".exe")
            End Get
        End Property

        Private ReadOnly Property LockFile As String
            Get
                Return Path.Combine(Path.GetTempPath(), Path.GetFileName(Exe) & ".lock")
            End Get
        End Property

        Private Function ProcessId() As Integer
            Dim id As Integer
            If File.Exists(LockFile) AndAlso Integer.TryParse(File.ReadAllText(LockFile).Trim(), id) AndAlso Directory.Exists("/proc/" & id) Then Return id
            Return 0
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If Not File.Exists(Exe) Then Throw New InvalidOperationException("Service " & ServiceName & " was not found.")
                ' Read afresh on each call and only ever Running or Stopped here, whereas the
                ' framework caches the status until Refresh and also reports pending states.
                Return If(ProcessId() <> 0, ServiceControllerStatus.Running, ServiceControllerStatus.Stopped)
            End Get
        End Property

        Public Sub Start()
            If Status = ServiceControllerStatus.Running Then Throw New InvalidOperationException(ServiceName & " is already running.")
            File.Delete(LockFile) ' left by a process that ended without removing it; mono-service refuses to start while it exists
            Process.Start("mono-service", "-l:" & LockFile & " -d:" & Path.GetDirectoryName(Exe) & " " & Exe).WaitForExit()
        End Sub

        Public Sub [Stop]()
            Dim id = ProcessId()
            If id = 0 Then Throw New InvalidOperationException(ServiceName & " is not running.")
            Process.Start("kill", id.ToString()).WaitForExit()
        End Sub

        Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus, timeout As TimeSpan)
            Dim limit = DateTime.Now + timeout
            Do Until Status = desiredStatus
                If DateTime.Now > limit Then Throw New TimeoutException("Timed out waiting for " & ServiceName & " to be " & desiredStatus.ToString())
                Threading.Thread.Sleep(250)
            Loop
        End Sub
    End Class
End Namespace
