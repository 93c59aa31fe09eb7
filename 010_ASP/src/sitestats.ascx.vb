' Shows message statistics for one site: on the first request it fills four caption labels from
' localized resources, then UpdateStats fills the matching value labels with counts for
' SiteToShow. The counts come from a query table adapter and are shown as whole numbers with group
' separators.
Imports Welrarel.SpamCenter.Common.DBUtil
Imports Welrarel.SpamCenter.Common
Imports System.Security.Cryptography
Imports System.IO.Compression

Public Class controls_sitestats
    Inherits BaseControl

    Protected WithEvents lblToday As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtToday As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTotal As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtTotal As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDeleted As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDeleted As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblReleased As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtReleased As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' CType throws an InvalidCastException if the current profile is not a ProfileCommon.
    ''' </summary>
    Protected ReadOnly Property Profile() As ProfileCommon
        Get
            Return CType(Context.Profile, ProfileCommon)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions and counts are set only on the first request, so a postback does not query the
        ' counts again.
        If Not IsPostBack Then
            lblToday.Text = Resources.WebAdmin.UserStats_NewToday
            lblTotal.Text = Resources.WebAdmin.SiteStats_Total
            lblDeleted.Text = Resources.WebAdmin.SiteStats_Deleted
            lblReleased.Text = Resources.WebAdmin.SiteStats_Released
            UpdateStats()
        End If
    End Sub

    Private Sub UpdateStats()
        ' Each count is a separate adapter query, so the four values are read one after another.
        Dim adpt As New SpamCenterDSTableAdapters.QueriesTableAdapter

        ' "{0:N0}" drops decimals and adds group separators, so 12345 shows as "12,345" in an
        ' en-US culture.
        txtToday.Text = String.Format("{0:N0}", adpt.CountNewSiteMessages(SiteToShow))
        txtTotal.Text = String.Format("{0:N0}", adpt.CountTotalSiteMessages(SiteToShow))
        txtDeleted.Text = String.Format("{0:N0}", adpt.CountTotalSiteDeleted(SiteToShow))
        txtReleased.Text = String.Format("{0:N0}", adpt.CountTotalSiteReleased(SiteToShow))
    End Sub


End Class
