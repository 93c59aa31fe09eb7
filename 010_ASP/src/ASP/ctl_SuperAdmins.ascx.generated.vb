' Builds the super-admin panel's control tree in code rather than from parsed markup. Each
' BuildControl function creates one control, stores it in the inherited field that the code-behind
' reads, applies the page skin and sets fixed properties. BuildControlTree adds those controls to
' this control in display order, interleaved with literal HTML that lays them out as a two-column
' table. FrameworkInitialize runs the base setup and then builds the tree, so every field is set
' before Load fires.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class controls_ctl_superadmins_ascx
        Inherits controls_ctl_SuperAdmins

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/ctl_SuperAdmins.ascx"
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of Page_Load and similar methods, so the
        ''' code-behind attaches its handlers with Handles clauses instead.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each builder follows the same order: create the control, assign the field, apply the
        ''' skin, then set the ID and properties. Because the explicit values come after the skin,
        ''' they win over any skin setting for the same property.
        ''' </summary>
        Private Function BuildControlWelcome() As Label
            Dim ctl As New Label()
            Welcome = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "Welcome"
            ctl.CssClass = "SmallText"
            Return ctl
        End Function

        Private Function BuildControlDescription() As Label
            Dim ctl As New Label()
            Description = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "Description"
            ctl.CssClass = "SmallText"
            Return ctl
        End Function

        Private Function BuildControlTxtEmail() As TextBox
            Dim ctl As New TextBox()
            txtEmail = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "txtEmail"
            ctl.Width = New Unit(312, UnitType.Pixel)
            Return ctl
        End Function

        Private Function BuildControlBtnAdd() As Button
            Dim ctl As New Button()
            btnAdd = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "btnAdd"
            ' The caption set here is only a default, because the code-behind replaces it with a
            ' localized string on the first request.
            ctl.Text = "Add"
            Return ctl
        End Function

        Private Function BuildControlLstSuperAdmins() As ListBox
            Dim ctl As New ListBox()
            lstSuperAdmins = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "lstSuperAdmins"
            ' A percentage width makes the list fill the two-column cell it sits in.
            ctl.Width = New Unit(100, UnitType.Percentage)
            Return ctl
        End Function

        Private Function BuildControlBtnRemove() As Button
            Dim ctl As New Button()
            btnRemove = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "btnRemove"
            ctl.Text = "Remove"
            Return ctl
        End Function

        ''' <summary>
        ''' The result label starts hidden with placeholder text, and the add and remove handlers
        ''' make it visible and fill in the message.
        ''' </summary>
        Private Function BuildControlResult() As Label
            Dim ctl As New Label()
            Result = ctl
            ctl.ApplyStyleSheetSkin(Me.Page)
            ctl.ID = "Result"
            ctl.CssClass = "SmallText"
            ctl.Font.Bold = True
            ctl.Text = "Label"
            ctl.Visible = False
            Return ctl
        End Function

        ''' <summary>
        ''' The order of the AddParsedSubObject calls is the render order. Each literal must close
        ''' and open exactly the table tags around the control that follows it, so moving a call
        ''' without its neighbouring literals breaks the table markup.
        ''' </summary>
        Private Sub BuildControlTree(ByVal ctrl As controls_ctl_superadmins_ascx)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table width=""350"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"" colspan=""2"" valign=""top"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlWelcome())
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "            <br />" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlDescription())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr height=""10"">" & vbCrLf & "        <td>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" valign=""baseline"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlTxtEmail())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlBtnAdd())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlLstSuperAdmins())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlBtnRemove())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlResult())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
