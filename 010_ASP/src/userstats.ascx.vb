' Shows message counts for UserToShow, one for new messages and one for all messages, next to
' resource-string captions.
Imports System.Web.UI.WebControls

Public Partial Class controls_userstats
    Inherits BaseControl

    Protected WithEvents lblToday As Label
    Protected WithEvents txtToday As Label
    Protected WithEvents lblTotal As Label
    Protected WithEvents txtTotal As Label
    Protected WithEvents HyperLink1 As HyperLink

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The counts are queried only on the first request, so a postback does not refresh them.
        If Not IsPostBack Then
            lblToday.Text = Resources.WebAdmin.UserStats_NewToday
            lblTotal.Text = Resources.WebAdmin.UserStats_InQuarantine
            HyperLink1.Text = Resources.WebAdmin.View
            UpdateStats()
        End If
    End Sub

    Private Sub UpdateStats()
        Dim ta As New SpamCenterDSTableAdapters.QueriesTableAdapter
        ' The format "{0:N0}" adds digit grouping and drops decimals, so under en-US culture a
        ' count of 12345 displays as 12,345.
        txtToday.Text = String.Format("{0:N0}", ta.CountNewUserMessages(UserToShow))
        txtTotal.Text = String.Format("{0:N0}", ta.CountTotalUserMessages(UserToShow))
    End Sub

End Class
