Imports Welrarel.SpamCenter.Common

Partial Class user_validate
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Returning false from the script keeps the help button from posting back.
            HelpButton.Attributes.Add("onClick", "showHelp('help/validate.aspx'); return false;")

            LoadResources()

            Form.DefaultFocus = txtCode.UniqueID
        End If

        ' This check runs on every request, postbacks included. If the page is posted back with an
        ' id in the URL, the query-string code is checked first; btnEnter_Click then clears Result
        ' and checks the typed code.
        If My.Request.QueryString("id") IsNot Nothing Then
            CheckCode(Request.QueryString("id"))
        End If
    End Sub

    Private Sub LoadResources()
        PageTitle.Text = Resources.WebAdmin.Confirm_Title
        PageDescription.Text = Resources.WebAdmin.Confirm_Description
        btnEnter.Text = Resources.WebAdmin.Enter

        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.Confirm_Title
    End Sub

    Protected Sub btnEnter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        Result.Text = String.Empty
        CheckCode(txtCode.Text)
    End Sub

    ''' <summary>
    ''' Looks up group rows by confirmation code and writes the outcome to Result.
    ''' </summary>
    Private Sub CheckCode(ByVal code As String)
        Dim dta As New SpamCenterDSTableAdapters.UserGroupsTableAdapter
        Dim dt As New SpamCenterDS.UserGroupsDataTable

        dt = dta.GetDataByConfirmationCode(code)
        ' With no match, Confirm_NoCode is shown and nothing is updated.
        If dt.Rows.Count = 0 Then
            Result.Text = Resources.WebAdmin.Confirm_NoCode
        Else
            ' If several rows match, only the first row's group status is set to True.
            Dim dr As SpamCenterDS.UserGroupsRow = CType(dt.Rows(0), SpamCenterDS.UserGroupsRow)
            Dim dta2 As New SpamCenterDSTableAdapters.QueriesTableAdapter
            dta2.UpdateUserGroupStatus(dr.groupID, True)
            Result.Text = Resources.WebAdmin.Confirm_Success
        End If

    End Sub
End Class
