' Shows site-wide figures: the users currently online, as reported by the membership provider, and
' today's, total, deleted and released message counts from a queries table adapter. Captions come
' from the WebAdmin resources and the numbers are set by UpdateStats. Both happen only on the
' first request, so the figures are not recomputed on postbacks.
Imports System.Web.Security
Imports System.Web.UI.WebControls
Imports System.web
Imports System.UriBuilder

Public Class controls_overallstats
    Inherits BaseControl

    Protected WithEvents lblUsersOnline As System.Web.UI.WebControls.Label
    Protected WithEvents txtUsersOnline As System.Web.UI.WebControls.Label
    Protected WithEvents lblToday As System.Web.UI.WebControls.Label
    Protected WithEvents txtToday As System.Web.UI.WebControls.Label
    Protected WithEvents lblTotal As System.Web.UI.WebControls.Label
    Protected WithEvents txtTotal As System.Web.UI.WebControls.Label
    Protected WithEvents lblDeleted As System.Web.UI.WebControls.Label
    Protected WithEvents txtDeleted As System.Web.UI.WebControls.Label
    Protected WithEvents lblReleased As System.Web.UI.WebControls.Label
    Protected WithEvents txtReleased As System.Web.UI.WebControls.Label

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            lblUsersOnline.Text = Resources.WebAdmin.Stats_UsersOnline
            lblToday.Text = Resources.WebAdmin.UserStats_NewToday
            lblTotal.Text = Resources.WebAdmin.OverallStats_Total
            lblDeleted.Text = Resources.WebAdmin.OverallStats_Deleted
            lblReleased.Text = Resources.WebAdmin.OverallStats_Released
            UpdateStats()
        End If

    End Sub

    ''' <summary>
    ''' Each value is formatted with N0, so group separators follow the current culture and no
    ''' decimals appear; for example, 1234567 shows as 1,234,567 under an English culture. Each call
    ''' runs four adapter queries plus the membership online count.
    ''' </summary>
    Private Sub UpdateStats()
        txtUsersOnline.Text = String.Format("{0:N0}", Membership.GetNumberOfUsersOnline())
        Dim qa As New SpamCenterDSTableAdapters.QueriesTableAdapter()
        txtToday.Text = String.Format("{0:N0}", qa.CountNewSystemMessages())
        txtTotal.Text = String.Format("{0:N0}", qa.CountTotalSystemMessages())
        txtDeleted.Text = String.Format("{0:N0}", qa.CountTotalSystemDeleted())
        txtReleased.Text = String.Format("{0:N0}", qa.CountTotalSystemReleased())
    End Sub

End Class
