Imports System.Net.Mail

''' <summary>
''' Handles the site's unhandled errors: each is traced, and mailed (through the site's queue) to the
''' settings administrators when SendErrors is on in config/spamcenter.config.
''' </summary>
Public Class ASPExceptionManager

    Public Sub HandleException(ByVal ex As Exception)
        Trace.WriteLine("Error " & ex.ToString)
        If Not CBool(ConfigurationManager.AppSettings("SendErrors")) Then Exit Sub
        Dim mail As New MailMessage()
        mail.From = New MailAddress("spamcenter@" & My.Request.Url.Host)
        For Each admin As String In Roles.GetUsersInRole("SettingsAdmins")
            mail.To.Add(Membership.GetUser(admin).Email)
        Next
        If mail.To.Count = 0 Then Exit Sub
        mail.Subject = "SpamCenter error: " & ex.Message
        mail.Body = My.Request.Url.ToString & vbCrLf & ex.ToString
        Dim smtp As New SmtpClient()
        smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
        smtp.PickupDirectoryLocation = IO.Path.Combine(My.Request.PhysicalApplicationPath, "queue")
        smtp.Send(mail)
    End Sub
End Class
