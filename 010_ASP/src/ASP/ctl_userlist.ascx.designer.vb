Option Strict On
Option Explicit On

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_ctl_userlist_ascx
        Inherits Global.controls_ctl_userlist

        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/ctl_userlist.ascx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function BuildChooseUser() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.ChooseUser = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "ChooseUser"
            label.CssClass = "SmallText"
            Return label
        End Function

        Private Function BuildUserList() As System.Web.UI.WebControls.DropDownList
            Dim list As New System.Web.UI.WebControls.DropDownList()
            Me.UserList = list
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "UserList"
            list.CssClass = "SmallText"
            list.AppendDataBoundItems = True
            Return list
        End Function

        Private Sub BuildControlTree(ByVal container As controls_ctl_userlist_ascx)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table cellpadding=""3"" cellspacing=""0"" style=""background-color: #f5f5f5; border:0;"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"">" & vbCrLf & "            "))
            Dim chooseUserLabel As System.Web.UI.WebControls.Label = Me.BuildChooseUser()
            parser.AddParsedSubObject(chooseUserLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""left"">" & vbCrLf & "        "))
            Dim userDropDown As System.Web.UI.WebControls.DropDownList = Me.BuildUserList()
            parser.AddParsedSubObject(userDropDown)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        </td>" & vbCrLf & "        " & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            Me.BuildControlTree(Me)
        End Sub
    End Class
End Namespace
