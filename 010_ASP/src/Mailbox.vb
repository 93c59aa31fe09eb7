''' <summary>
''' Splits an address string at its first "@" into a local part (Email) and a domain (Domain),
''' keeping the trimmed input for ToString. With no "@", both parts fall back to the whole string.
''' </summary>
Public Class Mailbox
    Private _email As String
    Private _domain As String
    Private _address As String
    Public Sub New(ByVal RFC822Address As String)
        _domain = GetDomain(RFC822Address)
        _address = RFC822Address.Trim
        Try
            ' With no "@", IndexOf gives -1 and Substring(0, -1) throws, so the catch keeps the
            ' untrimmed input; for example, "bob" gives Email "bob".
            _email = RFC822Address.Substring(0, RFC822Address.IndexOf("@"))
        Catch ex As Exception
            _email = RFC822Address
        End Try
    End Sub

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property Domain() As String
        Get
            Return _domain
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return _address
    End Function
    Private Function GetDomain(ByVal email As String) As String
        Try
            Return email.Substring(email.IndexOf("@") + 1)
        Catch ex As Exception
            Return email
        End Try
    End Function
End Class
