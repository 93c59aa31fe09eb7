Option Strict On
Option Explicit On


Partial Public Class controls_rolemanager

    '''<summary>
    '''Welcome control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Welcome As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Description control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Description As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtEmail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnAdd control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''UsersInRole control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UsersInRole As Global.System.Web.UI.WebControls.ListBox

    '''<summary>
    '''btnRemove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRemove As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Result control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Result As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''currentRole control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents currentRole As Global.System.Web.UI.WebControls.HiddenField
End Class

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class controls_rolemanager_ascx
    Inherits Global.controls_rolemanager

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/controls/rolemanager.ascx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function __BuildControlWelcome() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.Welcome = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Welcome"
        ctrl.CssClass = "SmallText"
        ctrl.Font.Bold = True
        ctrl.Text = "Label"
        Return ctrl
    End Function

    Private Function __BuildControlDescription() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.Description = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Description"
        ctrl.CssClass = "SmallText"
        ctrl.Text = "Label"
        Return ctrl
    End Function

    Private Function __BuildControltxtEmail() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtEmail = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "txtEmail"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(312.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    Private Function __BuildControlbtnAdd() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        Me.btnAdd = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnAdd"
        ctrl.Text = "Add"
        Return ctrl
    End Function

    Private Function __BuildControlUsersInRole() As Global.System.Web.UI.WebControls.ListBox
        Dim ctrl As New Global.System.Web.UI.WebControls.ListBox()
        Me.UsersInRole = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "UsersInRole"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        Return ctrl
    End Function

    Private Function __BuildControlbtnRemove() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        Me.btnRemove = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnRemove"
        Return ctrl
    End Function

    Private Function __BuildControlResult() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.Result = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Result"
        ctrl.CssClass = "SmallText"
        ctrl.Font.Bold = True
        ctrl.Text = "Label"
        ctrl.Visible = False
        Return ctrl
    End Function

    Private Function __BuildControlcurrentRole() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.currentRole = ctrl
        ctrl.ID = "currentRole"
        Return ctrl
    End Function

    Private Sub __BuildControlTree(ByVal __ctrl As controls_rolemanager_ascx)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<table width=""360"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"" valign=""top"">" & vbCrLf & "            "))
        Dim welcomeLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControlWelcome()
        parser.AddParsedSubObject(welcomeLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim descriptionLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControlDescription()
        parser.AddParsedSubObject(descriptionLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" valign=""baseline"">" & vbCrLf & "            "))
        Dim emailBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtEmail()
        parser.AddParsedSubObject(emailBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        Dim addButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">" & vbCrLf & "            "))
        Dim usersList As Global.System.Web.UI.WebControls.ListBox = Me.__BuildControlUsersInRole()
        parser.AddParsedSubObject(usersList)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""right"" colspan=""2"">" & vbCrLf & "            "))
        Dim removeButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnRemove()
        parser.AddParsedSubObject(removeButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"">" & vbCrLf & "            "))
        Dim resultLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControlResult()
        parser.AddParsedSubObject(resultLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim roleField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlcurrentRole()
        parser.AddParsedSubObject(roleField)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
