Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Public Class Security

    Private Shared Function TruncateHash(ByVal key As String, _
    ByVal length As Integer) As Byte()
        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash the key.
        Dim keyBytes() As Byte = _
            System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        ' Truncate or pad the hash.
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    Shared Function encrypt(ByVal plaintext As String) As String

        Try
            ' Create the crypto objects.
            Dim tdes As New TripleDESCryptoServiceProvider

            ' Provide the encryption key and initialization vector
            ' from string values. 
            'Don't change the key values
            tdes.Key = TruncateHash("*", tdes.KeySize \ 8)
            tdes.IV = TruncateHash("", tdes.BlockSize \ 8)

            ' Get encryption and decryption interfaces. Use on-the-fly
            ' encryption to minimize memory usage.
            Dim inputBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)
            Dim memOutStream As New MemoryStream
            Dim encOutStream As New CryptoStream(memOutStream, _
                tdes.CreateEncryptor(), CryptoStreamMode.Write)

            encOutStream.Write(inputBytes, 0, inputBytes.Length)
            encOutStream.FlushFinalBlock()

            ' Get the result of the encryption. This returns a
            ' base-64-encoded value.
            encrypt = Convert.ToBase64String(memOutStream.ToArray)
        Catch ex As Exception
            Messages.Msg(104, ex.Message)
            Return "-1"
        End Try
    End Function

    Shared Function decrypt(ByVal encryptedtext As String) As String
        'catch is someone has removed the string.
        If encryptedtext = "" Then Return ""
        Try
            ' Create the crypto objects.
            Dim tdes As New TripleDESCryptoServiceProvider

            ' Provide the encryption key and initialization vector
            ' from string values. 
            'Don't change the key values
            tdes.Key = TruncateHash("*", tdes.KeySize \ 8)
            tdes.IV = TruncateHash("", tdes.BlockSize \ 8)

            ' Get decryption and decryption interfaces. Use on-the-fly
            ' encryption to minimize memory usage.
            Dim encryptedtextBytes() As Byte


            encryptedtextBytes = Convert.FromBase64String(encryptedtext)


            Dim memOutStream As New MemoryStream
            Dim encOutStream As New CryptoStream(memOutStream, _
                                                 tdes.CreateDecryptor, CryptoStreamMode.Write)

            encOutStream.Write(encryptedtextBytes, 0, _
                               encryptedtextBytes.Length)
            encOutStream.FlushFinalBlock()
            ' Get the result of the decryption. This returns a
            ' String value.
            decrypt = System.Text.Encoding.Unicode.GetString(memOutStream.ToArray)
        Catch ex As Exception
            Messages.Msg(104, ex.Message)
            Return "-1"

        End Try

    End Function

End Class
