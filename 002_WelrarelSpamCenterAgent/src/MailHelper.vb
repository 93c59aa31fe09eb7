' Maps email addresses to membership accounts, sites, profile settings and roles, and drops
' messages into a mail pickup folder. GetUserID finds or creates the account for an address,
' optionally resolving it through Active Directory first, and seeds a new account's profile from
' site options. The other lookups go from the account's Guid back to its email, which is also the
' user name the profiles are keyed by. The ReturnMessagetoPickup overloads either move an existing
' file or serialize a Message object.
Imports System.Configuration
Imports System.Web.Security
Imports System.Web.Profile
Imports Welrarel.SpamCenter.Common.Encryption
Imports System.IO
Imports Welrarel
Imports System.Text

Public Class MailHelper
    Private Declare Function GetTempFileName Lib "Kernel32" Alias "GetTempFileNameA" (ByVal lpszPath As String, ByVal lpPrefixString As String, ByVal wUnique As Integer, ByVal lpTempFileName As String) As Integer
    Private Declare Function GetTempPath Lib "Kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer

    ''' <summary>
    ''' Returns the account's ProviderUserKey, creating the account on first sight; an existing
    ''' account only gets its LastActivityDate refreshed.
    ''' </summary>
    Friend Function GetUserID(ByVal userEmail As String, ByVal SiteOptions As SiteOptions) As Guid
        Dim myDecrypt As New BlowfishSimple("SpamCenter")
        Dim MyUser As MembershipUser = Nothing
        ' Active Directory is used when ShowADAuth equals "always" in any letter case or the site
        ' enables it.
        If ConfigurationManager.AppSettings("ShowADAuth").ToLower = "always" Or SiteOptions.UseAdAuthentication Then
            Dim ADUtility As New ActiveDirectory.AdUtils
            ' Site credentials are applied only when user, password and domain are all non-empty;
            ' the stored password is decrypted first.
            If SiteOptions.AdUser <> "" And SiteOptions.AdPassword <> "" And SiteOptions.AdDomain <> "" Then
                ADUtility.Domain = SiteOptions.AdDomain
                ADUtility.User = SiteOptions.AdUser
                ADUtility.Password = myDecrypt.Decrypt(SiteOptions.AdPassword)
                ADUtility.AdServer = SiteOptions.AdServer
            End If
            Dim ADUser As New ActiveDirectory.UserInfo
            ADUser = ADUtility.GetUserInfoFromEmail(userEmail)
            MyUser = Membership.GetUser(ADUser.Email)
            If MyUser Is Nothing Then
                ' New accounts use the address as both user name and email, with a random password
                ' meeting the provider's minimums; the profile gets names from Active Directory
                ' and the notification, deletion-age and SCL limits from site options.
                MyUser = Membership.CreateUser(ADUser.Email, Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters), ADUser.Email)
                Dim MyProfile As New ProfileBase()
                MyProfile = ProfileBase.Create(MyUser.Email)
                MyProfile.Item("FirstName") = ADUser.FirstName
                MyProfile.Item("LastName") = ADUser.LastName
                MyProfile.Item("EmailAddress") = MyUser.Email.ToLower
                MyProfile.Item("EmailEveryNDays") = SiteOptions.NotificationFrequency
                MyProfile.Item("DeleteDays") = CInt(SiteOptions.MaximumSpamAge)
                MyProfile.Item("MaxSCL") = CInt(SiteOptions.MaximumSCL)
                MyProfile.Save()
            Else
                MyUser.LastActivityDate = Now()
                Membership.UpdateUser(MyUser)
            End If
        Else
            MyUser = Membership.GetUser(userEmail.ToLower.Trim)
            If MyUser Is Nothing Then
                MyUser = Membership.CreateUser(userEmail.ToLower.Trim, Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters), userEmail.ToLower.Trim)
                Dim MyProfile As New ProfileBase()
                MyProfile = ProfileBase.Create(MyUser.Email)
                MyProfile.Item("EmailAddress") = MyUser.Email.ToLower
                MyProfile.Item("EmailEveryNDays") = SiteOptions.NotificationFrequency
                MyProfile.Item("DeleteDays") = CInt(SiteOptions.MaximumSpamAge)
                MyProfile.Item("MaxSCL") = CInt(SiteOptions.MaximumSCL)
                MyProfile.Save()
            Else
                MyUser.LastActivityDate = Now()
                Membership.UpdateUser(MyUser)
            End If
        End If
        Return MyUser.ProviderUserKey
    End Function

    Friend Function GetSiteID(ByVal email As String) As Guid
        Dim domain As String = email.Substring(email.IndexOf("@") + 1)
        Dim tableAdapter As New SpamCenterDSTableAdapters.DomainsInSitesTableAdapter
        Dim dataTable As New SpamCenterDS.DomainsInSitesDataTable
        dataTable = tableAdapter.GetDataByDomain(domain)
        If dataTable.Rows.Count > 0 Then
            Dim row As SpamCenterDS.DomainsInSitesRow = dataTable.Rows(0)
            Return row.SiteId
        End If
        Return Nothing
    End Function

    Friend Function GetEmailFromID(ByVal userID As System.Guid) As String
        Dim MyUser As MembershipUser
        MyUser = Membership.GetUser(userID)
        Return MyUser.Email
    End Function

    ''' <summary>
    ''' GetUserID makes the user name equal to the email, so the email works as the profile key.
    ''' </summary>
    Friend Function GetUserProperty(ByVal userEmail As String, ByVal propertyName As String) As Object
        Dim profile As New ProfileBase
        profile = ProfileBase.Create(userEmail)
        Return profile.GetPropertyValue(propertyName)
    End Function

    Friend Function GetUserProperty(ByVal userID As System.Guid, ByVal propertyName As String) As Object
        Dim MyUser As MembershipUser
        MyUser = Membership.GetUser(userID)
        Return GetUserProperty(MyUser.Email, propertyName)
    End Function

    Friend Function IsAdmin(ByVal userID As Guid) As Boolean
        Dim MyUser As MembershipUser
        MyUser = Membership.GetUser(userID)
        If Roles.IsUserInRole(MyUser.UserName, "Admins") Or Roles.IsUserInRole(MyUser.UserName, "SettingsAdmins") Then
            Return True
        End If
        Return False
    End Function

    ''' <param name="filePath">Path to email file</param>
    Friend Function ReturnMessagetoPickup(ByVal filePath As String, ByVal PickUpDir As String) As Boolean
        Dim tempFile As String
        Dim myGuid As Guid
        myGuid = New Guid
        myGuid = Guid.NewGuid
        'Get a unique filename
        tempFile = myGuid.ToString.Substring(0, myGuid.ToString.IndexOf("-")) + ".eml"
        Try
            ' Deleting only after copying means the source is removed once the copy succeeds;
            ' File.Copy does not overwrite, so a name clash throws and returns False.
            File.Copy(filePath, IO.Path.Combine(PickUpDir, tempFile))
            File.Delete(filePath)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <param name="message">Welrarel.SpamCenter.Agent.Message object</param>
    Friend Function ReturnMessagetoPickup(ByVal message As Message, ByVal PickupDir As String) As Boolean
        Dim tempFile As String = IO.Path.GetTempFileName()
        ' UTF-8 without a byte order mark keeps non-ASCII characters intact.
        Dim objwriter As New System.IO.StreamWriter(tempFile, False, New UTF8Encoding(False))
        objwriter.Write(message.ToString())
        objwriter.Flush()
        objwriter.Close()
        objwriter = Nothing

        Try
            ' The pickup name is the full GUID in N format, 32 hex digits, plus .eml.
            File.Copy(tempFile, IO.Path.Combine(PickupDir, Guid.NewGuid.ToString("N") & ".eml"))
            File.Delete(tempFile)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each Win32 call fills a 260-character buffer, and only the text before the first null is
    ''' kept.
    ''' </summary>
    Function GetTempFile(Optional ByVal Prefix As String = "") As String
        Dim lpTempFileName, strTempFileName As String
        strTempFileName = Space$(260)
        GetTempPath(Len(strTempFileName), strTempFileName)
        ' Appending vbNullChar guarantees InStr finds a terminator; e.g. a null at position 9
        ' keeps the first 8 characters.
        strTempFileName = Left$(strTempFileName, InStr(strTempFileName & vbNullChar, vbNullChar) - 1)

        lpTempFileName = Space$(260)
        ' A wUnique of 0 makes GetTempFileName choose the unique name and create the file.
        GetTempFileName(strTempFileName, Prefix, 0, lpTempFileName)
        GetTempFile = Left$(lpTempFileName, InStr(lpTempFileName & vbNullChar, vbNullChar) - 1)
    End Function
End Class
