Partial Module CryptoHelper

    Private sKey As String = "<encryption-key>"
    Private mTripleDESProvider As New System.Security.Cryptography.TripleDESCryptoServiceProvider

    ''' <summary>
    ''' Runs once before the module is first used, so the provider has its key and IV before any
    ''' encryption.
    ''' </summary>
    Sub New()
        ' Initialize ciphers
        mTripleDESProvider.Key = EncryptKey(sKey, mTripleDESProvider.KeySize \ 8)
        ' BlockSize is in bits, so the default 64 becomes an 8-byte IV, just as the default
        ' 192-bit KeySize becomes a 24-byte key.
        mTripleDESProvider.IV = EncryptKey(String.Empty, mTripleDESProvider.BlockSize \ 8)
    End Sub

End Module
