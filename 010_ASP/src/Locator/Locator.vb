' Declares two delegate types for handlers of completed location lookups, one general and one from
' a domain, each receiving the sender and typed event arguments.
Namespace Locator

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.42")> _
    Public Delegate Sub GetLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.42")> _
    Public Delegate Sub GetLocationFromDomainCompletedEventHandler(ByVal sender As Object, ByVal e As GetLocationFromDomainCompletedEventArgs)

End Namespace
