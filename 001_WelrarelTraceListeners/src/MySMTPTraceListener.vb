Imports System
Imports System.Net.Sockets
Imports System.Text
Imports System.IO

''' <summary>
''' Speaks SMTP directly over a TcpClient. Each Write connects, sends the message and quits.
''' </summary>
Public Class SMTPTraceListener : Inherits System.Diagnostics.TraceListener

    ''' <summary>
    ''' Das Tracelisteners from the default application configfile 
    ''' application_name.config
    ''' </summary>
    Sub New()
        MyBase.New()
        Client = New TcpClient
    End Sub

    ''' <summary>
    ''' Das Tracelistener could be initialised with commadelimited string
    ''' </summary>
    ''' <param name="initializationData">property=value pairs, e.g. "SMTPServer=mail, Port=25, From=a@b, To=c@d, Subject=Trace, User=u, Password=p"</param>
    ''' <remarks></remarks>
    Sub New(ByVal initializationData As String)
        MyBase.New()
        Client = New TcpClient
        For Each entry As String In initializationData.Split(","c)
            Dim pair() As String = entry.Split(New Char() {"="c}, 2)
            If pair.Length = 2 Then CallByName(Me, pair(0).Trim, CallType.Let, pair(1).Trim)
        Next
        ' A user in the settings turns authentication on.
        _Authenticate = Not String.IsNullOrEmpty(_User)
    End Sub

    Sub New(ByVal ServerName As String, ByVal Port As Integer)
        MyBase.New()
        Client = New TcpClient
        _Server = ServerName
        _Port = Port
    End Sub

    Sub New(ByVal ServerName As String, ByVal Port As Integer, ByVal User As String, ByVal Pass As String)
        MyBase.New()
        Client = New TcpClient
        _Server = ServerName
        _Port = Port
        _User = User
        _Password = Pass
        ' This constructor, or a User in the initialization data, turns authentication on.
        _Authenticate = True
    End Sub

    Public Overrides Sub Write(ByVal message As String)
        ' Each message is one SMTP session: DATA, header lines, a blank line, the message line,
        ' then the "." terminator, each reply read and checked, and QUIT.
        Connect(_Server, Port)
        Send(MailCommands.Data & ControlChars.CrLf)
        CheckResponse(GetResponse)
        Send(MailCommands.Mailer & ControlChars.CrLf)
        Send(MailCommands.Date & Now.ToLongDateString & ControlChars.CrLf)
        Send(MailCommands.Subject & _Subject & ControlChars.CrLf & ControlChars.CrLf)
        Send(message & ControlChars.CrLf)
        Send(MailCommands.End)
        ' A failing reply closes the client and throws; the next Write connects anew.
        CheckResponse(GetResponse)
        Disconnect()

    End Sub

    Public Overrides Sub WriteLine(ByVal message As String)
        ' No extra line end is added, because Write already ends the message line with CR LF.
        Write(message)
    End Sub

#Region " Public Properties "

    Private _Server As String
    ''' <summary>
    ''' Specifies or gets the MailServer for sending the messages
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SMTPServer() As String
        Get
            Return Me._Server
        End Get
        Set(ByVal Value As String)
            Me._Server = Value
        End Set
    End Property

    Private _Port As Integer
    ''' <summary>
    ''' Specifies or gets the Portnumber of the MailServer for sending the messages
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The default value is Port 25</remarks>
    Public Property Port() As Integer
        Get
            ' For an Integer, Nothing is 0, so an unset or zero port reads back as 25.
            If _Port = Nothing Then
                _Port = 25
            End If
            Return Me._Port
        End Get
        Set(ByVal Value As Integer)
            Me._Port = Value
        End Set
    End Property

    Private _Subject As String
    ''' <summary>
    ''' Secifies or gets the Subject of the Mail if Mail is in use
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Subject() As String
        Get
            Return Me._Subject
        End Get
        Set(ByVal Value As String)
            Me._Subject = Value
        End Set
    End Property

    Private _From As String
    ''' <summary>
    ''' Secifies or gets the Sender EMailAddress for sending the messages
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>if Not set - Return will be "Nothing"
    ''' </remarks>
    Public Property From() As String
        Get
            Return Me._From
        End Get
        Set(ByVal Value As String)
            Me._From = Value
        End Set
    End Property

    Private _To As String
    ''' <summary>
    ''' Specifies or gets the Recipients EMailAddress for sending Messages to.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property [To]() As String
        Get
            Return Me._To
        End Get
        Set(ByVal Value As String)
            Me._To = Value
        End Set
    End Property


    Private _User As String
    ''' <summary>
    ''' Specifies or gets the UserName for Authentication
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Must Used Only for Autoauthentication. Set Authonticate flag while
    ''' initializing via Iniziedata.
    ''' At least Username and Password or one of the Sender E-Mailaddresses must 
    ''' meet the autentication for the MailServer.
    ''' </remarks>
    Public Property User() As String
        Get
            Return Me._User
        End Get
        Set(ByVal Value As String)
            Me._User = Value
        End Set
    End Property


    Private _Password As String
    ''' <summary>
    ''' Secifies or gets the Password for Authentication
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Must Used Only for Autoauthentication. Set Authonticate flag while
    ''' initializing via Iniziedata.
    ''' At least Username and Password or one of the Sender E-Mailaddresses must 
    ''' meet the autentication for the MailServer.
    ''' </remarks>
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set(ByVal Value As String)
            Me._Password = Value
        End Set
    End Property

#End Region


    Private _Authenticate As Boolean
    Private Client As TcpClient
    Private Stream As NetworkStream
    Private Connected As Boolean

    Private Sub Send(ByVal message As String)
        Dim MyByte() As Byte
        ' ASCII encoding turns every non-ASCII character, such as umlauts, into "?".
        MyByte = System.Text.Encoding.ASCII.GetBytes(message)
        Stream.Write(MyByte, 0, MyByte.Length)
    End Sub

    ''' <summary>
    ''' Get the Response of the Mailserver and reading sequential from the Mailstream
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetResponse() As String
        Dim StrRead As String
        Dim strRet As String = ""
        ' Reads one byte at a time up to the LF; the lines of a multi-line reply ("250-...") are
        ' read up to the last one ("250 ..."), which is returned.
        Do
            strRet = ""
            Do
                StrRead = Chr(Stream.ReadByte).ToString
                strRet &= StrRead
            Loop Until StrRead = ControlChars.Lf
        Loop While strRet.Length > 3 AndAlso strRet.Chars(3) = "-"c

        strRet = strRet.Trim(ControlChars.CrLf)
        Return strRet

    End Function

    ''' <summary>
    ''' Checks the Respons for Fail or success
    ''' </summary>
    ''' <param name="Response">The Received response</param>
    ''' <remarks>Raise Errors if MailServer informs about Failure</remarks>
    Private Sub CheckResponse(ByVal Response As String)
        Dim ServerCode As Integer
        Try
            ' The reply code is the first three characters. A shorter or non-numeric reply becomes
            ' 0, which counts as failure.
            ServerCode = CType(Response.Substring(0, 3), Integer)
        Catch ex As Exception
            ServerCode = 0
        End Try

        ' Only 220, 235, 250, 354, 221 and 334 pass. Any other code closes the client, clears Connected and
        ' throws an ApplicationException carrying the reply.
        If Not (ServerCode = MailCommands.ServerOK Or _
                ServerCode = MailCommands.DataOK Or _
                ServerCode = MailCommands.QuitOK Or _
                ServerCode = MailCommands.LoginOK Or _
                ServerCode = MailCommands.Ready Or _
                ServerCode = MailCommands.AuthOK) Then
            Client.Close()
            Connected = False
            Throw New ApplicationException("Response " & Response & _
                                    " not expected. Servercode: " _
                                    & ServerCode.ToString)
        End If
    End Sub

    Private Sub Connect(ByVal ServerName As String, ByVal Port As Integer)
        ' An open session is ended with QUIT before connecting again.
        If Connected Then
            Disconnect()
        End If

        Client = New TcpClient
        Client.Connect(ServerName, Port)
        ' Every command sent here is followed by reading and checking exactly one reply, which
        ' keeps client and server in step.
        Stream = Client.GetStream()

        ' Get server response.
        CheckResponse(GetResponse)

        ' Might not be necessary but Microsoft.com did it so there must be
        ' some strange server that requires saying EHLO instead of HELO first.
        Send(MailCommands.HELLO + ServerName + ControlChars.CrLf)
        CheckResponse(GetResponse)

        ' Authenticate if required.
        If _Authenticate Then
            ' Runs only when a user was given. After AUTH LOGIN, user, then password, are each sent
            ' Base64 encoded.
            Send(MailCommands.Auth & ControlChars.CrLf)
            CheckResponse(GetResponse)
            Send(Convert.ToBase64String(Encoding.ASCII.GetBytes(_User)) & ControlChars.CrLf)
            CheckResponse(GetResponse)

            Send(Convert.ToBase64String(Encoding.ASCII.GetBytes(_Password)) & ControlChars.CrLf)
            CheckResponse(GetResponse)
        End If

        ' Specify sender and recipient.
        Send(MailCommands.From & "<" & _From & ">" & ControlChars.CrLf)
        CheckResponse(GetResponse)
        Send(MailCommands.To & "<" & _To & ">" & ControlChars.CrLf)
        CheckResponse(GetResponse)

        ' Set only after every step succeeded. A failed step has already closed the client.
        Connected = True
    End Sub

    Private Sub Disconnect()
        ' Does nothing unless a session is open.
        If Connected Then
            Send(MailCommands.Quit)
            CheckResponse(GetResponse)
            Connected = False
            Client.Close()
        End If
    End Sub
End Class

''' <summary>
''' Command texts are prefixes. Callers append the value and the CR LF.
''' </summary>
Friend Class MailCommands
    ' These are the SMTP commands needed
    ' to send an Email via this method.
    Public Const User As String = "USER "
    Public Const Password As String = "PASS "
    Public Const From As String = "MAIL FROM:"
    Public Const [To] As String = "RCPT TO:"
    Public Const Data As String = "DATA"
    Public Const [End] As String = "." & ControlChars.CrLf
    Public Const HELLO As String = "EHLO "
    Public Const Quit As String = "QUIT" & ControlChars.CrLf
    Public Const Auth As String = "AUTH LOGIN"
    Public Const [Date] As String = "DATE: "
    Public Const Mailer As String = "X-Mailer: Welrarel.TraceListener"
    Public Const Subject As String = "SUBJECT: "

    ' Server response codes
    Public Const ServerOK As Integer = 250
    ''' <summary>
    ''' The only reply codes CheckResponse accepts.
    ''' </summary>
    Public Const LoginOK As Integer = 334
    Public Const DataOK As Integer = 354
    Public Const QuitOK As Integer = 221
    Public Const Ready As Integer = 220
    Public Const AuthOK As Integer = 235

End Class
