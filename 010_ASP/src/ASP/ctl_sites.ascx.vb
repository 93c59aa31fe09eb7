' Builds the site chooser at ~/controls/ctl_sites.ascx as a two-row table, with the ChooseSite
' label in the first row and the SiteList drop-down in the second. FrameworkInitialize runs the
' build. The build creates each control, stores it in the base-class field of the same name, and
' adds it between literal HTML fragments in rendering order.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class controls_ctl_sites_ascx
    Inherits controls_ctl_sites

    ''' <summary>
    ''' These are Shared, so ReadStringResource runs once, for the first instance constructed, and
    ''' every later instance reuses __stringResource.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/controls/ctl_sites.ascx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Handlers are not wired by method name, so Page_Load runs only because the base class
    ''' attaches it with Handles Me.Load.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function __BuildControlChooseSite() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        ChooseSite = label
        ' The skin is applied first, so the CssClass and Text set below override any skin values.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "ChooseSite"
        label.CssClass = "SmallText"
        label.Text = "Label"
        Return label
    End Function

    Private Function __BuildControlSiteList() As System.Web.UI.WebControls.DropDownList
        Dim list As New System.Web.UI.WebControls.DropDownList()
        SiteList = list
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "SiteList"
        list.CssClass = "SmallText"
        ' Bound items are appended to existing ones, which is why the base class clears the list
        ' before its DataBind.
        list.AppendDataBoundItems = True
        Return list
    End Function

    Private Sub __BuildControlTree(ByVal ctrl As controls_ctl_sites_ascx)
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Output follows the order of AddParsedSubObject calls, so each fragment must stay between
        ' the controls it wraps.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table cellpadding=""3"" cellspacing=""0"" style=""background-color: #f5f5f5; border: 0;"">" & vbCrLf & "    <tr align=""left"">" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim label As System.Web.UI.WebControls.Label = __BuildControlChooseSite()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr align=""left"">" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim list As System.Web.UI.WebControls.DropDownList = __BuildControlSiteList()
        parser.AddParsedSubObject(list)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
