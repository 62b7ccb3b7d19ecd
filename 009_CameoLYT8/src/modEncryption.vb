Option Explicit On

Imports System.IO
Imports System.Security.Cryptography

Module modEncryption

    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String

        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded() As Byte = Nothing

        ' Set up the encryption objects
        Dim bytIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, 39, &HFF, &H5B, &H2D, 78, &HE, &HD3, &H16, &H3E}
        Dim ms As New MemoryStream()
        Dim cs As CryptoStream
        Dim objED As New RijndaelManaged

        ' Make sure the Text and Key fit the max lengths
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        Dim KeyLength As Integer = Len(vstrEncryptionKey)
        ' Pad the key to ensure length is 32 bytes
        If KeyLength >= 32 Then
            ' Too long, trim to 32 characters
            vstrEncryptionKey = Strings.Left(vstrEncryptionKey, 32)
        Else
            ' Too short, pad with "X" (or any character) to 32
            KeyLength = Len(vstrEncryptionKey)
            Dim PadLength As Integer = 32 - KeyLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(PadLength, "X")
        End If
        ' Convert Key to byte array
        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        ' Encrypt the string
        Try
            cs = New CryptoStream(ms, objED.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
            cs.Write(bytValue, 0, bytValue.Length)
            cs.FlushFinalBlock()
            bytEncoded = ms.ToArray()
            ms.Close()
            cs.Close()
        Catch
        End Try

        Return Convert.ToBase64String(bytEncoded)

    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String

        Dim objED As New RijndaelManaged
        Dim bytKey() As Byte
        Dim bytIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, 39, &HFF, &H5B, &H2D, 78, &HE, &HD3, &H16, &H3E}
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim ms As MemoryStream
        Dim cs As CryptoStream

        bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
        Dim KeyLength As Integer = Len(vstrDecryptionKey)
        ' Pad the key to ensure length is 32 bytes
        If KeyLength >= 32 Then
            ' Too long, trim to 32 characters
            vstrDecryptionKey = Strings.Left(vstrDecryptionKey, 32)
        Else
            ' Too short, pad with "X" (or any character) to 32
            KeyLength = Len(vstrDecryptionKey)
            Dim PadLength As Integer = 32 - KeyLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(PadLength, "X")
        End If

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)
        ReDim bytTemp(bytDataToBeDecrypted.Length)

        ' Create a MemoryStream that is preloaded with the ciphertext
        ms = New MemoryStream(bytDataToBeDecrypted)

        ' Create a Read CryptoStream using the MemoryStream 
        ' and the passed key and initialization vector (IV)
        Try
            cs = New CryptoStream(ms, objED.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)
            ' Read the stream as another Byte array.
            cs.Read(bytTemp, 0, bytTemp.Length)
            cs.Flush()
            ' Close both streams.
            ms.Close()
            cs.Close()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

        DecryptString128Bit = StripNullCharacters(System.Text.Encoding.ASCII.GetString(bytTemp))

    End Function

    Public Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        Dim intPosition As Integer
        intPosition = 1

        StripNullCharacters = vstrStringWithNulls

        Do While intPosition > 0
            intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

            If intPosition > 0 Then StripNullCharacters = Left$(StripNullCharacters, intPosition - 1) & Right$(StripNullCharacters, Len(StripNullCharacters) - intPosition)

            If intPosition > StripNullCharacters.Length Then Exit Do
        Loop

    End Function
End Module
