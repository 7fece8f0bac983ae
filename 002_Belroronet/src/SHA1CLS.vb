Imports System.Security.Cryptography
Imports System.Text

Public Class SHA1CLS

    ''' <summary>
    ''' Hashes the ASCII bytes of the password with SHA-1 and returns 40 lowercase hex characters.
    ''' The "x2" format keeps leading zeros, so 0x0A becomes "0a".
    ''' </summary>
    Public Function passwordEncryptSHA(ByVal password As String) As String
        Dim hasher As New SHA1CryptoServiceProvider()
        Dim b As Byte() = System.Text.Encoding.ASCII.GetBytes(password)
        b = hasher.ComputeHash(b)
        Dim v_return As String = ""
        For Each byt As Byte In b
            v_return &= byt.ToString("x2")
        Next
        Return v_return
    End Function

    ''' <summary>
    ''' Replaces each Persian digit with its ASCII digit and leaves all other characters unchanged.
    ''' For example, "۱۲a" becomes "12a".
    ''' </summary>
    Public Function PersianNumToEnglishNum(ByVal input As String) As String
        input = input.Replace("۰", "0")
        input = input.Replace("۱", "1")
        input = input.Replace("۲", "2")
        input = input.Replace("۳", "3")
        input = input.Replace("۴", "4")
        input = input.Replace("۵", "5")
        input = input.Replace("۶", "6")
        input = input.Replace("۷", "7")
        input = input.Replace("۸", "8")
        input = input.Replace("۹", "9")
        Return input
    End Function
End Class
