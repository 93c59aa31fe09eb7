' Binds license records from the license table adapter to a grid on every load, postbacks
' included, so the grid shows freshly queried rows each time.
Imports System.Web.UI.WebControls
Imports System.Web.Security
Imports System.Data
Imports System

Public Class controls_siteinfo
    Inherits System.Web.UI.UserControl

    Protected WithEvents LoadingFeedbackTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents SliderTemplate As ComponentArt.Web.UI.ClientTemplate
    Protected WithEvents Grid1 As ComponentArt.Web.UI.Grid

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        UpdateGrid()

    End Sub

    ''' <summary>
    ''' Sets the rows returned by GetData as the grid's data source and binds them.
    ''' </summary>
    Private Sub UpdateGrid()
        Dim ta As New SpamCenterDSTableAdapters.LicenseDataTableAdapter
        Dim dt As New SpamCenterDS.LicenseDataDataTable

        dt = ta.GetData
        Dim userCount As Integer = ta.TotalUsers

        Grid1.DataSource = dt
        Grid1.DataBind()

    End Sub
End Class
