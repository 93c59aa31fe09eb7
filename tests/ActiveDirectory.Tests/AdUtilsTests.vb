Imports Welrarel.ActiveDirectory

' Needs the directory stand-in of scripts/ldap-start.sh (127.0.0.1:3890, accounts of stubs/ldap/accounts.ldif).
Public Class AdUtilsTests

    Private Const Server = "127.0.0.1:3890"

    <Fact>
    Public Sub GetUserInfoFromEmailFindsTheAccountByAnyOfItsAddresses()
        ' The lookup address differs in case from the stored ones, so a match means the search
        ' ignores case; the primary Email returned is a different address from the one searched
        ' for, and Addresses lists the account's other addresses.
        Dim ui = New AdUtils(Server, "spamcenter@example.test", "Lookup-Pass1", "EXAMPLE").GetUserInfoFromEmail("A.Able@example.test")
        Assert.Equal("alice@example.test", ui.Email)
        Assert.Equal("Alice Able", ui.FirstName & " " & ui.LastName)
        Assert.Equal({"a.able@example.test", "alice@sales.example.test"}, ui.Addresses)
    End Sub

    <Theory>
    <InlineData("bob")>
    <InlineData("bob@example.test")>
    Public Sub GetUserInfoFindsTheAccountByAccountOrPrincipalName(name As String)
        ' The one-argument constructor takes no bind credentials, and both the bare account name
        ' and the full principal name must resolve to the same account.
        Dim ui = New AdUtils(Server).GetUserInfo(name)
        Assert.Equal("bob@example.test Bob Baker", ui.Email & " " & ui.FirstName & " " & ui.LastName)
    End Sub

    <Fact>
    Public Sub IsValidEmailKnowsTheDirectorysAddresses()
        Dim ad As New AdUtils(Server)
        Assert.True(ad.IsValidEmail("alice@sales.example.test"))
        Assert.False(ad.IsValidEmail("carol@example.test"))
    End Sub

    <Fact>
    Public Sub AuthenticateTakesOnlyTheAccountsPassword()
        Dim ad As New AdUtils(Server)
        ' Only the account's own password succeeds; another account's password, or an account that
        ' does not exist, gives False rather than an exception.
        Assert.True(ad.Authenticate("alice", "Alice-Pass1", "EXAMPLE"))
        Assert.False(ad.Authenticate("alice", "Bob-Pass1", "EXAMPLE"))
        Assert.False(ad.Authenticate("carol", "Alice-Pass1", "EXAMPLE"))
    End Sub

    <Theory>
    <InlineData("*")>
    <InlineData("a*@example.test")>
    <InlineData("\61lice@example.test")>
    <InlineData("alice)(mail=*")>
    Public Sub FilterCharactersInSearchValuesMatchNothing(value As String)
        Dim ad As New AdUtils(Server)
        ' Each value carries LDAP filter syntax (a wildcard, an escaped character, or a closing
        ' parenthesis that opens a second clause), and all of it must be taken as literal text, so
        ' nothing matches; a miss returns an info object whose Email is empty rather than Nothing.
        Assert.Equal("", ad.GetUserInfo(value).Email)
        Assert.Equal("", ad.GetUserInfoFromEmail(value).Email)
        Assert.False(ad.IsValidEmail(value))
    End Sub

End Class
