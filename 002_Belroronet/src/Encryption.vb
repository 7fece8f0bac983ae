''' <summary>
''' Encrypts the strings the program exchanges with the vendor service and the Android visitor
''' service (lock HID, dongle code, invoice serials) with DES through DESencryptor. The key is the
''' EncryptionKey setting; its first eight bytes serve as the DES key and the IV.
''' </summary>
Public Module Encryption

    Public ReadOnly Property EncryptionKey As String
        Get
            Return My.Settings.EncryptionKey
        End Get
    End Property

    Public Function Encrypt(ByVal text As String, ByVal key As String) As String
        Return DESencryptor.EncryptString(text, KeyBytes(key), KeyBytes(key))
    End Function

    Public Function Decrypt(ByVal text As String, ByVal key As String) As String
        Return DESencryptor.DecryptString(text, KeyBytes(key), KeyBytes(key))
    End Function

    Private Function KeyBytes(ByVal key As String) As Byte()
        Dim bytes(7) As Byte
        Dim raw() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
        Array.Copy(raw, bytes, Math.Min(raw.Length, 8))
        Return bytes
    End Function
End Module
