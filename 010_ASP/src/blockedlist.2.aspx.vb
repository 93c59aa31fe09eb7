Imports System
Imports System.Web.Security
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic
Imports Welrarel.SpamCenter.Common

Partial Class user_blockedlist
    Inherits BasePage

    ''' <summary>
    ''' On the first request only, this shows the block lists of UserToShow, wires the help button
    ''' and sets the page titles. Postbacks skip all of this.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            HelpButton.Attributes.Add("onClick", "showHelp('help/blockedlist.aspx'); return false;")
            ShowNewUser(UserToShow)
            Me.Page.Title = Resources.PageTitles.TitlePrefix & Resources.PageTitles.MyBlockLists
            PageTitle.Text = Resources.PageTitles.MyBlockLists
        End If
    End Sub

    Private Sub ShowNewUser(ByVal UserId As Guid)
        Blockedlist1.Update(UserId)
    End Sub

    ''' <summary>
    ''' The callback parameter must be Guid text. The lists switch only when the user belongs to
    ''' SiteToShow. UserToShow is left unchanged here, and MyPanel is rendered to the callback
    ''' output in every case.
    ''' </summary>
    Protected Sub Callback1_Callback(ByVal sender As Object, ByVal e As ComponentArt.Web.UI.CallBackEventArgs) Handles Callback1.Callback
        Dim UserId As Guid
        UserId = New Guid(e.Parameter)
        Dim MyMailHelper As New MailHelper
        If MyMailHelper.UserIsInSite(UserId, SiteToShow) Then
            ShowNewUser(UserId)
        End If
        MyPanel.RenderControl(e.Output)
    End Sub

End Class
