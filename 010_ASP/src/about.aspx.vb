' Shows an about window: on first load it sets localized captions, then fills three text boxes
' with the file versions of two binaries under the application's bin folder and a version returned
' by a database query. Each lookup has its own Try, so one failure leaves only its box unfilled.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class about
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Returning false after closing keeps the button from posting back.
        btnClose.Attributes.Add("onClick", "window.close(); return false;")
        If Not IsPostBack Then
            LoadResources()

            Dim fileName As String
            Dim fileVersion As System.Diagnostics.FileVersionInfo
            Try
                fileName = Me.AppDir & "/bin/App.dll"
                ' A missing file throws here, and the empty Catch leaves the text box unchanged.
                fileVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(fileName)
                txtSCWeb.Text = fileVersion.FileVersion
            Catch ex As Exception

            End Try
            Try
                fileName = Me.AppDir & "/bin/Welrarel.SpamCenter.Manager.exe"
                fileVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(fileName)
                txtWMVer.Text = fileVersion.FileVersion
            Catch ex As Exception

            End Try
            Try
                Dim adp1 As New SpamCenterDSTableAdapters.QueriesTableAdapter
                Dim dbVer As String = Nothing
                adp1.getDbVer(dbVer)
                txtdbVer.Text = dbVer
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub LoadResources()
        btnClose.Text = Resources.WebAdmin.Close_Window
        PageTitle.Text = Resources.WebAdmin.AboutWelrarelSpamCenter
        Label3.Text = Resources.WebAdmin.AboutWebVersion
        Label5.Text = Resources.WebAdmin.AboutManagerServiceVersion
        Label4.Text = Resources.WebAdmin.AboutDBVersion
        ' The browser title joins a shared prefix resource with the same caption shown in
        ' PageTitle.
        Me.Page.Title = Resources.PageTitles.TitlePrefix + Resources.WebAdmin.AboutWelrarelSpamCenter
    End Sub
End Class
