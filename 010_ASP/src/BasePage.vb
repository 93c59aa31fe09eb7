Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.Security

''' <summary>
''' Base for pages that need the application path, an admin-area check, and the site and user to
''' display; the site and user are each resolved in a fixed order and cached in session state and
''' the profile.
''' </summary>
Public Class BasePage : Inherits System.Web.UI.Page

    Public ReadOnly Property AppDir() As String
        Get
            ' Maps the application's virtual root to its physical folder on the server.
            Return My.Request.MapPath(My.Request.ApplicationPath)
        End Get
    End Property

    Public ReadOnly Property BaseUri() As String
        Get
            Dim applicationPath As String = My.Request.Url.AbsoluteUri
            applicationPath = applicationPath.Substring(0, applicationPath.LastIndexOf("/"))
            applicationPath = applicationPath.Substring(0, applicationPath.LastIndexOf("/"))
            Return applicationPath
        End Get
    End Property

    Public Function IsAdminPage() As Boolean

        ' Matches "/admin/" or "/system/" anywhere in the lowercased path, so pages in nested
        ' folders under those names count as well.
        If My.Request.Url.AbsolutePath.ToLower().IndexOf("/admin/") > -1 Or My.Request.Url.AbsolutePath.ToLower().IndexOf("/system/") > -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Property SiteToShow() As System.Guid
        Get
            ' Resolution order: a "site" query-string value, which must be a GUID string, then the
            ' profile value, then the session cache, then a lookup by the domain of the user name.
            If Not My.Request.QueryString.Item("site") Is Nothing Then
                Return New Guid(My.Request.QueryString.Item("site"))
            Else
                Dim theUser As New ProfileCommon
                theUser = ProfileCommon.Create(My.User.Name)
                Dim site As Guid = theUser.SiteToShow

                ' Comparing a Guid to Nothing tests it against Guid.Empty, so an unset profile
                ' value falls through to the session.
                If Not site = Nothing Then
                    Return site
                Else
                    If Session.Item("site") Is Nothing Or CType(Session.Item("site"), Guid) = Guid.Empty Then
                        'get the user's site ID
                        Dim mh As MailHelper = New MailHelper
                        ' The login name is passed as an email address, so the site is found from
                        ' the text after "@". The result is cached in session even when it is
                        ' Guid.Empty.
                        site = mh.GetSiteID(My.User.Name)
                        Session.Item("site") = site
                        Return site
                    Else
                        Return CType(Session.Item("site"), Guid)
                    End If
                End If
            End If
        End Get
        Set(ByVal Value As Guid)

            ' Session is always updated, but the profile is saved only when the value changes,
            ' which avoids needless profile writes.
            Session.Item("site") = Value

            Dim theUser As New ProfileCommon
            theUser = ProfileCommon.Create(My.User.Name)
            If Not theUser.SiteToShow = Value Then
                theUser.SiteToShow = Value
                theUser.Save()
            End If

        End Set
    End Property


    Public Property UserToShow() As System.Guid
        Get
            ' A "user" query-string value is honoured only when CanShowUser allows it. Otherwise
            ' the order is profile, then session, then the current member's own key.
            If Not My.Request.QueryString.Item("user") Is Nothing AndAlso CanShowUser(New Guid(My.Request.QueryString.Item("user"))) Then
                Return New Guid(My.Request.QueryString.Item("user"))
            Else
                Dim theUser As New ProfileCommon
                theUser = ProfileCommon.Create(My.User.Name)
                Dim user As Guid = theUser.UserToShow
                If Not user = Nothing Then
                    Return user
                Else
                    If Session.Item("user") Is Nothing Or CType(Session.Item("user"), Guid) = Guid.Empty Then
                        'get the current user's ID
                        Dim memberUser As MembershipUser = Membership.GetUser(My.User.Name)
                        ' The member's ProviderUserKey is cached in session as a Guid for later
                        ' requests.
                        Session.Item("user") = CType(memberUser.ProviderUserKey, Guid)
                        Return memberUser.ProviderUserKey
                    Else
                        Return CType(Session.Item("user"), Guid)
                    End If
                End If
            End If
        End Get
        Set(ByVal Value As Guid)

            Session.Item("user") = Value

            Dim theUser As New ProfileCommon
            theUser = ProfileCommon.Create(My.User.Name)
            If Not theUser.UserToShow = Value Then
                theUser.UserToShow = Value
                theUser.Save()
            End If
        End Set
    End Property

    Friend Shared Function CanShowUser(ByVal requested As Guid) As Boolean
        ' Members of any of the three roles may view any user. Everyone else may view only their
        ' own id, and an anonymous request, where GetUser returns Nothing, is refused.
        If My.User.IsInRole("Reviewers") OrElse My.User.IsInRole("Admins") OrElse My.User.IsInRole("SettingsAdmins") Then Return True
        Dim memberUser As MembershipUser = Membership.GetUser()
        Return memberUser IsNot Nothing AndAlso CType(memberUser.ProviderUserKey, Guid) = requested
    End Function

End Class
