' Stands for Xheo.Licensing's ExtendedLicensePack: the licences of a licence file, read and
' written as plain XML of this stand-in's own form. Loading a file validates nothing.
Public Class ExtendedLicensePack : Inherits ObjectModel.Collection(Of ExtendedLicense)
	Private _path As String

	Public Sub New()
	End Sub

	Public Sub New(ByVal path As String)
		Load(path)
	End Sub

	Public Sub Load(ByVal path As String)
		_path = path
		FromXmlString(IO.File.ReadAllText(path))
	End Sub

	Public Sub FromXmlString(ByVal xml As String)
		For Each e In XElement.Parse(xml).<License>
			Dim l As New ExtendedLicense With {.IsTrial = e.@Trial, .User = e.@User, .Organization = e.@Organization, .SerialNumber = e.@Serial, .Expires = CType(e.Attribute("Expires"), Date), .IsActivation = e.@Activation}
			l.GetTrialLimit.Ends = CType(e.Attribute("TrialEnds"), Date)
			Add(l)
		Next
	End Sub

	Public Sub Save()
		Save(_path, True)
	End Sub

	Public Sub Save(ByVal path As String, ByVal overwrite As Boolean)
		If overwrite OrElse Not IO.File.Exists(path) Then Call <Licenses><%= From l In Me Select <License Trial=<%= l.IsTrial %> User=<%= l.User %> Organization=<%= l.Organization %> Serial=<%= l.SerialNumber %> Expires=<%= l.Expires %> TrialEnds=<%= l.GetTrialLimit.Ends %> Activation=<%= l.IsActivation %>/> %></Licenses>.Save(path)
		_path = path
	End Sub

	Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ExtendedLicense)
		item.LicensePack = Me
		MyBase.InsertItem(index, item)
	End Sub
End Class
