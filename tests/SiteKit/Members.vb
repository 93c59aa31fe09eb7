Imports System.Web.Security

' Test helper: members of the site made through the site's own providers (SiteKit/System.Web.dll.config).
Public Module Members
    ' A new member with a unique address in the given domain, password "Passw0rd!", in the given roles.
    Public Function NewMember(domain As String, ParamArray roleNames() As String) As String
        Dim email = "u" & Guid.NewGuid().ToString("N").Substring(0, 10) & "@" & domain
        Membership.CreateUser(email, "Passw0rd!", email)
        For Each role In roleNames
            If Not Roles.RoleExists(role) Then Roles.CreateRole(role)
            Roles.AddUserToRole(email, role)
        Next
        Return email
    End Function
End Module
