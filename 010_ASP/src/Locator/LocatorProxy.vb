Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Locator

    ''' <summary>
    ''' Proxy of the geo look-up web service. Its address is the appSetting "Locator.Locator".
    ''' </summary>
    <WebServiceBinding(Name:="LocatorSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class Locator
        Inherits SoapHttpClientProtocol

        Public Sub New()
            ' The endpoint comes from the appSetting; nothing else in this class sets Url.
            Me.Url = System.Configuration.ConfigurationManager.AppSettings("Locator.Locator")
        End Sub

        ''' <summary>
        ''' Document/literal and wrapped: the request body is one GetLocationFromDomain element in
        ''' the tempuri.org namespace holding a domain element, sent with that SOAPAction.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/GetLocationFromDomain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function GetLocationFromDomain(ByVal domain As String) As LocationInfo
            ' Invoke returns the response's return value followed by any out parameters; element 0
            ' is the LocationInfo.
            Return CType(Me.Invoke("GetLocationFromDomain", New Object() {domain})(0), LocationInfo)
        End Function
    End Class

    ''' <summary>
    ''' The namespace must match the service's, or the serializer will not map the response onto
    ''' these fields; each field takes the element of the same name.
    ''' </summary>
    <XmlType([Namespace]:="http://tempuri.org/")> _
    Public Class LocationInfo
        Public City As String
        Public Region As String
        Public Country As String
        Public Latitude As Double
        Public Longitude As Double
    End Class

    ''' <summary>
    ''' Both argument types carry only the error, the cancel flag and the user state, with no
    ''' result.
    ''' </summary>
    Public Class GetLocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class

    Public Class GetLocationFromDomainCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal e As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(e, cancelled, userState)
        End Sub
    End Class
End Namespace
