Imports System.Security.Cryptography
Imports System.Text
Public Class DESencryptor
    ''' <summary>
    ''' Encrypts the UTF-8 bytes of the text with DES, using the provider's default CBC mode and
    ''' PKCS7 padding, and returns the ciphertext as Base64. For example, the 5-byte "hello" pads to
    ''' one 8-byte block, which becomes 12 Base64 characters.
    ''' </summary>
    Public Shared Function EncryptString(ByVal inputString As String, ByVal key() As Byte, ByVal iv() As Byte) As String
        Dim output() As Byte
        Using des As New DESCryptoServiceProvider()

            ' DES accepts only 8-byte keys and IVs, so other lengths throw here.
            des.Key = key
            des.IV = iv

            Dim encryptor As ICryptoTransform = des.CreateEncryptor()
            Dim plainTextBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(inputString)
            output = encryptor.TransformFinalBlock(plainTextBytes, 0, plainTextBytes.Length)

        End Using
        Return Convert.ToBase64String(output)
    End Function 'EncryptString


    Public Shared Function DecryptString(ByVal inputString As String, ByVal key() As Byte, ByVal iv() As Byte) As String
        Dim output() As Byte
        Using des As New DESCryptoServiceProvider()

            des.Key = key
            des.IV = iv

            Dim decryptor As ICryptoTransform = des.CreateDecryptor()
            ' Decryption needs the same key and IV used to encrypt. Malformed Base64 throws, and a
            ' wrong key usually throws a padding error rather than returning text.
            Dim cipherTextBytes() As Byte = Convert.FromBase64String(inputString)
            output = decryptor.TransformFinalBlock(cipherTextBytes, 0, cipherTextBytes.Length)
        End Using

        Return System.Text.Encoding.UTF8.GetString(output)
    End Function 'DecryptString
End Class
