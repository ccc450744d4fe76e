Partial Module CryptoHelper

    ''' <summary>
    ''' Gives length bytes derived from the text: its SHA-256 hash, cut or padded with zeros.
    ''' </summary>
    Private Function EncryptKey(ByVal text As String, ByVal length As Integer) As Byte()
        Dim hash() As Byte = New System.Security.Cryptography.SHA256Managed().ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    ''' <summary>
    ''' The key file's format: the text encrypted with the TripleDES provider, in Base64.
    ''' </summary>
    Public Function EncodeKey(ByVal text As String) As String
        Dim plain() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
        Return Convert.ToBase64String(mTripleDESProvider.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
    End Function

    ''' <summary>
    ''' Reverses EncodeKey. Text that isn't such a key throws, and the callers catch that.
    ''' </summary>
    Public Function DecodeKey(ByVal text As String) As String
        Dim cipher() As Byte = Convert.FromBase64String(text)
        Return System.Text.Encoding.UTF8.GetString(mTripleDESProvider.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length))
    End Function

End Module
