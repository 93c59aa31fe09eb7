' Wraps a parsed MIME message and copies its spam-score, arrival time, recipients, sender, subject
' and bodies into fields once, at construction. All three constructors parse the input, whether a
' file path, a string or a stream, and then run ParseProperties, so the read-only properties never
' re-read the MIME data. ToString serializes the parsed message back to text, which MailHelper
' writes to the pickup folder.
Imports Welrarel.Email.Mime
Imports System.IO

Public Class Message
    Private _scl As Byte
    Private _receivedDate As Date
    Private _receivers As ArrayList
    Private _baseMessage As Mime
    Private _subject As String = String.Empty
    Private _sender As String = Nothing
    Private _htmlBody As String
    Private _textbody As String

    Public Sub New(ByVal MyFile As String)
        _baseMessage = Mime.Parse(MyFile)
        ParseProperties(_baseMessage)
    End Sub

    Public Sub New(ByVal Message As String, ByVal FromString As Boolean)
        Dim myMessage As Byte()
        Dim myEncoder As New System.Text.UTF8Encoding
        ' The text is encoded as UTF-8 bytes before parsing.
        myMessage = myEncoder.GetBytes(Message)
        _baseMessage = Mime.Parse(myMessage)
        ParseProperties(_baseMessage)
    End Sub

    Public Sub New(ByVal MyStream As Stream)
        _baseMessage = Mime.Parse(MyStream)
        ParseProperties(_baseMessage)
    End Sub

    Private Sub ParseProperties(ByVal Message As Mime)
        'Try and get SCL
        Dim MyEntity As MimeEntity = Message.MainEntity
        Try
            ' Only the first character of the first X-SCL header is parsed, e.g. "7" gives 7 and
            ' "10" gives 1; a missing header or a non-digit falls back to 1.
            Dim headers As HeaderField() = MyEntity.Header.Get("X-SCL:")
            _scl = Byte.Parse(headers(0).Value.Substring(0, 1))
        Catch ex As Exception
            _scl = 1
        End Try
        Try
            ' The text before the last "." is parsed as a date; an empty header, no "." or an
            ' unparsable value falls back to the current local time.
            Dim headers As HeaderField() = MyEntity.Header.Get("X-OriginalArrivalTime:")
            Dim receivedDateString As String = headers(0).Value
            If receivedDateString.Length > 0 Then
                receivedDateString = receivedDateString.Substring(0, receivedDateString.LastIndexOf("."))
                _receivedDate = Date.Parse(receivedDateString)
            Else
                _receivedDate = Now()
            End If
        Catch ex As Exception
            _receivedDate = Now()
        End Try

        ' Each x-receiver header value is taken whole; if none are found or reading them fails,
        ' the To addresses are used instead.
        _receivers = New ArrayList
        Dim myHeaderFields As HeaderField()
        myHeaderFields = MyEntity.Header.Get("x-receiver:")
        If myHeaderFields IsNot Nothing Then
            Try
                _receivers = GetReceivers(myHeaderFields)
            Catch ex As Exception

            End Try
        End If
        If _receivers.Count = 0 Then
            Dim to1 As New AddressList
            to1 = MyEntity.To
            For Each ml As MailboxAddress In to1
                _receivers.Add(ml.EmailAddress)
            Next
        End If
        Try
            ' The sender is the x-sender value after its first space, or the whole value if it has
            ' none; on failure the last From address is used, and with no From addresses Sender
            ' stays Nothing.
            myHeaderFields = MyEntity.Header.Get("x-sender:")
            Dim sender As String = myHeaderFields(0).Value
            _sender = sender.Substring(sender.IndexOf(" ") + 1)
        Catch ex As Exception

        End Try
        If _sender Is Nothing Then
            Dim from1 As New AddressList
            from1 = MyEntity.From
            For Each ml As MailboxAddress In from1
                _sender = ml.EmailAddress
            Next
        End If
        _subject = MyEntity.Subject
        ' Body extraction failures leave empty strings rather than stopping construction.
        Try
            _textbody = _baseMessage.BodyText
        Catch ex As Exception
            _textbody = ""
        End Try
        Try
            _htmlBody = _baseMessage.BodyHtml
        Catch ex As Exception
            _htmlBody = ""
        End Try
    End Sub


    Private Function GetReceivers(ByVal fields As HeaderField()) As ArrayList
        Dim receivers As New ArrayList
        For Each myHeader As HeaderField In fields
            receivers.Add(myHeader.Value)
        Next
        Return receivers
    End Function

    Public ReadOnly Property SCL() As Byte
        Get
            Return _scl
        End Get
    End Property

    Public ReadOnly Property ReceivedDate() As Date
        Get
            Return _receivedDate
        End Get
    End Property

    Public ReadOnly Property Receivers() As ArrayList
        Get
            Return _receivers
        End Get
    End Property

    Private ReadOnly Property BaseMessage() As Mime
        Get
            Return _baseMessage
        End Get
    End Property

    Public ReadOnly Property Subject() As String
        Get
            ' Subject, TextBody and HTMLBody return "" instead of Nothing, unlike Sender.
            If _subject Is Nothing Then
                Return ""
            Else
                Return _subject
            End If

        End Get
    End Property

    Public ReadOnly Property Sender() As String
        Get
            Return _sender
        End Get
    End Property

    Public ReadOnly Property TextBody() As String
        Get
            If _textbody Is Nothing Then
                Return ""
            Else
                Return _textbody
            End If
        End Get
    End Property

    Public ReadOnly Property HTMLBody() As String
        Get
            If _htmlBody Is Nothing Then
                Return ""
            Else
                Return _htmlBody
            End If
        End Get
    End Property


    ''' <summary>
    ''' With no "@", IndexOf gives -1, so the whole string comes back.
    ''' </summary>
    Public Function GetDomain(ByVal email As String) As String
        Dim myDomain As String
        Try
            myDomain = email.Substring(email.IndexOf("@") + 1)
        Catch ex As Exception
            myDomain = email
        End Try
        Return myDomain
    End Function

    Public Overrides Function ToString() As String
        Return _baseMessage.ToStringData()
    End Function
End Class
