Namespace brariVel
''' <summary>
''' Triple DES decryption of Base64 ciphertext keyed by a pass phrase: the key and the vector are hashes of the
''' phrase and of an empty string. A value that is not Base64 ciphertext decrypts to an empty string.
''' </summary>
Public NotInheritable Class Simple3Des

    Private ReadOnly TripleDes As New System.Security.Cryptography.TripleDESCryptoServiceProvider

    Public Sub New(ByVal key As String)
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        If key Is Nothing Then key = ""
        Dim hash() As Byte = New System.Security.Cryptography.SHA1CryptoServiceProvider().ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim encryptedBytes() As Byte
        If encryptedtext Is Nothing Then encryptedtext = ""
        Try
            encryptedBytes = Convert.FromBase64String(encryptedtext)
        Catch ex As FormatException
            Return ""
        End Try
        If encryptedBytes.Length = 0 Then Return ""
        Dim ms As New System.IO.MemoryStream
        Using decStream As New System.Security.Cryptography.CryptoStream(ms, TripleDes.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()
            Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
        End Using
    End Function

End Class
End Namespace
