Imports System.Security.Cryptography
Imports System.Text

Module CryptographyFunctions

	' Simple AES Text Encryption with a 256-bit key
	Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
		Dim AES As New System.Security.Cryptography.RijndaelManaged		' Initialize the Rijndael encryption module
		Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider()
		Dim encrypted As String = ""

		Try
			Dim fullKey(31) As Byte  ' create a 256 bit byte array. Note that this array is zero based (index 0 contains data)
			Dim keybytes() As Byte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
			Array.Copy(keybytes, 0, fullKey, 0, 16)
			Array.Copy(keybytes, 0, fullKey, 15, 16)
			' convert the pass key into a byte array
			AES.Key = fullKey ' add our key to the 256 bit byte array - resulting in a 32 byte key
			AES.Mode = System.Security.Cryptography.CipherMode.ECB    ' mode of cipher

			' Convert the input string into an array of bytes.
			Dim sInput() As Byte = System.Text.Encoding.UTF8.GetBytes(input)

			' The first step is to create the object needed for encryption.  We need an 'encryptor'
			'that can transform our plain text into cipher text.  (Basically, it's a cipher text generator.)

			Dim encryptor As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor()

			' now that we have an ICryptoTransform object, let's generate some cipher text
			Dim output() As Byte = encryptor.TransformFinalBlock(sInput, 0, sInput.Length)

			' we have the cipher text, let's convert it to a string so we can display it
			encrypted = Convert.ToBase64String(output)

			Return encrypted
		Catch Ex As Exception
			Return Nothing
		End Try
	End Function

	' Simple AES Text Decryption
	Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
		Dim AES As New System.Security.Cryptography.RijndaelManaged
		Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider()
		Dim decrypted As String = ""
		Try
			Dim fullKey(31) As Byte  ' create a 256 bit byte array. Note that this array is zero based (index 0 contains data)
			Dim keybytes() As Byte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
			Array.Copy(keybytes, 0, fullKey, 0, 16)
			Array.Copy(keybytes, 0, fullKey, 15, 16)
			' convert the pass key into a byte array
			AES.Key = fullKey ' add our key to the 256 bit byte array - resulting in a 32 byte key
			AES.Mode = System.Security.Cryptography.CipherMode.ECB    ' mode of cipher

			' now, convert the input string back into a byte array
			Dim input_bytes() As Byte = Convert.FromBase64String(input)

			' next, we create the decryptor 
			Dim decryptor As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor()

			decrypted = System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(input_bytes, 0, input_bytes.Length))
			Return (decrypted)
		Catch
			MessageBox.Show("You entered an incorrect decryption key. Please try again.")
			Return (input)
		End Try
	End Function


	'write a routine to write a string of bytes to a hex string 
	Function GetHexString(ByVal bytes() As Byte, Optional ByVal len As Integer = -1, Optional ByVal spaces As Boolean = False) As String
		If len = -1 Then
			len = bytes.Length
		End If
		Dim i As Integer
		Dim output As String = ""

		For i = 0 To len - 1
			output &= bytes(i).ToString("x2") 'x2 x meaning hexadecimal 2 meaning 2 characters wide ( the simulated 'precision specifier'  )
			If spaces Then
				output &= " "
			End If
		Next
		If spaces Then	  'remove the additional space 
			output = output.TrimEnd()
		End If
		Return output
	End Function

	Function HexStringToBytes(ByVal hexstring As String) As Byte()
		Dim retVal(hexstring.Length / 2 - 1) As Byte
		For i = 0 To hexstring.Length / 2 - 1
			retVal(i) = Convert.ToByte(hexstring.Substring(i * 2, 2), 16) 'read the 2 hex digits from i*2 and convert then according to base 16.
		Next
		Return retVal
	End Function

End Module
