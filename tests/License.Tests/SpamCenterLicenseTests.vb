Imports Welrarel.SpamCenter
Imports Xheo.Licensing

' One class: both tests use the licence files in the assembly's folder, so they must not run at once.
Public Class SpamCenterLicenseTests

    <Fact>
    Public Sub WithoutLicenceFileNothingIsLicensed()
        ' With no licence file beside the assembly, every flag is False and ValidLicense agrees.
        Dim lic As New SpamCenterLicense
        Assert.False(lic.IsValid)
        Assert.False(lic.IsTrial)
        Assert.False(lic.ValidLicense())
        Dim ex = Assert.Throws(Of LicenseException)(Function() lic.CheckLicense())
        ' The exception names SpamCenterLicense as the licensed type.
        Assert.Equal(GetType(SpamCenterLicense), ex.LicensedType)
    End Sub

    <Fact>
    Public Sub LicenceFileGivesTrialDataButNoLicenceAndRegisteringWritesIt()
        ' The file goes into the folder SpamCenterLicense reads and has a unique name; it is
        ' deleted in Finally so the other test finds none.
        Dim file = Path.Combine(New SpamCenterLicense().CurrentDirectory, "test-" & Guid.NewGuid().ToString("N") & ".lic")
        Dim pack As New ExtendedLicensePack
        ' The pack holds a trial licence with an end date and a full licence that has an expiry
        ' but no serial.
        Dim trial As New ExtendedLicense With {.IsTrial = True}
        trial.GetTrialLimit().Ends = #1/2/2031#
        pack.Add(trial)
        pack.Add(New ExtendedLicense With {.Expires = #1/1/2040#})
        pack.Save(file, True)
        Try
            Dim lic As New SpamCenterLicense
            Assert.False(lic.IsValid)
            ' The file's trial data is read (Expires is the trial's end, RegisteredUser says
            ' trial), yet IsValid stays False and CheckLicense still throws.
            Assert.True(lic.IsTrial)
            Assert.Equal(#1/2/2031#, lic.Expires)
            Assert.Equal("Trial Version", lic.RegisteredUser)
            Assert.Contains("Not licensed", lic.InvalidReason)
            Assert.Throws(Of LicenseException)(Function() lic.CheckLicense())

            ' RegisterLicense writes into the same file: reloaded, the first licence still has no
            ' serial and the second carries SSC-1 and the organisation.
            lic.RegisterLicense("User", "Org", "SSC-1")
            Dim saved As New ExtendedLicensePack(file)
            Assert.Equal({Nothing, "SSC-1"}, saved.Select(Function(l) l.SerialNumber))
            Assert.Equal("Org", saved(1).Organization)
            ' Even after registering, a new instance does not count as valid.
            Assert.False(New SpamCenterLicense().IsValid)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub RijndaelRoundTripsOnlyUnderTheSameKey()
        ' The text is encrypted, carried as hex and decrypted; under a changed key, ThrowsAny
        ' accepts any CryptographicException subtype.
        Dim sym As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
        sym.Key.Text = "first key"
        Dim hex = sym.Encrypt(New Encryption.Data("250")).Hex
        Dim back As New Encryption.Data With {.Hex = hex}
        Assert.Equal("250", sym.Decrypt(back).Text)
        sym.Key.Text = "other key"
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Function() sym.Decrypt(back))
    End Sub
End Class
