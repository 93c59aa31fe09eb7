' Wraps a parsed MIME message and exposes its sender, receivers, SCL value, arrival date, subject
' and bodies. Each constructor parses a path, a string or a stream, then calls ParseProperties
' once to fill every field. After that, the properties only read those fields. Each header step
' prefers a custom X- header and falls back to a standard header or a default instead of stopping.
Imports Welrarel.Email.Mime

Public Class Message

#Region " PROPERTIES "
    Public ReadOnly Property SCL() As Byte
        Get
            Return _scl
        End Get
    End Property
    Public ReadOnly Property ReceivedDate() As DateTime
        Get
            Return _receivedDate
        End Get
    End Property
    ''' <summary>
    ''' Holds strings: the x-receiver values, or the To addresses when there are none.
    ''' </summary>
    Public ReadOnly Property Receivers() As ArrayList
        Get
            Return _receivers
        End Get
    End Property
    Private ReadOnly Property BaseMessage() As Welrarel.Email.Mime.Mime
        Get
            Return _baseMessage
        End Get
    End Property
    Public ReadOnly Property Subject() As String
        Get
            If _subject Is Nothing Then Return ""
            Return _subject
        End Get
    End Property
    Public ReadOnly Property Sender() As String
        Get
            Return _sender
        End Get
    End Property
    Public ReadOnly Property TextBody() As String
        Get
            If _textbody Is Nothing Then Return ""
            Return _textbody
        End Get
    End Property
    Public ReadOnly Property HTMLBody() As String
        Get
            If _htmlBody Is Nothing Then Return ""
            Return _htmlBody
        End Get
    End Property

#End Region

#Region " FIELDS "
    Private _scl As Byte
    Private _receivedDate As DateTime
    Private _receivers As ArrayList
    Private _baseMessage As Welrarel.Email.Mime.Mime
#End Region

#Region " METHODS "
    Private _subject As String = String.Empty
    Private _sender As String = Nothing
    Private _htmlBody As String
    Private _textbody As String
    
#End Region

#Region " CONSTRUCTORS "
    Public Sub New(ByVal MyFile As String)
        _baseMessage = Welrarel.Email.Mime.Mime.Parse(MyFile)

        ParseProperties(_baseMessage)
    End Sub
    ''' <summary>
    ''' FromString only separates this overload from the file-path constructor. The text is encoded
    ''' as UTF-8 before parsing.
    ''' </summary>
    Public Sub New(ByVal Message As String, ByVal FromString As Boolean)
        Dim eMail As Byte()
        Dim MyEncoding As New System.Text.UTF8Encoding(False)

        eMail = MyEncoding.GetBytes(Message)
        _baseMessage = Welrarel.Email.Mime.Mime.Parse(eMail)

        ParseProperties(_baseMessage)
    End Sub
    Public Sub New(ByVal MyStream As IO.Stream)
        _baseMessage = Welrarel.Email.Mime.Mime.Parse(MyStream)

        ParseProperties(_baseMessage)
    End Sub
#End Region

#Region " PRIVATE METHODS "
    ''' <summary>
    ''' Runs the header steps in order and reuses hf between them. A failing step only sets its own
    ''' default, so the later steps still run.
    ''' </summary>
    Private Sub ParseProperties(ByVal Message As Welrarel.Email.Mime.Mime)
        Dim msgdetails As Welrarel.Email.Mime.MimeEntity = Message.MainEntity
        Dim hf As Welrarel.Email.Mime.HeaderField() = Nothing

        'parse out scl
        Try
            hf = msgdetails.Header.Get("X-SCL:")
            ' Parses only the first character, so "7" gives 7. A value such as "-1", or a missing
            ' header, throws and is caught, which leaves the default of 1.
            _scl = Byte.Parse(hf(0).Value.Substring(0, 1))
        Catch ex As Exception
            _scl = 1
        End Try

        'parse out received date
        Try
            hf = msgdetails.Header.Get("X-OriginalArrivalTime:")
            Dim tmpstring As String = hf(0).Value
            If tmpstring.Length > 0 Then
                ' Keeps the text before the last period for DateTime.Parse. With no period,
                ' LastIndexOf returns -1, Substring throws, and the catch sets Now.
                tmpstring = tmpstring.Substring(0, tmpstring.LastIndexOf("."))
                _receivedDate = DateTime.Parse(tmpstring)
            Else
                _receivedDate = Now
            End If
        Catch ex As Exception
            _receivedDate = Now
        End Try

        'parse out receivers
        _receivers = New System.Collections.ArrayList
        hf = msgdetails.Header.Get("x-receiver:")
        If hf IsNot Nothing Then
            Try
                ' Keeps every x-receiver value as given. If this throws, _receivers stays the
                ' empty list made above.
                _receivers = GetReceivers(hf)
            Catch ex As Exception

            End Try
        End If
        ' Uses the To addresses only when no x-receiver value was found.
        If _receivers.Count = 0 Then
            Dim tmpReceiverAddress As New AddressList
            tmpReceiverAddress = msgdetails.To
            For Each receiverAddress As MailboxAddress In tmpReceiverAddress
                _receivers.Add(receiverAddress.EmailAddress)
            Next
        End If

        'parse sender
        Try
            hf = msgdetails.Header.Get("x-sender:")
            Dim tmpsender As String = hf(0).Value
            ' Drops everything up to the first space, so "abc x@y" gives "x@y". With no space,
            ' IndexOf returns -1 and the whole value is kept.
            _sender = tmpsender.Substring(tmpsender.IndexOf(" ") + 1)
        Catch ex As Exception

        End Try
        ' Nothing here means the x-sender step failed. The loop then leaves the last From address,
        ' or Nothing when From is empty.
        If _sender Is Nothing Then
            Dim tmpsenderAddress As New AddressList
            tmpsenderAddress = msgdetails.From
            For Each senderAddress As MailboxAddress In tmpsenderAddress
                _sender = senderAddress.EmailAddress
            Next
        End If

        'get subject
        _subject = msgdetails.Subject

        ' A body that fails to decode becomes an empty string, just as the properties do for
        ' Nothing.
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

    Private Function GetReceivers(ByVal fields As Welrarel.Email.Mime.HeaderField()) As ArrayList
        Dim hf As HeaderField
        Dim tmpList As New ArrayList

        For Each hf In fields
            tmpList.Add(hf.Value)
        Next

        Return tmpList
    End Function

    Public Function GetDomain(ByVal email As String) As String
        Try
            ' Returns the text after the first @. Without one, IndexOf returns -1, so Substring(0)
            ' returns the whole string. Nothing input comes back unchanged through the catch.
            Return email.Substring(email.IndexOf("@") + 1)
        Catch ex As Exception
            Return email
        End Try
    End Function

#End Region
End Class
