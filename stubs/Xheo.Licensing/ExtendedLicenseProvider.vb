' Stands for Xheo.Licensing's ExtendedLicenseProvider, the licence server behind
' <LicenseProvider(...)>. None can be had here, so it always refuses: it grants no licence and
' LicenseManager.Validate throws LicenseException, as the framework does for such a provider.
Public Class ExtendedLicenseProvider : Inherits LicenseProvider
	Public Overrides Function GetLicense(ByVal context As LicenseContext, ByVal type As Type, ByVal instance As Object, ByVal allowExceptions As Boolean) As License
		Return Nothing
	End Function
End Class
