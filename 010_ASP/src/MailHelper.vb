Imports Microsoft.VisualBasic
Imports System.Web.Security

''' <summary>
''' Summary description for MailHelper
''' </summary>
Public Class MailHelper

    ''' <summary>
    ''' Goes two directory levels up from the requested file: "C:\site\app\admin\page.aspx" becomes
    ''' "C:\site\app\admin" and then "C:\site\app". This matches BasePage.AppDir only for pages one
    ''' folder below the root.
    ''' </summary>
    Public ReadOnly Property AppDir() As String
        Get
            Dim applicationPath As String = My.Request.PhysicalPath
            applicationPath = IO.Path.GetDirectoryName(applicationPath)
            applicationPath = IO.Path.GetDirectoryName(applicationPath)
            Return applicationPath
        End Get
    End Property

    Public ReadOnly Property MessageName() As String
        Get
            ' Each read builds a fresh random name, so each caller gets a new file name.
            Return String.Format("{0}.eml", Guid.NewGuid.ToString())
        End Get
    End Property

    Public Function UserIsInSite(ByVal UserId As Guid, ByVal SiteId As Guid) As Boolean

        Dim userSiteTS As New SpamCenterDSTableAdapters.QueriesTableAdapter
        Return userSiteTS.IsUserInSite(UserId, SiteId)

    End Function

    ' This function returns the user id that belongs to the given
    ' email address.
    '
    ' If no user named <userEmail> exists yet, a new user with a
    ' generated password will be created.
    Public Function GetUserID(ByVal userEmail As String) As Guid
        ' The email address serves as both user name and email. The generated password meets the
        ' provider's length and symbol minimums, but it is neither returned nor kept.
        Dim user As MembershipUser = Membership.GetUser(userEmail)

        If user Is Nothing Then
            Dim roPassword As String = Membership.GeneratePassword(Membership.MinRequiredPasswordLength, Membership.MinRequiredNonAlphanumericCharacters)
            user = Membership.CreateUser(userEmail, roPassword, userEmail)
        End If

        Return CType(user.ProviderUserKey, System.Guid)
    End Function

    ''' <summary>
    ''' When the user is missing and AddUser is True, the account is created and True is returned
    ''' without checking any site link.
    ''' </summary>
    Public Function UserIsInSite(ByVal UserName As String, ByVal SiteId As Guid, Optional ByVal AddUser As Boolean = False) As Boolean

        Dim user As System.Web.Security.MembershipUser = Membership.GetUser(UserName)
        'Verify if current user exists.
        If user Is Nothing Then
            If AddUser Then
                'If the user does not exist add it.
                Membership.CreateUser(UserName, Membership.GeneratePassword(6, 0), UserName)
                Return True
            Else
                Return False
            End If
        Else
            Return UserIsInSite(CType(user.ProviderUserKey, System.Guid), SiteId)
        End If

    End Function

    ''' <summary>
    ''' Writes each matching row's raw message text to its own .eml file under AppDir\queue as UTF-8
    ''' without a byte-order mark, and stamps it released. The new names make the append flag create
    ''' new files.
    ''' </summary>
    Public Sub ReleaseMessage(ByVal Message As System.Guid)

        Dim messagest As New SpamCenterDSTableAdapters.MessagesTableAdapter

        Dim messagedt As New SpamCenterDS.MessagesDataTable
        messagedt = messagest.GetDataByViewMessage(Message)

        For Each thisrow As SpamCenterDS.MessagesRow In messagedt
            Dim writer As New System.IO.StreamWriter(IO.Path.Combine(AppDir, "queue", MessageName), True, New System.Text.UTF8Encoding(False))
            thisrow.released = Now
            writer.Write(thisrow.message)
            writer.Flush()
            writer.Close()
        Next

        ' All released timestamps are saved in one call only after every file is written, so an
        ' exception while writing skips the save.
        messagest.Update(messagedt)

    End Sub

    ''' <summary>
    ''' Get's the associated Site Id by checking the domain of the email
    ''' </summary>
    Public Function GetSiteID(ByVal email As String) As Guid

        If email = [String].Empty Then Return Guid.Empty

        Dim domain As String = email.Substring(email.IndexOf("@") + 1)

        Dim siteTS As New SpamCenterDSTableAdapters.DomainsInSitesTableAdapter
        Dim siteDT As New SpamCenterDS.DomainsInSitesDataTable
        siteDT = siteTS.GetDataByDomain(domain)

        If siteDT.Rows.Count > 0 Then
            Dim siteRow As SpamCenterDS.DomainsInSitesRow = siteDT.Rows(0)
            Return siteRow.SiteId
        Else
            Return Guid.Empty
        End If

    End Function

    Public Function GetSiteID(ByVal userId As Guid) As Guid

        ' An empty id or an unknown member yields Guid.Empty; otherwise the site is looked up from
        ' the member's email.
        If userId = Guid.Empty Then Return Guid.Empty
        Dim user As MembershipUser = Membership.GetUser(userId)
        If user Is Nothing Then Return Guid.Empty
        Return GetSiteID(user.Email)

    End Function

    Public Function GetSiteName(ByVal siteId As Guid) As String

        Dim siteTS As New SpamCenterDSTableAdapters.SitesTableAdapter
        Dim siteDT As New SpamCenterDS.SitesDataTable
        siteDT = siteTS.GetDataBySiteId(siteId)

        ' Returns the first row's name, or an empty string when the id matches no site.
        If siteDT.Rows.Count > 0 Then
            Dim siteRow As SpamCenterDS.SitesRow = siteDT.Rows(0)
            Return siteRow.name
        Else
            Return [String].Empty
        End If

    End Function

    Public Function GetHelpLanguage() As String
        ' Compares the current culture's two-letter code with each comma-separated entry, trimmed
        ' and lowercased. For "en, DE" under culture de-AT it returns "de", and with no match it
        ' returns "en".
        Dim languageList As String = System.Configuration.ConfigurationManager.AppSettings("Languages")
        Dim languageArray As String() = languageList.Split(",")

        For Each language As String In languageArray
            If System.Threading.Thread.CurrentThread.CurrentCulture.TwoLetterISOLanguageName = language.Trim().ToLower() Then
                Return System.Threading.Thread.CurrentThread.CurrentCulture.TwoLetterISOLanguageName
            End If
        Next

        Return "en"

    End Function

End Class
