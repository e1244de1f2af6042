Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class Crypt_class

    Private TripleDes As New TripleDESCryptoServiceProvider

    Public Function EncryptData(ByVal plaintext As String) As String

        ' Convert the plaintext string to a bare (Byte) array.
        Dim PlainTextBytes As Byte() = Encoding.Unicode.GetBytes(plaintext)

        ' Create the stream.
        Dim ms As New MemoryStream()

        ' Create the encoder to write to the stream.
        Dim encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), CryptoStreamMode.Write)

        ' Use the crypto stream to write the byte array to the stream.
        encStream.Write(PlainTextBytes, 0, PlainTextBytes.Length)
        encStream.FlushFinalBlock()

        ' Convert the encrypted stream to an array of bytes.
        Return Convert.ToBase64String(ms.ToArray())

    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String

        'convert from string to byte array 
        Dim DecryptedBytes As Byte() = Convert.FromBase64String(encryptedtext)
        ' Create the stream.
        Dim DecrypStream As New MemoryStream()
        ' Create the decoder write to the stream.
        Dim decrStream As New CryptoStream(DecrypStream, TripleDes.CreateDecryptor(), CryptoStreamMode.Write)

        'write the byte array into the crypto stream
        '(it will end up in the memory stream)
        decrStream.Write(DecryptedBytes, 0, DecryptedBytes.Length)

        decrStream.FlushFinalBlock()

        'convert into a string and return it
        Return Encoding.Unicode.GetString(DecrypStream.ToArray())
    End Function


    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash the key.  
        Dim keyBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash As Byte() = sha1.ComputeHash(keyBytes)

        ' Truncate or pad the hash.  
        ReDim Preserve hash(length - 1)
        Return hash

    End Function

    Sub New(ByVal key As String)
        ' Initialize the crypto provider.
        TripleDes.Key = Me.TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = Me.TruncateHash("", TripleDes.BlockSize \ 8)

    End Sub

End Class
