Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class controls_userstats_ascx
        Inherits controls_userstats

        Private Shared __initialized As Boolean

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/controls/userstats.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControllblToday() As Label
            Dim ctrl As New Label()
            Me.lblToday = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblToday"
            Return ctrl
        End Function

        Private Function __BuildControltxtToday() As Label
            Dim ctrl As New Label()
            Me.txtToday = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "txtToday"
            Return ctrl
        End Function

        Private Function __BuildControllblTotal() As Label
            Dim ctrl As New Label()
            Me.lblTotal = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "lblTotal"
            Return ctrl
        End Function

        Private Function __BuildControltxtTotal() As Label
            Dim ctrl As New Label()
            Me.txtTotal = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "txtTotal"
            Return ctrl
        End Function

        Private Function __BuildControlHyperLink1() As HyperLink
            Dim ctrl As New HyperLink()
            Me.HyperLink1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "HyperLink1"
            ctrl.NavigateUrl = "~/user/MyQuarantine.aspx"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("[HyperLink1]"))
            Return ctrl
        End Function

        Private Sub __BuildControlTree(ByVal __ctrl As controls_userstats_ascx)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table border=""0"" cellspacing =""5"" cellpadding=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim todayLabel As Label = Me.__BuildControllblToday()
            parser.AddParsedSubObject(todayLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim todayValue As Label = Me.__BuildControltxtToday()
            parser.AddParsedSubObject(todayValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td style=""padding-right: 20px;"">" & vbCrLf & "            "))
            Dim totalLabel As Label = Me.__BuildControllblTotal()
            parser.AddParsedSubObject(totalLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td align=""right"">" & vbCrLf & "            "))
            Dim totalValue As Label = Me.__BuildControltxtTotal()
            parser.AddParsedSubObject(totalValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"" colspan=""2"">" & vbCrLf & "            "))
            Dim link As HyperLink = Me.__BuildControlHyperLink1()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
