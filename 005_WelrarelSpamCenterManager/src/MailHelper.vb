' Links e-mail addresses to ASP.NET membership users and their profiles, and moves message files
' into a pickup directory. The membership helpers look a user up by address or by provider key,
' and GetUserID registers an address that has no user yet. The pickup helpers copy a file under a
' random name and then delete the source.
Imports Welrarel.SpamCenter
Imports System.Web
Imports System.Web.Profile
Imports System.Web.Security
Public Class MailHelper
    Friend Function GetUserID(ByVal userEmail As String) As Guid
        Dim user As MembershipUser

        user = Membership.GetUser(userEmail)

        If user Is Nothing Then
            ' A new user gets the address as both user name and e-mail, with a password built from
            ' a new Guid.
            user = Membership.CreateUser(userEmail, Format(Guid.NewGuid.ToString, "N"), userEmail)
        End If

        ' Converts the provider key through its string form, so the configured provider must use
        ' Guid-compatible keys.
        Return New Guid(user.ProviderUserKey.ToString)
    End Function

    Friend Function getEmailFromID(ByVal userID As Guid) As String
        Dim mymu As MembershipUser

        ' Expects userID to belong to an existing user, because the result is used without a
        ' check.
        mymu = Membership.GetUser(userID)
        Return mymu.Email
    End Function
    Friend Function getUserProperty(ByVal userEmail As String, ByVal propertyName As String) As Object
        Dim myPF As New ProfileBase
        ' Passes the e-mail as the profile user name, which matches how GetUserID registers users.
        myPF = ProfileBase.Create(userEmail)
        Return myPF.GetPropertyValue(propertyName)

    End Function
    Friend Function getUserProperty(ByVal userID As Guid, ByVal propertyName As String) As Object
        Dim mymu As MembershipUser
        mymu = Membership.GetUser(userID)
        Dim myPF As New ProfileBase
        myPF = ProfileBase.Create(mymu.UserName)
        Return myPF.GetPropertyValue(propertyName)
    End Function

    Friend Function ReturnMessagetoPickup(ByVal filePath As String, ByVal PickUpDir As String) As Boolean
        Dim fName As String
        Dim myu As Guid
        myu = New Guid
        myu = Guid.NewGuid
        ' Keeps the Guid text before the first hyphen, which is eight hex digits, so a name looks
        ' like 1a2b3c4d.eml.
        fName = myu.ToString.Substring(0, myu.ToString.IndexOf("-")) & ".eml"
        Try
            IO.File.Copy(filePath, IO.Path.Combine(PickUpDir, fName))
            ' The delete runs only after a successful copy. Any exception returns False, including
            ' a failed delete that comes after a good copy.
            IO.File.Delete(filePath)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function ReturnMessagetoPickup(ByVal filePath As String, ByVal userEmail As String, ByVal PickUpDir As String) As Boolean
        Dim fName As String
        Dim myu As Guid
        myu = New Guid
        myu = Guid.NewGuid
        fName = myu.ToString.Substring(0, myu.ToString.IndexOf("-")) & ".eml"
        Try
            IO.File.Copy(filePath, IO.Path.Combine(PickUpDir, fName))
            IO.File.Delete(filePath)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
