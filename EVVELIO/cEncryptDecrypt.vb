Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports System.IO
Public Class cEncryptDecrypt


    Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String


        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objCryptoStream As CryptoStream
        Dim objMemoryStream As MemoryStream


        Dim objRijndaelManaged As RijndaelManaged

        'Convert the plaintext string to a byte array. 
        objMemoryStream = New MemoryStream
        bytValue = Nothing
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytEncoded = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        intLength = Len(vstrEncryptionKey)
        'Truncate or pad the key to exactly 32 characters
        If intLength >= 32 Then
            vstrEncryptionKey = Strings.Left(vstrEncryptionKey, 32)
        Else

            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
        End If

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        ' Create the encryption object
        objRijndaelManaged = New RijndaelManaged
        Try
            ' Create encryptor and stream objects
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
            objCryptoStream.Write(bytEncoded, 0, bytEncoded.Length)
            objCryptoStream.FlushFinalBlock()
            bytValue = objMemoryStream.ToArray
            objMemoryStream.Close()
            objCryptoStream.Close()


        Catch
        End Try

        'Return the base64 encoded encrypted string value.  This value can be passed via http posts/gets.
        Dim strReturnValu As String
        strReturnValu = Convert.ToBase64String(bytValue)
        Return strReturnValu

    End Function

    Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
                                 ByVal vstrDecryptionKey As String) As String

        Dim bytDataToBeDecrypted() As Byte
        Dim bytDecryptionKey() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim objRijndaelManaged As New RijndaelManaged
        Dim strReturnString As String = String.Empty
        Dim bytTemp() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream

        bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

        'Truncate or pad the key to exactly 32 characters
        intLength = Len(vstrDecryptionKey)
        If intLength >= 32 Then
            vstrDecryptionKey = Strings.Left(vstrDecryptionKey, 32)

        Else
            intLength = Len(vstrDecryptionKey)
            intRemaining = 32 - intLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
        End If

        bytDecryptionKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

        ReDim bytTemp(bytDataToBeDecrypted.Length)

        objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

        Try
            'Create the decryptor object and the stream object
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), CryptoStreamMode.Read)
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try

        strReturnString = System.Text.Encoding.ASCII.GetString(bytTemp)
        Return StripNullCharacters(strReturnString)

    End Function

    Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        'PURPOSE: This function takes a string with null characters and strips
        '         all the null characters from it.

        'PARAMETERS: vstrStringWithNulls - This variable contains the string from 
        '            which you would like to strip out null characters

        'RETURNS:   strStringWithOutNulls - This string is the vstrStringWithNulls
        '              stripped of all null characters.  If there are no nulls in
        '              the string it will be identical to vstrStringWithNulls.
        On Error GoTo ErrorHandler
        Dim intPosition As Integer
        Dim strStringWithOutNulls As String

        intPosition = 1

        strStringWithOutNulls = vstrStringWithNulls

        Do While intPosition > 0
            intPosition = InStr(intPosition, strStringWithOutNulls, vbNullChar)

            If intPosition > 0 Then
                strStringWithOutNulls = Left$(strStringWithOutNulls, intPosition - 1) & Right$(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
            End If

            If intPosition > strStringWithOutNulls.Length Then
                Exit Do
            End If
        Loop
        StripNullCharacters = strStringWithOutNulls
        Exit Function

ErrorHandler:
        Resume Next

    End Function

End Class
