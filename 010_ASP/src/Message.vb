Imports System.IO
Imports Welrarel.Email.Mime
Imports System.Text

Public Class Message
    ''' <summary>
    ''' Taken from the first character of the X-SCL header; any failure leaves 1.
    ''' </summary>
    Private _scl As Byte
    Private _receivedDate As DateTime
    Private _receivers As ArrayList
    Private _baseMessage As Mime
    Private _subject As String
    Private _sender As String
    Private _htmlBody As String
    Private _textbody As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Each constructor below parses one MIME message, keeps it in _baseMessage and fills every
    ''' other field through ParseProperties; the parameterless one leaves all fields at their
    ''' defaults.
    ''' </summary>
    Public Sub New(ByVal MyFile As String)
        _baseMessage = Mime.Parse(MyFile)
        ParseProperties(_baseMessage)
    End Sub
    ''' <summary>
    ''' The text is encoded to UTF-8 bytes so the byte overload of Mime.Parse is used; the Boolean
    ''' only makes this overload differ from New(String).
    ''' </summary>
    Public Sub New(ByVal Message As String, ByVal FromString As Boolean)
        Dim enc As New UTF8Encoding()
        Dim bReaded() As Byte

        bReaded = enc.GetBytes(Message)
        _baseMessage = Mime.Parse(bReaded)
        ParseProperties(_baseMessage)
    End Sub
    Public Sub New(ByVal MyStream As System.IO.Stream)
        _baseMessage = Welrarel.Email.Mime.Mime.Parse(MyStream)
        ParseProperties(_baseMessage)
    End Sub
    Private Sub ParseProperties(ByVal Message As Mime)
        Dim mEntity As MimeEntity = Message.MainEntity
        Dim fields() As HeaderField

        'Score
        Try
            fields = mEntity.Header.Get("X-SCL:")
            ' Only the first character is parsed, so "10" gives 1, while "-1" gives 1 through the
            ' catch; a missing header also ends in the catch.
            _scl = Byte.Parse(fields(0).Value.Substring(0, 1))

        Catch ex As Exception
            _scl = 1
        End Try

        'DateTime
        Try
            fields = mEntity.Header.Get("X-OriginalArrivalTime:")
            Dim dtDate As String = fields(0).Value
            If dtDate.Length > 0 Then
                ' Everything from the last "." onward is dropped before parsing; with no "."
                ' LastIndexOf is -1, Substring throws, and the catch uses Now.
                dtDate = dtDate.Substring(0, dtDate.LastIndexOf("."))
                _receivedDate = DateTime.Parse(dtDate)
            Else
                _receivedDate = Now
            End If
        Catch ex As Exception
            _receivedDate = Now
        End Try

        'Sender
        fields = mEntity.Header.Get("x-sender:")
        If Not fields Is Nothing Then
            Dim sender As String
            sender = fields(0).Value
            'remove class info
            _sender = sender.Substring(sender.IndexOf(" ") + 1)
        Else
            ' Only the first From address is used, lowercased; with none the sender is empty.
            If mEntity.From.Count > 0 Then
                'use first entry
                Dim ma As MailboxAddress = mEntity.From(0)
                _sender = ma.EmailAddress.ToLower
            Else
                _sender = ""
            End If
        End If

        'Receivers
        _receivers = New ArrayList()
        ' x-receiver values are taken as written, one per header, while To addresses are
        ' lowercased; an exception in the To loop keeps whatever was added before it.
        fields = mEntity.Header.Get("x-receiver:")
        If Not fields Is Nothing Then
            _receivers = GetReceivers(fields)
        Else
            'Receivers
            Dim toList As AddressList = mEntity.To
            Try
                For Each toListItem As MailboxAddress In toList
                    _receivers.Add(toListItem.EmailAddress.ToLower)
                Next
            Catch ex As Exception

            End Try
        End If

        'Subject
        _subject = mEntity.Subject

        'bodies
        Try
            ' Each body falls back to an empty string if reading it throws, so callers never get
            ' an exception from these two.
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
    ''' <summary>
    ''' Keeps header order and does no trimming, lowercasing or duplicate removal.
    ''' </summary>
    Private Function GetReceivers(ByVal fields() As HeaderField) As ArrayList
        Dim oResult As New ArrayList()
        For Each oField As HeaderField In fields
            oResult.Add(oField.Value)
        Next

        Return oResult
    End Function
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
    Public ReadOnly Property Receivers() As ArrayList
        Get
            Return _receivers
        End Get
    End Property
    Public ReadOnly Property Subject() As String
        Get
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
            Return _textbody
        End Get
    End Property
    Public ReadOnly Property HTMLBody() As String
        Get
            Return _htmlBody
        End Get
    End Property
    Public Function GetDomain(ByVal email As String) As String
        Try
            Return email.Substring(email.IndexOf("@") + 1)
        Catch ex As Exception
            Return email
        End Try
    End Function
End Class
