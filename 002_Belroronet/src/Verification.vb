''' <summary>
''' Makes a numeric verification code from four cryptographically random bytes, read as an unsigned
''' integer and reduced modulo one million.
''' </summary>
Public Class Verification
    Shared Function NewCode() As String
        Dim mPassword As String = ""
        ' Upper bound 3 gives four bytes, the width ToUInt32 reads.
        Dim mBytes(3) As Byte
        Using mRng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            mRng.GetBytes(mBytes)
        End Using
        ' Range is 0 to 999999 without zero padding, so 42 yields "42".
        mPassword = CInt(BitConverter.ToUInt32(mBytes, 0) Mod 1000000UI).ToString
        Return mPassword
    End Function

End Class
