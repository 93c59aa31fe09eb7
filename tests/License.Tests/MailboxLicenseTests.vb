Imports System.Configuration
Imports System.Data.SqlClient
Imports Welrarel.SpamCenter

' Against the SQL Server stand-in (scripts/db-start.sh); each test adds and removes only its own rows.
Public Class MailboxLicenseTests
    ''' <summary>
    ''' The same connection string feeds both the helper that writes rows and the MailboxLicense
    ''' under test.
    ''' </summary>
    Private ReadOnly Db As String = ConfigurationManager.ConnectionStrings("SQLServices").ConnectionString

    Private Sub Exec(ByVal sql As String, ByVal id As Guid)
        Using c As New SqlConnection(Db)
            c.Open()
            Dim cmd As New SqlCommand(sql, c)
            cmd.Parameters.AddWithValue("@id", id.ToString())
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub CurrentUsersCountsTheMembershipRows()
        Dim lic As New MailboxLicense(Db)
        ' Other membership rows may already exist, so only the rise over this baseline is checked.
        Dim before = lic.GetCurrentUsers()
        Dim ids = {Guid.NewGuid(), Guid.NewGuid()}
        Try
            For Each id In ids
                ' Every listed column is given a value and both ApplicationId and UserId take the
                ' new id, so each insert stands alone.
                Exec("INSERT INTO aspnet_Membership (ApplicationId, UserId, Password, PasswordSalt, IsApproved, IsLockedOut, CreateDate, LastLoginDate, LastPasswordChangedDate, LastLockoutDate, FailedPasswordAttemptCount, FailedPasswordAttemptWindowStart, FailedPasswordAnswerAttemptCount, FailedPasswordAnswerAttemptWindowStart) " &
                     "VALUES (@id, @id, '', '', 1, 0, GETDATE(), GETDATE(), GETDATE(), GETDATE(), 0, GETDATE(), 0, GETDATE())", id)
            Next
            ' Two inserted rows must raise the count by exactly 2.
            Assert.Equal(before + 2, lic.GetCurrentUsers())
        Finally
            ' The rows are removed in Finally even when the assertion fails, so later runs start
            ' from the same count.
            For Each id In ids
                Exec("DELETE FROM aspnet_Membership WHERE UserId = @id", id)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub RowsThatAreNoSerialUnderTheKeyGrantNoMailboxes()
        Dim lic As New MailboxLicense(Db)
        Assert.Equal(0, lic.GetLicensedUsers())
        Dim id = Guid.NewGuid()
        Try
            ' A Licenses row is added with this serial, and the licensed count must stay 0, so
            ' such a row grants nothing.
            Exec("INSERT INTO Licenses (licenseID, Serial) VALUES (@id, 'SSC-0F1E2D-3C4B5A-697887-96A5B4-C3D2E1-F0')", id)
            Assert.Equal(0, lic.GetLicensedUsers())
        Finally
            Exec("DELETE FROM Licenses WHERE licenseID = @id", id)
        End Try
    End Sub
End Class
