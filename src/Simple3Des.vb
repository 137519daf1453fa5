Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Friend Class Simple3Des
    Private TripleDes As TripleDESCryptoServiceProvider

    Public Sub New(ByVal key As String)
        TripleDes = New TripleDESCryptoServiceProvider
        ' TripleDES keys are 24 bytes here (KeySize 192 \ 8), but SHA-1 gives only 20, so
        ' TruncateHash pads the array out to 24 and the last 4 bytes stay zero.
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        ' The IV is derived from the same fixed input every time, so text encrypted by one
        ' instance decrypts with any other instance built from the same key string. BlockSize 64 \
        ' 8 keeps the first 8 hash bytes.
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    Public Function EncryptData(ByVal plaintext As String) As String
        Dim plaintextBytes() As Byte = Encoding.Unicode.GetBytes(plaintext)
        Dim ms As New MemoryStream
        Dim encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), CryptoStreamMode.Write)
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        encStream.FlushFinalBlock()
        ' FlushFinalBlock adds the padding before the stream is read, so the Base64 text always
        ' covers a whole number of 8-byte blocks.
        Return Convert.ToBase64String(ms.ToArray)
    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
        Dim ms As New MemoryStream
        Dim decStream As New CryptoStream(ms, TripleDes.CreateDecryptor(), CryptoStreamMode.Write)
        decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        decStream.FlushFinalBlock()
        ' Decoding uses UTF-16 to match EncryptData. A wrong key or damaged input makes
        ' FlushFinalBlock throw before this line runs.
        Return Encoding.Unicode.GetString(ms.ToArray)
    End Function

    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim sha1Provider As New SHA1CryptoServiceProvider
        Dim keyBytes() As Byte = Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1Provider.ComputeHash(keyBytes)
        ' ReDim Preserve keeps the leading bytes. It cuts the 20-byte hash to a shorter length, or
        ' extends it with zero bytes when a longer length is asked for.
        ReDim Preserve hash(length - 1)
        Return hash
    End Function
End Class
