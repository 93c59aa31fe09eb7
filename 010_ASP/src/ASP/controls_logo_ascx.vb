' Builds the logo user control's child tree: FrameworkInitialize attaches the shared string
' resource and then adds a single Image control as the only child. That Image is stored in the
' inherited Image1 field before it is added. The resource is read once, by the first instance
' constructed, and reused by later instances.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class controls_logo_ascx
        Inherits Global.controls_logo

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/controls/logo.ascx"
            If Not controls_logo_ascx.__initialized Then
                controls_logo_ascx.__stringResource = Me.ReadStringResource()
                controls_logo_ascx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off wiring of handlers by method name, so the base class's
        ''' Page_Load runs only because it declares Handles Me.Load.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Function __BuildControlImage1() As Global.System.Web.UI.WebControls.Image
            Dim control As New Global.System.Web.UI.WebControls.Image()
            Me.Image1 = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "Image1"
            Return control
        End Function

        Private Sub __BuildControlTree(ByVal __ctrl As controls_logo_ascx)
            Dim image As Global.System.Web.UI.WebControls.Image = Me.__BuildControlImage1()
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(image)
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(controls_logo_ascx.__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
