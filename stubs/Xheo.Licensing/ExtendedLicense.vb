' Stands for Xheo.Licensing's ExtendedLicense and TrialLimit: the data of one licence in a
' licence file. Nothing in it makes a licence valid; the stand-in grants none.
Public Class ExtendedLicense : Inherits License
	Public Property IsTrial As Boolean
	Public Property User As String
	Public Property Organization As String
	Public Property SerialNumber As String
	Public Property Expires As Date
	Public Property IsEmbedded As Boolean
	Public Property IsActivation As Boolean
	Public Property LicensePack As ExtendedLicensePack
	Private _trial As New TrialLimit

	Public ReadOnly Property IsActivated As Boolean
		Get
			Return False
		End Get
	End Property

	Public ReadOnly Property InvalidReason As String
		Get
			Return "Not licensed: no licence server can be reached, so no licence is granted."
		End Get
	End Property

	Public Function GetTrialLimit() As TrialLimit
		Return _trial
	End Function

	Public Overrides ReadOnly Property LicenseKey As String
		Get
			Return SerialNumber
		End Get
	End Property

	Public Overrides Sub Dispose()
	End Sub
End Class

Public Class TrialLimit
	Public Property Ends As Date
End Class
