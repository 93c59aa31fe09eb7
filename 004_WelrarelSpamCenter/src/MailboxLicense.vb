''' <summary>
''' Converts license serials to and from dash-grouped hex using a Rijndael cipher keyed by the
''' class's Key text, and uses the decryption to total user counts stored in the database. Decrypt
''' undoes Encrypt after stripping the dashes and any prefix. GetLicensedUsers sums the decrypted
''' serials returned by GetLicenses, and GetCurrentUsers reads the in-use count from
''' CountTotalUsers, both through the connection string in DbSettings.
''' </summary>
Public Class MailboxLicense
	Dim Key As String = "ENCRYPTION_KEY_PLACEHOLDER"
	Dim _dbSettings As String

	Public Sub New(ByVal dbSettings As String)
		MyBase.new()
		_dbSettings = dbSettings
	End Sub
	Public Property DbSettings() As String
		Get
			Return _dbSettings
		End Get
		Set(ByVal Value As String)
			_dbSettings = Value
		End Set
	End Property
	Public Function Encrypt(ByVal MyString As String) As String
		Dim pvdRijndael = Encryption.Symmetric.Provider.Rijndael
		Dim objSymRijndael As New Encryption.Symmetric(pvdRijndael, True)
		objSymRijndael.Key.Text = Key
		Dim objEncrypted As Encryption.Data = objSymRijndael.Encrypt(New Encryption.Data(MyString))
		Dim sReturn As String = objEncrypted.Hex
		Dim i As Short
		' The loop limit is fixed at the original length when the loop starts, and each insert
		' shifts later text. For 32 hex characters, dashes go in at 6, 12, 18, 24 and 30, giving
		' groups of 6, 5, 5, 5, 5 and 6 characters.
		For i = 6 To sReturn.Length Step 6
			sReturn = sReturn.Insert(i, "-")
		Next i
		Return sReturn
	End Function

	Public Function Decrypt(ByVal MyString As String) As String
		Dim ReturnString As String = ""
		' A plain 32-character ciphertext carries five dashes, so a sixth dash means a prefix was
		' added. Everything up to and including the first dash is dropped before decoding.
		If NumberOfOccurrences("-", MyString) > 5 Then
			ReturnString = MyString.Substring(MyString.IndexOf("-") + 1)
		Else
			ReturnString = MyString
		End If
		Dim pvdRijndael = Encryption.Symmetric.Provider.Rijndael
		Dim objSymRijndael As New Encryption.Symmetric(pvdRijndael, True)
		objSymRijndael.Key.Text = Key
		Dim objDecrypted As New Encryption.Data
		ReturnString = ReturnString.Replace("-", "")
		objDecrypted.Hex = ReturnString
		objDecrypted = objSymRijndael.Decrypt(objDecrypted)
		Return objDecrypted.Text
	End Function
	Private Function NumberOfOccurrences(ByVal MatchString As String, ByVal SourceString As String) As Integer
		Dim Count As Integer
		Dim Pos As Integer
		Do
			' Searching resumes just past the previous match, so only non-overlapping matches are
			' counted.
			Pos = SourceString.IndexOf(MatchString, Pos)
			If Pos <> -1 Then
				Count += 1
				Pos += MatchString.Length
			End If
		Loop Until Pos = -1
		Return Count
	End Function

	Public Function GetLicensedUsers() As Integer
		Dim TotalUsers As Integer
		Dim Users As Integer
		Dim objCommand As SqlClient.SqlCommand = Nothing
		Dim objDataReader As SqlClient.SqlDataReader = Nothing
           Using objConnection As New SqlClient.SqlConnection(DbSettings)
			Try
				objConnection.Open()
			Catch ex As Exception
			End Try
			objCommand = New SqlClient.SqlCommand("GetLicenses", objConnection)
			objCommand.CommandType = CommandType.StoredProcedure
			objDataReader = objCommand.ExecuteReader()
			Do While objDataReader.Read()
				Try
					' A serial that fails to decrypt or is not a whole number adds 0 to the total
					' instead of stopping the sum.
					Users = Convert.ToInt32(Decrypt(objDataReader("Serial")))
				Catch ex As Exception
					Users = 0
				End Try
				TotalUsers += Users
			Loop
               objDataReader.Close()
               objConnection.Close()
               Return TotalUsers
           End Using
       End Function

       Public Function GetCurrentUsers() As Integer
           Dim objCommand As SqlClient.SqlCommand = Nothing
           Using objConnection As New SqlClient.SqlConnection(DbSettings)
               Try
                   objConnection.Open()
               Catch ex As Exception

               End Try

               objCommand = New SqlClient.SqlCommand("CountTotalUsers", objConnection)
               objCommand.CommandType = CommandType.StoredProcedure
               ' The scalar result is assigned to the function name and converted implicitly to
               ' Integer.
               GetCurrentUsers = objCommand.ExecuteScalar()
               objConnection.Close()

           End Using
       End Function
End Class
