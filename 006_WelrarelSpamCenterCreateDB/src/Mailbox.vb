''' <summary>
''' Splits a trimmed address at its first "@" into a local part (Email) and everything after it
''' (Domain), with ToString returning the trimmed whole; for example, "a@b@c" gives "a" and "b@c".
''' </summary>
Public Class Mailbox
    Private _email As String
    Private _domain As String
    Private _address As String

    Sub New(ByVal RFC822Address As String)
        RFC822Address = RFC822Address.Trim
        _domain = GetDomain(RFC822Address)
        _address = RFC822Address.Trim
        ' Without an "@", the whole address is the local part.
        _email = If(RFC822Address.IndexOf("@") = -1, RFC822Address, RFC822Address.Substring(0, RFC822Address.IndexOf("@")))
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
        ' With no "@", IndexOf returns -1, so Substring(0) makes the domain the whole address.
        Return email.Substring(email.IndexOf("@") + 1)
    End Function

End Class
