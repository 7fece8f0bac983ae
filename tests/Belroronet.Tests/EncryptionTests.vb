Imports QuaneRel.Encryption

''' <summary>
''' Round-trips a text through DESencryptor with the fixed Key and IV: the encrypted form must
''' differ from the text and decrypt back unchanged.
''' </summary>
Public Class EncryptionTests
    Private ReadOnly Key As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
    Private ReadOnly IV As Byte() = {8, 7, 6, 5, 4, 3, 2, 1}

    <Fact>
    Public Sub EncryptedLicenceTextComesBackWithTheSameKey()
        Dim Secret = DESencryptor.EncryptString("قفل نرم افزاری", Key, IV)
        Assert.NotEqual("قفل نرم افزاری", Secret)
        Assert.Equal("قفل نرم افزاری", DESencryptor.DecryptString(Secret, Key, IV))
    End Sub
End Class
