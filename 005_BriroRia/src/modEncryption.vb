Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Module modEncryption

    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        'Using the Rijndael algorithm, encrypt the given string using the given key.
        'The string to be encrypted can be any string.
        'The key is cut or padded with X characters to 32 characters.
        'The result is returned as a string that is a base64 encoded of the binary encrypted string.
        '--------------------------------------------------------------------------------------------------
        Dim bytesToBeEncrypted() As Byte
        Dim bytesEncryptionKey() As Byte
        Dim bytesEncrypted() As Byte = Nothing
        Dim IV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim lngLen As Integer
        Dim lngPad As Integer

        'Convert the text to be encrypted and the encryption key to byte arrays
        Dim ms As New MemoryStream
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytesToBeEncrypted = Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        'Ensure the encryption key is 32 characters long
        lngLen = Len(vstrEncryptionKey)
        If lngLen >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)
        Else
            lngLen = Len(vstrEncryptionKey)
            lngPad = 32 - lngLen
            vstrEncryptionKey = vstrEncryptionKey + StrDup(lngPad, "X")
        End If
        bytesEncryptionKey = Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        'Encrypt the string
        Dim cs As CryptoStream
        Dim RM As New RijndaelManaged

        Try
            'Encrypt the string to the stream
            cs = New CryptoStream(ms, RM.CreateEncryptor(bytesEncryptionKey, IV), CryptoStreamMode.Write)
            cs.Write(bytesToBeEncrypted, 0, bytesToBeEncrypted.Length)
            cs.FlushFinalBlock()

            'Convert the encrypted stream to a byte array
            bytesEncrypted = ms.ToArray
            ms.Close()
            cs.Close()
        Catch
        End Try

        'Return the encrypted string as a base64 string
        Return Convert.ToBase64String(bytesEncrypted)
    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        'Using the Rijndael algorithm, decrypt the given string using the given key.
        'The string to be decrypted must be a base64 encoded string of an encrypted binary string
        'The key is cut or padded with X characters to 32 characters.
        'The result is returned as the original unencrypted string.
        '--------------------------------------------------------------------------------------------------
        Dim bytesToBeDecrypted() As Byte
        Dim bytesDecryptionKey() As Byte
        Dim bytesDecrypted() As Byte
        Dim IV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim lngLen As Integer
        Dim lngPad As Integer
        Dim RM As New RijndaelManaged
        Dim ms As MemoryStream
        Dim cs As CryptoStream

        'Convert the encrypted string from a base64 string to a byte array
        bytesToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

        'Ensure the decryption key is 32 characters long
        lngLen = Len(vstrDecryptionKey)
        If lngLen >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            lngLen = Len(vstrDecryptionKey)
            lngPad = 32 - lngLen
            vstrDecryptionKey = vstrDecryptionKey + StrDup(lngPad, "X")
        End If
        bytesDecryptionKey = Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

        ReDim bytesDecrypted(bytesToBeDecrypted.Length)

        ms = New MemoryStream(bytesToBeDecrypted)

        Try
            'Create the cryptostream to decrypt the string into
            cs = New CryptoStream(ms, RM.CreateDecryptor(bytesDecryptionKey, IV), CryptoStreamMode.Read)
            cs.Read(bytesDecrypted, 0, bytesDecrypted.Length)
            cs.Flush()
            ms.Close()
            cs.Close()

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        'Return the decrypted string, converting it to a ASCII string and stripping out
        'the nulls that were added
        Return StripNullCharacters(Encoding.ASCII.GetString(bytesDecrypted))
    End Function
    Public Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intPos As Integer = 1
        Dim strWorking As String
        Dim newString As String = vstrStringWithNulls

        'Check for and replace any null characters in the string
        Do While intPos > 0
            intPos = InStr(intPos, vstrStringWithNulls, vbNullChar)
            If intPos > 0 Then
                strWorking = Left$(newString, intPos - 1) & Right(newString, Len(newString) - intPos)
                newString = strWorking
            End If
            If intPos > newString.Length Then Exit Do
        Loop

        Return newString
    End Function
End Module
