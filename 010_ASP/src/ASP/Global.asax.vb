' Handles application-wide events. Any unhandled request error is unwrapped to its innermost
' exception and passed to an ASPExceptionManager. Each new session gets license status values that
' pages can read.
Imports System.Configuration
Imports System.Web
Imports System.Web.Security
Imports System.Web.SessionState
Imports Welrarel.SpamCenter
Namespace ASP
Public Class global_asax
    Inherits HttpApplication
    Public Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' GetBaseException walks InnerException to the root cause, so the manager sees the
        ' original error rather than an HttpUnhandledException wrapper.
        Dim exm As New ASPExceptionManager
        exm.HandleException(Server.GetLastError.GetBaseException)
    End Sub

    Public Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)

        ' Defaults are set before the Try so that, if the license lookup throws and the error is
        ' swallowed, the session still holds an empty message and both flags False.
        Session("LicenseInfo") = ""
        Session("LicenseExceeded") = False
        Session("LicenseInvalid") = False
        Try
            Dim lic As New SpamCenterLicense
            If lic.IsTrial Then
                Session("LicenseInfo") = String.Format(Resources.WebAdmin.TrialLicenseExpires, lic.Expires.ToShortDateString)
            Else
                ' The per-user count is only checked for non-trial licenses. For example, 120
                ' current users against 100 licensed sets the exceeded message and flag.
                Dim mlic As New MailboxLicense(ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString)
                If mlic.GetCurrentUsers > mlic.GetLicensedUsers Then
                    Session("LicenseInfo") = Resources.WebAdmin.License_Exceeded
                    Session("LicenseExceeded") = True
                End If
            End If
            ' This check runs last, so for an invalid license its message replaces any trial or
            ' exceeded text set above.
            If Not lic.IsValid Then
                Session("LicenseInfo") = Resources.WebAdmin.License_NotInstalled
                Session("LicenseInvalid") = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property
End Class
End Namespace
