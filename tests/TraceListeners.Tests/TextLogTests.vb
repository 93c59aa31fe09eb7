Imports Welrarel.TraceListeners

Public Class TextLogTests

    ''' <summary>
    ''' Each test gets its own empty temp folder, so log files from other tests or runs cannot
    ''' affect its checks.
    ''' </summary>
    Private Shared Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "sc-log-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub TraceLinesLandInTheConfiguredFile()
        Dim d = NewDir()
        Dim listener As New TextLogTraceListener("directoryName=" & d & ", maxFileSize=1, maxFileCount=3, filePrefix=Agent")
        Trace.Listeners.Add(listener)
        Try
            Trace.WriteLine("first line", "Info")
        Finally
            Trace.Listeners.Remove(listener)
            ' The listener is closed before its file is read back below.
            listener.Close()
        End Try
        ' The file name is filePrefix followed by ".log".
        Assert.Contains("first line", File.ReadAllText(Path.Combine(d, "Agent.log")))
    End Sub

    ' app.config declares the listener "log" without initializeData: it logs to its default file.
    <Fact>
    Public Sub ListenerDeclaredWithoutInitializeDataLogsToItsDefaultFile()
        Dim token = Guid.NewGuid().ToString()
        ' Uses the listener that app.config installs on Trace.Listeners, not one made here.
        Trace.WriteLine(token)
        Dim log = CType(Trace.Listeners("log"), TextLogTraceListener)
        ' Opened with FileShare.ReadWrite so the read can succeed while the still-registered
        ' listener may hold the file open.
        Using r As New StreamReader(New FileStream(Path.Combine(log.Directory, "Welrarel.log"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Assert.Contains(token, r.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ALogFileThatCannotBeOpenedDropsLinesInsteadOfThrowing()
        Dim d = NewDir()
        ' Holding Held.log with write access and only FileShare.Read keeps the listener from
        ' opening it for writing.
        Using other As New FileStream(Path.Combine(d, "Held.log"), FileMode.Create, FileAccess.Write, FileShare.Read) ' as a second instance holds it
            Dim listener As New TextLogTraceListener("directoryName=" & d & ", filePrefix=Held")
            ' Record.Exception returns Nothing when the call does not throw.
            Assert.Null(Record.Exception(Sub() listener.WriteLine("dropped")))
            listener.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FileRotatesIntoNumberedBackupsAndKeepsAtMostMaxNumber()
        Dim d = NewDir()
        Dim listener As New TextLogTraceListener("directoryName=" & d & ", maxFileSize=1, maxFileCount=2, filePrefix=Rot")
        ' Forty lines of about 208 characters, roughly 8 KB in all, are far above maxFileSize=1,
        ' so the file has to rotate several times.
        For i = 1 To 40
            listener.WriteLine("line " & i.ToString("000") & New String("x"c, 200))
        Next
        listener.Close()
        Assert.True(File.Exists(Path.Combine(d, "Rot.log")))
        Assert.True(File.Exists(Path.Combine(d, "Rot01.log")))
        Assert.Contains("line 040", File.ReadAllText(Path.Combine(d, "Rot.log")))
        Assert.DoesNotContain("line 040", File.ReadAllText(Path.Combine(d, "Rot01.log")))
        ' maxFileCount=2: backup 02 is deleted before each rotation, so none above 02 is left.
        Assert.False(File.Exists(Path.Combine(d, "Rot03.log")))
        ' The current file may exceed 1024 bytes only by less than one written line, as the
        ' 300-byte slack allows.
        Assert.True(New FileInfo(Path.Combine(d, "Rot.log")).Length <= 1024 + 300)
    End Sub
End Class
