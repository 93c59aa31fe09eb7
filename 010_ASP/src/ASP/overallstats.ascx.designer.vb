Option Strict On
Option Explicit On


Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_overallstats_ascx
        Inherits Global.controls_overallstats

        Private Shared initialized As Boolean
        Private Shared stringResource As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/controls/overallstats.ascx"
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

        Private Function BuildlblUsersOnline() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblUsersOnline = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblUsersOnline"
            Return label
        End Function

        Private Function BuildtxtUsersOnline() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtUsersOnline = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "txtUsersOnline"
            Return label
        End Function

        Private Function BuildlblToday() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblToday = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblToday"
            Return label
        End Function

        Private Function BuildtxtToday() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtToday = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "txtToday"
            Return label
        End Function

        Private Function BuildlblTotal() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblTotal = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblTotal"
            Return label
        End Function

        Private Function BuildtxtTotal() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtTotal = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "txtTotal"
            Return label
        End Function

        Private Function BuildlblDeleted() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblDeleted = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblDeleted"
            Return label
        End Function

        Private Function BuildtxtDeleted() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtDeleted = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "txtDeleted"
            Return label
        End Function

        Private Function BuildlblReleased() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.lblReleased = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "lblReleased"
            Return label
        End Function

        Private Function BuildtxtReleased() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtReleased = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "txtReleased"
            Return label
        End Function

        Private Sub BuildControlTree(ByVal container As controls_overallstats_ascx)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table border=""0"" cellpadding=""0"" cellspacing=""5"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim usersOnlineLabel As System.Web.UI.WebControls.Label = Me.BuildlblUsersOnline()
            parser.AddParsedSubObject(usersOnlineLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim usersOnlineValue As System.Web.UI.WebControls.Label = Me.BuildtxtUsersOnline()
            parser.AddParsedSubObject(usersOnlineValue)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim todayLabel As System.Web.UI.WebControls.Label = Me.BuildlblToday()
            parser.AddParsedSubObject(todayLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "       </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim todayValue As System.Web.UI.WebControls.Label = Me.BuildtxtToday()
            parser.AddParsedSubObject(todayValue)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim totalLabel As System.Web.UI.WebControls.Label = Me.BuildlblTotal()
            parser.AddParsedSubObject(totalLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim totalValue As System.Web.UI.WebControls.Label = Me.BuildtxtTotal()
            parser.AddParsedSubObject(totalValue)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim deletedLabel As System.Web.UI.WebControls.Label = Me.BuildlblDeleted()
            parser.AddParsedSubObject(deletedLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim deletedValue As System.Web.UI.WebControls.Label = Me.BuildtxtDeleted()
            parser.AddParsedSubObject(deletedValue)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td style=""padding-right: 20px;"">" & vbCrLf & "            "))
            Dim releasedLabel As System.Web.UI.WebControls.Label = Me.BuildlblReleased()
            parser.AddParsedSubObject(releasedLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim releasedValue As System.Web.UI.WebControls.Label = Me.BuildtxtReleased()
            parser.AddParsedSubObject(releasedValue)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            Me.BuildControlTree(Me)
        End Sub
    End Class
End Namespace
