''' <summary>
''' accommodate standard RFC822-formatted email addresses
''' </summary>
''' <remarks>
''' The given address should be formatted per RFC822
''' i.e. "name&lt;mailbox@domain.com&gt;" minus the quotes, or just "mailbox@domain.com"
''' </remarks>
Public Class Mailbox

#Region " PROPERTIES "
    ''' <summary>
    ''' e-mail address without domain
    ''' </summary>
    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property
    ''' <summary>
    ''' domain portion of email address ("domain.com")
    ''' </summary>
    Public ReadOnly Property Domain() As String
        Get
            Return _domain
        End Get
    End Property
#End Region

#Region " FIELDS "
    Private _email As String
    Private _domain As String
    Private _address As String
#End Region

#Region " CONSTRUCTORS "

    ''' <summary>
    ''' create a new instance
    ''' </summary>
    ''' <param name="RFC822Address">address to decompose</param>
    Public Sub New(ByVal RFC822Address As String)
        ' GetDomain trims the input itself, and ToString returns the trimmed form. A
        ' Nothing address makes Trim throw.
        _domain = GetDomain(RFC822Address)
        _address = RFC822Address.Trim

        'get e-mail name only (remove domain)
        Try
            _email = RFC822Address.Substring(RFC822Address.IndexOf("<") + 1, RFC822Address.IndexOf("@") - RFC822Address.IndexOf("<") - 1)
        Catch ex As Exception
            _email = RFC822Address
        End Try
    End Sub

#End Region

#Region " OVERRIDES "
    ''' <summary>
    ''' return original RFC822-formatted string
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _address
    End Function
#End Region

#Region " PRIVATE METHODS "
    ''' <summary>
    ''' return domain portion of e-mail address
    ''' </summary>
    ''' <param name="email">e-mail address</param>
    Private Function GetDomain(ByVal email As String) As String
        Try
            ' Without "@", IndexOf + 1 is 0, so the whole address is returned as the domain.
            Return email.Trim.Substring(email.Trim.IndexOf("@") + 1).TrimEnd(">"c)
        Catch ex As Exception
            Return email
        End Try
    End Function
#End Region

End Class
