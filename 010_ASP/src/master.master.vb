Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

''' <summary>
''' The code-behind of ~/master.master (its generated class is ASP.master_master): the product name,
''' the signed-in user and roles, the licence notice Session_Start leaves in the session, and About.
''' </summary>
Partial Public Class master
    Inherits System.Web.UI.MasterPage

    Protected WithEvents litHead As Literal
    Protected WithEvents masterHeader As HtmlHead
    Protected WithEvents LoginView1 As LoginView
    Protected WithEvents Product As Label
    Protected WithEvents Menu As ContentPlaceHolder
    Protected WithEvents NavBar As ComponentArt.Web.UI.SplitterPaneContent
    Protected WithEvents Content As ContentPlaceHolder
    Protected WithEvents ScContent As ComponentArt.Web.UI.SplitterPaneContent
    Protected WithEvents Splitter1 As ComponentArt.Web.UI.Splitter
    Protected WithEvents LicenseInfo As Label
    Protected WithEvents lnkAbout As LinkButton
    Protected WithEvents form1 As HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Product.Text = Resources.WebAdmin.ProductName
        ' CStr of a missing session entry gives "", so the notice is blank when Session_Start left
        ' none.
        LicenseInfo.Text = CStr(Session("LicenseInfo"))
        ' ResolveUrl turns ~/about.aspx into a path under the application, e.g. /sc/about.aspx for
        ' application /sc; return false stops the link's postback.
        lnkAbout.OnClientClick = "window.open('" & ResolveUrl("~/about.aspx") & "', 'about', 'width=450,height=350'); return false;"
        ' FindControl searches LoginView1's current template, and when that template has no
        ' txtName the user block is skipped. txtUserRole is expected wherever txtName exists, or
        ' the CType line throws NullReferenceException.
        Dim name As Label = CType(LoginView1.FindControl("txtName"), Label)
        If name IsNot Nothing Then
            ' Label.Text is not encoded on output, so the name is encoded here.
            name.Text = HttpUtility.HtmlEncode(Page.User.Identity.Name)
            ' The roles of the signed-in user, joined as "A, B".
            CType(LoginView1.FindControl("txtUserRole"), Label).Text = String.Join(", ", Roles.GetRolesForUser())
        End If
    End Sub

End Class
