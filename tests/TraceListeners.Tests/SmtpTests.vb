Imports Welrarel.TraceListeners

' Needs the SMTP server of scripts/smtp-start.sh (127.0.0.1:2525, users trace:secret, domain example.test).
Public Class SmtpTests

    ''' <summary>
    ''' Returns the text of the first mail file containing the token, polling the test server's
    ''' output folder 50 times at 100 ms, so about five seconds, before returning Nothing.
    ''' </summary>
    Private Shared Function Received(token As String) As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binaries' folder, one parent at a time, to the folder holding
        ' SpamCenter.slnx, under which the server's .data/smtp files are found.
        Do Until File.Exists(Path.Combine(dir, "SpamCenter.slnx"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        For i = 1 To 50
            For Each f In IO.Directory.GetFiles(Path.Combine(dir, ".data", "smtp"))
                Dim text = File.ReadAllText(f)
                If text.Contains(token) Then Return text
            Next
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TraceLineArrivesWithSubjectSenderRecipientAndText()
        Dim listener As New SMTPTraceListener("SMTPServer=127.0.0.1, Port=2525, From=agent@example.test, To=admin@example.test, Subject=Agent trace")
        ' A fresh GUID per test lets Received pick out this one mail among every file the server
        ' has written, including those from earlier tests and runs.
        Dim token = Guid.NewGuid().ToString()
        Trace.Listeners.Add(listener)
        Try
            Trace.WriteLine("disk full " & token)
        Finally
            ' Removed in Finally so a failing write never leaves this listener on the shared
            ' Trace.Listeners collection for other tests.
            Trace.Listeners.Remove(listener)
        End Try
        Dim mail = Received(token)
        Assert.NotNull(mail)
        Assert.Contains("X-Envelope-From: agent@example.test", mail)
        Assert.Contains("X-Envelope-To: admin@example.test", mail)
        Assert.Contains("SUBJECT: Agent trace", mail)
        ' With no User or Password given, the server records an empty login, so the header is
        ' followed directly by the line break.
        Assert.Contains("X-Auth-Login: " & vbCrLf, mail)
    End Sub

    <Fact>
    Public Sub WithUserAndPasswordTheServerSeesTheLogin()
        Dim listener As New SMTPTraceListener("SMTPServer=127.0.0.1, Port=2525, From=a@example.test, To=b@example.test, Subject=S, User=trace, Password=secret")
        Dim token = Guid.NewGuid().ToString()
        listener.WriteLine(token)
        Assert.Contains("X-Auth-Login: trace", Received(token))
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedWithTheServersReplyAndNothingIsSent()
        Dim listener As New SMTPTraceListener("SMTPServer=127.0.0.1, Port=2525, From=a@example.test, To=b@example.test, Subject=S, User=trace, Password=wrong")
        Dim token = Guid.NewGuid().ToString()
        ' A 535 reply from the server is expected to surface as an ApplicationException whose
        ' message carries the reply.
        Dim ex = Assert.Throws(Of ApplicationException)(Sub() listener.WriteLine(token))
        Assert.Contains("535", ex.Message)
        ' Here Received waits its full five seconds before returning Nothing.
        Assert.Null(Received(token))
    End Sub

    <Fact>
    Public Sub RefusedRecipientThrowsAndTheNextMessageStillGoesOut()
        ' elsewhere.test is outside the server's example.test domain, so the recipient is refused
        ' with 550.
        Dim listener As New SMTPTraceListener("SMTPServer=127.0.0.1, Port=2525, From=a@example.test, To=b@elsewhere.test, Subject=S")
        Dim ex = Assert.Throws(Of ApplicationException)(Sub() listener.WriteLine("refused"))
        Assert.Contains("550", ex.Message)
        ' The same instance is reused after the failure, showing that a refused message leaves the
        ' listener able to send the next one.
        listener.To = "b@example.test"
        Dim token = Guid.NewGuid().ToString()
        listener.WriteLine(token)
        Assert.NotNull(Received(token))
    End Sub
End Class
