Imports System.Security.Cryptography

Namespace Encryption
	''' <summary>Symmetric encryption through the framework's providers.</summary>
	Public Class Symmetric
		''' <summary>
		''' Only one provider value exists, and the constructor builds a RijndaelManaged whatever
		''' value it is given.
		''' </summary>
		Public Enum Provider
			Rijndael
		End Enum

		Dim _algorithm As SymmetricAlgorithm
		Dim _key As New Data

		''' <param name="useDefaultInitializationVector">True: a fixed all-zero IV; False: the provider's own random one.</param>
		Public Sub New(ByVal provider As Provider, ByVal useDefaultInitializationVector As Boolean)
			_algorithm = New RijndaelManaged
			' A 16-byte zero IV matches Rijndael's 128-bit block, so two instances with the same
			' key produce the same ciphertext and can decrypt each other's. With the provider's
			' random IV, only the instance that encrypted can decrypt.
			If useDefaultInitializationVector Then _algorithm.IV = New Byte(15) {}
		End Sub

		Public ReadOnly Property Key() As Data
			Get
				Return _key
			End Get
		End Property

		Public Function Encrypt(ByVal d As Data) As Data
			Return Transform(d, True)
		End Function

		Public Function Decrypt(ByVal d As Data) As Data
			Return Transform(d, False)
		End Function

		' The key's bytes, cut or zero-padded to the provider's largest key size.
		Private Function Transform(ByVal d As Data, ByVal encrypting As Boolean) As Data
			Dim k As Byte() = _key.Bytes
			' RijndaelManaged's largest size is 256 bits, so the upper bound is 31: a 10-byte key
			' gains 22 zero bytes and a 40-byte key loses its last 8. ReDim builds a new array, so
			' _key.Bytes is left as it was.
			ReDim Preserve k(_algorithm.LegalKeySizes(0).MaxSize \ 8 - 1)
			_algorithm.Key = k
			Dim t As ICryptoTransform = If(encrypting, _algorithm.CreateEncryptor(), _algorithm.CreateDecryptor())
			' Uses the provider's default CBC mode and PKCS7 padding, so encrypting 5 bytes gives
			' 16 and encrypting 16 bytes gives 32.
			Return New Data With {.Bytes = t.TransformFinalBlock(d.Bytes, 0, d.Bytes.Length)}
		End Function
	End Class

	''' <summary>Bytes shown as UTF-8 text or hex.</summary>
	Public Class Data
		Public Property Bytes As Byte() = {}

		Public Sub New()
		End Sub

		Public Sub New(ByVal text As String)
			Me.Text = text
		End Sub

		Public Property Text() As String
			Get
				Return System.Text.Encoding.UTF8.GetString(Bytes)
			End Get
			Set(ByVal Value As String)
				Bytes = System.Text.Encoding.UTF8.GetBytes(Value)
			End Set
		End Property

		Public Property Hex() As String
			Get
				Return BitConverter.ToString(Bytes).Replace("-", "")
			End Get
			Set(ByVal Value As String)
				' Reads two characters per byte: "ABC" gives one byte, because the odd last
				' character is dropped, and a non-hex pair throws FormatException.
				Bytes = Enumerable.Range(0, Value.Length \ 2).Select(Function(i) Convert.ToByte(Value.Substring(i * 2, 2), 16)).ToArray()
			End Set
		End Property
	End Class
End Namespace
