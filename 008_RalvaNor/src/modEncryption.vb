Imports System.Runtime
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Module modEncryption

	Friend Function EncryptString128Bit(vstrTextToBeEncrypted As String, vstrEncryptionKey As String) As String

		'Encrypt a string with Rijndael. Return the encrypted data as a Base64 string
		Dim bytValue() As Byte
		Dim bytKey() As Byte
		Dim bytEncrypted() As Byte = Nothing
		Dim InitVector() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
		Dim intLength As Integer
		Dim intRemaining As Integer
		Dim objMemoryStream As New MemoryStream
		Dim objCryptoStream As CryptoStream
		Dim objRijndaelManaged As RijndaelManaged

		' ** Remove any null characters from the plain text.
		vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

		' ** Value must be within ASCII range (i.e., no DBCS chars).
		bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

		intLength = Len(vstrEncryptionKey)


		' ** Encryption Key must be 256-bits long (32 bytes).
		' ** If it is longer than 32 bytes, truncate it.
		' ** If it is shorter than 32 bytes, pad it out with X's.
		' ** Note: X is used simply because it is a character that is easy to see when debugging.
		If intLength >= 32 Then
			vstrEncryptionKey = Left(vstrEncryptionKey, 32)
		Else
			intLength = Len(vstrEncryptionKey)
			intRemaining = 32 - intLength
			vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
		End If

		' ** Value must be within ASCII range (i.e., no DBCS chars).
		bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

		' ** Create a new instance of RijndaelManaged.
		' ** This generates a new Key and Initialization Vector (IV).
		objRijndaelManaged = New RijndaelManaged

		' ** This is where the data gets encrypted.
		Try
			objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, InitVector), CryptoStreamMode.Write)
			'Write encrypted data to the MemoryStream.
			objCryptoStream.Write(bytValue, 0, bytValue.Length)
			objCryptoStream.FlushFinalBlock()
			' ** Write the encrypted information to the Byte Array.
			bytEncrypted = objMemoryStream.ToArray
			objMemoryStream.Close()
			objCryptoStream.Close()
		Catch
		End Try

		Return Convert.ToBase64String(bytEncrypted)

	End Function

	Friend Function DecryptString128Bit(vstrStringToBeDecrypted As String, vstrDecryptionKey As String) As String

		' ** Decrypt a Base64 string made by EncryptString128Bit. Return a decrypted clear string
		Dim bytDataToBeDecrypted() As Byte
		Dim bytTemp() As Byte
		Dim byTempKey() As Byte
		Dim InitVector() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
		Dim objRijndaelManaged As New RijndaelManaged
		Dim objMemoryStream As MemoryStream
		Dim objCryptoStream As CryptoStream
		Dim intLength As Integer
		Dim intRemaining As Integer

		' ** Convert the encrypted text string to a byte array.
		bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

		' ** If the original key is intLength characters then truncate the stored key.
		' ** If it is shorter than re-pad it with Xs.  Very important that it is EXACTLY the
		' ** same as the encryption password.
		intLength = Len(vstrDecryptionKey)
		If intLength >= 32 Then
			vstrDecryptionKey = Left(vstrDecryptionKey, 32)
		Else
			intLength = Len(vstrDecryptionKey)
			intRemaining = 32 - intLength
			vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
		End If

		' ** Create a byte array to hold the key.
		byTempKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

		' ** Create a temporary buffer.
		ReDim bytTemp(bytDataToBeDecrypted.Length)

		' ** Create a new MemoryStream using the passed 
		' ** array of encrypted data as its data source.
		objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

		' ** Create a CryptoStream, using the MemoryStream 
		' ** and the passed key and initialization vector (IV).
		Try
			objCryptoStream = New CryptoStream(objMemoryStream,
											   objRijndaelManaged.CreateDecryptor(byTempKey, InitVector),
											   CryptoStreamMode.Read)
			' ** Read the decrypted data out of the crypto stream
			' ** and place it into the temporary buffer.
			objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
			objCryptoStream.Flush()
			' ** Close the memory stream.
			objMemoryStream.Close()
			' ** Close the crypto stream.
			objCryptoStream.Close()
		Catch ex As Exception
			Dim strRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(strRoutine, ex)
		End Try
		' ** Remove any null characters from the plain text.
		DecryptString128Bit = StripNullCharacters(System.Text.Encoding.ASCII.GetString(bytTemp))

	End Function

	Public Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

		' ** Strip any null characters from the passed string;
		' ** return the new string.

		Dim intPosition As Integer

		' ** Initialize the counters.
		intPosition = 1

		StripNullCharacters = vstrStringWithNulls

		Do While intPosition > 0
			intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

			If intPosition > 0 Then
				StripNullCharacters = Left$(StripNullCharacters, intPosition - 1) _
				   & Right$(StripNullCharacters, Len(StripNullCharacters) - intPosition)
			End If

			If intPosition > StripNullCharacters.Length Then Exit Do
		Loop

	End Function

End Module
