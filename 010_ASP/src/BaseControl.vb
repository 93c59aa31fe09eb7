Imports Welrarel.Email
Imports System.Web.Security

''' <summary>
''' Base for user controls that work out which site and user a page shows, using the query string,
''' the member's profile and session state.
''' </summary>
Public Class BaseControl
    Inherits System.Web.UI.UserControl

    'Gets the physical path of the application
    Public ReadOnly Property AppDir() As String
        Get
            Return My.Request.MapPath(My.Request.ApplicationPath)
        End Get
    End Property
    Public ReadOnly Property BaseUri() As String
        Get
            Dim File As String = My.Request.Url.AbsoluteUri
            File = File.Substring(0, File.LastIndexOf("/"))
            File = File.Substring(0, File.LastIndexOf("/"))

            Return File
        End Get
    End Property

    Function IsAdminPage() As Boolean
        If (My.Request.Url.AbsolutePath.ToLower.IndexOf("/admin/") > -1) Or (My.Request.Url.AbsolutePath.ToLower.IndexOf("/system/") > -1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Whose safe and block lists are shown: the site's on admin pages, else the shown user's.
    ''' </summary>
    Function CurrentOwner() As Guid
        If IsAdminPage() Then Return SiteToShow
        Return UserToShow
    End Function

    ''' <summary>
    ''' Which site is currently being viewed
    ''' </summary>
    Property SiteToShow() As Guid
        Get
            ' Lookup order: query string, then the saved profile value, then the session, and last
            ' a MailHelper lookup by user name that is cached in the session.
            If My.Request.QueryString("site") IsNot Nothing Then
                ' New Guid throws a FormatException if the parameter is not a well-formed GUID.
                Return New Guid(My.Request.QueryString("site"))
            Else
                Dim p As New ProfileCommon()
                p = ProfileCommon.Create(My.User.Name)

                Dim s As Guid = p.SiteToShow
                If s <> Guid.Empty Then
                    Return s
                ElseIf Session("site") Is Nothing Or CType(Session("site"), Guid) = Guid.Empty Then
                    Dim mh As New MailHelper()
                    s = mh.GetSiteID(My.User.Name)
                    Session("site") = s

                    Return s
                Else
                    Return CType(Session("site"), Guid)
                End If
            End If
        End Get
        Set(ByVal value As Guid)
            ' Writing the profile too keeps the choice across sessions, and the profile value wins
            ' over the session copy on later reads.
            Session("site") = value

            Dim p As New ProfileCommon()
            p = ProfileCommon.Create(My.User.Name)
            p.SiteToShow = value
            p.Save()
        End Set
    End Property
    ''' <summary>
    ''' Gets and Sets the currently viewed user
    ''' </summary>
    Property UserToShow() As Guid
        Get
            ' AndAlso calls BasePage.CanShowUser only when the parameter is present; if it
            ' refuses, the getter falls back to the profile, the session or the signed-in member.
            If My.Request.QueryString("user") IsNot Nothing AndAlso BasePage.CanShowUser(New Guid(Request.QueryString("user"))) Then
                Return New Guid(Request.QueryString("user"))
            Else
                Dim p As New ProfileCommon()
                p = ProfileCommon.Create(My.User.Name)

                Dim u As Guid = p.UserToShow

                If u <> Guid.Empty Then
                    Return u
                ElseIf Session("user") Is Nothing Or CType(Session("user"), Guid) = Guid.Empty Then
                    Dim m As MembershipUser = Membership.GetUser(My.User.Name)
                    ' Caches the signed-in member's provider key so later requests skip the
                    ' membership lookup.
                    Session("user") = CType(m.ProviderUserKey, Guid)

                    Return CType(m.ProviderUserKey, Guid)
                Else
                    Return CType(Session("user"), Guid)
                End If
            End If
        End Get
        Set(ByVal value As Guid)
            Session("user") = value

            Dim p As New ProfileCommon()
            p = ProfileCommon.Create(My.User.Name)
            p.UserToShow = value
            p.Save()
        End Set
    End Property

End Class
