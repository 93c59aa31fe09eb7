Imports System.Reflection
Imports System.IO
Imports System.Globalization
Imports System.Security.Cryptography
Imports Xheo.Licensing
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Welrarel.SpamCenter.Encryption
Imports System.Data.SqlClient

''' <summary>
''' LicenseManager asks this provider for the license whenever Validate or IsValid is called for
''' this type.
''' </summary>
<LicenseProvider(GetType(ExtendedLicenseProvider))> _
Public Class SpamCenterLicense : Inherits Component
	Dim _license As License = Nothing
	Dim _xheoLicense As ExtendedLicense = Nothing
	Dim _serialNumber As String
	Dim _isTrial As Boolean
	Dim _expires As DateTime
	Dim _isValid As Boolean
	Dim _invalidReason As String
	Dim _registeredUser As String
	Dim _registeredOrganization As String

	Public Sub New()
		MyBase.New()

		Try
			' Validate throws when no valid license exists, so the flags below are set only on
			' success, and the catch block rebuilds the displayed state from the license files on
			' disk.
			_license = LicenseManager.Validate(GetType(SpamCenterLicense), Me)
			_xheoLicense = _license

			_isTrial = _xheoLicense.IsTrial
			_registeredUser = _xheoLicense.User
			_registeredOrganization = _xheoLicense.Organization
			_serialNumber = _xheoLicense.SerialNumber

			' A trial's expiry is the end of its trial limit, not the license's own Expires value.
			If _isTrial Then
				_expires = _xheoLicense.GetTrialLimit.Ends
			Else
				_expires = _xheoLicense.Expires
			End If

			_isValid = True
		Catch ex As Exception
			_isValid = False
			LoadExpiredLicenses()
		End Try

	End Sub

	Public ReadOnly Property IsTrial() As Boolean
		Get
               Return _isTrial
		End Get
	End Property

	Public ReadOnly Property Expires() As DateTime
		Get
               Return _expires
		End Get
	End Property

	Public Property SerialNumber() As String
		Get
               Return _serialNumber
		End Get
		Set(ByVal Value As String)
               _serialNumber = Value
		End Set
	End Property

	Public Property RegisteredUser() As String
		Get
               Return _registeredUser
		End Get
		Set(ByVal Value As String)
               _registeredUser = Value
		End Set
	End Property

	Public Property RegisteredOrganization() As String
		Get
               Return _registeredOrganization
		End Get
		Set(ByVal Value As String)
               _registeredOrganization = Value
		End Set
	End Property
	Public Function CheckLicense() As ExtendedLicense
		Dim license As License
		' The new instance runs the full constructor, which validates again, so this call does the
		' license lookup twice.
		license = LicenseManager.Validate(GetType(SpamCenterLicense), New SpamCenterLicense)
		If license Is Nothing Then
			Return Nothing
		Else
			Return CType(license, ExtendedLicense)
		End If
	End Function

	Public Function ValidLicense() As Boolean
		Dim Valid As Boolean
		' Returns a plain true or false instead of throwing, unlike the Validate calls elsewhere.
		Valid = LicenseManager.IsValid(GetType(SpamCenterLicense))
           Return Valid
	End Function

	Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
               ' Clearing the field after disposal means a second call does nothing.
               If _license IsNot Nothing Then
                   _license.Dispose()
                   _license = Nothing
               End If
		End If
	End Sub

	Private Function GetEmbeddedLicenses(ByVal type As Type) As ExtendedLicensePack
		Dim retList As New ArrayList
		Dim keepName As String = Nothing
		Dim nameArray As String() = type.FullName.Split(".")
		Dim i As Integer
		' Resource names are tried from the shortest namespace prefix to the longest. For type
		' A.B.C it tries users.lic, A.users.lic, A.B.users.lic and so on, and the first match
		' found is returned.
		For i = 0 To nameArray.Length
			If Not keepName Is Nothing Then keepName &= "."
			If i > 0 Then keepName &= nameArray(i - 1)
			Dim stream As Stream = type.Assembly.GetManifestResourceStream(keepName & IIf(keepName Is Nothing, "", ".") & "users.lic")
			If stream Is Nothing Then
			Else
				Dim reader As New StreamReader(stream)
				Dim strLic As String = reader.ReadToEnd

				reader.Close()
				stream.Close()

				Dim pack As New ExtendedLicensePack
				Try
					' Malformed XML is ignored, which leaves the pack empty.
					pack.FromXmlString(strLic)
				Catch
				End Try
				Dim license As ExtendedLicense
				For Each license In pack
                       license.IsEmbedded = True
				Next

				' Save licenses into a file to validate COM objects
				Dim uri As New Uri(type.Assembly.CodeBase)
				' The cache file sits beside the assembly and is named with the prefix's hash in
				' hex. If the file already exists, the pack is reloaded from it instead of being
				' overwritten.
				Dim newFile As String = uri.LocalPath & ".licenses." & keepName.GetHashCode.ToString("X", CultureInfo.InvariantCulture)
				If File.Exists(newFile) Then
					pack.Load(newFile)
				Else
					pack.Save(newFile, True)
				End If
				Return pack
			End If
		Next
           Return Nothing
	End Function
	Private Sub LoadExpiredLicenses()
		' Scans every .lic file in the assembly's folder, skipping files whose path contains the
		' excluded name.
		Dim sLicenses() As String = Directory.GetFiles(CurrentDirectory, "*.lic")
		Dim sLicense As String
		Dim xPack As ExtendedLicensePack
		Dim xLicense As ExtendedLicense
		Dim xTrial As TrialLimit
		For Each sLicense In sLicenses
			If sLicense.IndexOf("ComponentArt") = -1 Then
				xPack = New ExtendedLicensePack(sLicense)
				For Each xLicense In xPack
					If xLicense.IsTrial Then
						xTrial = xLicense.GetTrialLimit()
						' Of all trial licenses found, the latest end date is kept. Non-trial
						' licenses are skipped entirely.
						If xTrial.Ends > _expires Then
							_expires = xTrial.Ends
						End If
						_isTrial = True
                           _serialNumber = ""
                           _registeredUser = "Trial Version"
                           _registeredOrganization = ""
                           ' When several trials are found, the reason from the last one read is
                           ' the one kept.
                           InvalidReason = xLicense.InvalidReason
					End If
				Next
			End If
		Next
	End Sub
	Public ReadOnly Property IsValid() As Boolean
		Get
               Return _isValid
		End Get
	End Property
	Public Property InvalidReason() As String
		Get
               Return _invalidReason
		End Get
		Set(ByVal Value As String)
               _invalidReason = Value
		End Set
	End Property
	Public ReadOnly Property CurrentDirectory() As String
		Get
			Dim asm As [Assembly] = [Assembly].GetExecutingAssembly()
			Dim dirPath As String = asm.CodeBase
			' CodeBase is a URI, so it is converted to a local path before the folder is taken
			' from it.
			dirPath = Path.GetDirectoryName(New Uri(dirPath).LocalPath)
			Return dirPath
		End Get
	End Property
	Public Sub RegisterLicense(ByVal User As String, ByVal Organization As String, ByVal Serial As String)
		' An empty serial leaves every license file untouched.
		If Serial = String.Empty Then Exit Sub
		Dim xParentPack As New ExtendedLicensePack
		If IsValid Then
			xParentPack = _xheoLicense.LicensePack
			' A trial pack gets a license copied from item 1 of the pack, with the new details
			' stamped on it, while a full license is edited in place. Both cases save the same
			' pack.
			If _xheoLicense.IsTrial Then
				Dim xTmplicense As New ExtendedLicense
				xTmplicense = xParentPack.Item(1)
				xTmplicense.User = User
				xTmplicense.Organization = Organization
				xTmplicense.SerialNumber = Serial
				xParentPack.Add(xTmplicense)
			Else
				_xheoLicense.User = User
				_xheoLicense.Organization = Organization
				_xheoLicense.SerialNumber = Serial
			End If
			xParentPack.Save()

		Else 'register expired or uninstalled
			' Without a valid license, every non-trial license in each .lic file gets the new
			' details, and each file is saved even when nothing in it changed.
			Dim sLicenses() As String = Directory.GetFiles(CurrentDirectory, "*.lic")
			Dim sLicense As String
			Dim xPack As ExtendedLicensePack
			Dim xLicense As ExtendedLicense
			For Each sLicense In sLicenses
				If sLicense.IndexOf("ComponentArt") = -1 Then
					xPack = New ExtendedLicensePack(sLicense)
					For Each xLicense In xPack
						If Not xLicense.IsTrial Then
							xLicense.User = User
							xLicense.Organization = Organization
							xLicense.SerialNumber = Serial
						End If
					Next
					xPack.Save()
				End If
			Next
		End If

	End Sub

End Class
