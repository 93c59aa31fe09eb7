''' <summary>
''' On Load, builds SiteOptions for SiteToShow and sets Image1's URL to its Logo value. Image1 is
''' already assigned here, because the derived control creates it during FrameworkInitialize.
''' </summary>
Public Class controls_logo
    Inherits BaseControl

    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image

    Protected ReadOnly Property Profile() As Global.ProfileCommon
        Get
            Return CType(Me.Context.Profile, Global.ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim SO As New SiteOptions(SiteToShow)
        Image1.ImageUrl = SO.Logo
    End Sub
End Class
