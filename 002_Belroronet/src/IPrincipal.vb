Imports System.Security.Principal

''' <summary>
''' A user name and password checked against table Users. Identity is authenticated only when the
''' user exists, is not disabled and the password's hash matches the stored one.
''' </summary>
Public Class IPrincipal
    Implements System.Security.Principal.IPrincipal

    Private ReadOnly _Identity As GenericIdentity

    Public Sub New(UserName As String, PassWord As String)
        Dim User = UsermanagerCls.GetUser(0, UserName)
        If User.UID <> 0 AndAlso Not User.Disable AndAlso User.PassWord = HashPassword(PassWord) Then
            _Identity = New GenericIdentity(User.UName, "Belroro.net")
            AppVar.AppMode = If(User.UserGroupId = UserLoginManager.EmergencyGroupID, AppMode.Emergency, AppMode.Normal)
        Else
            _Identity = New GenericIdentity("")
        End If
    End Sub

    Public ReadOnly Property Identity As IIdentity Implements System.Security.Principal.IPrincipal.Identity
        Get
            Return _Identity
        End Get
    End Property

    Public Function IsInRole(role As String) As Boolean Implements System.Security.Principal.IPrincipal.IsInRole
        Return False
    End Function

    ''' <summary>
    ''' The text that is hashed: characters outside ASCII are written as their code, so that the
    ''' ASCII hashing keeps them apart.
    ''' </summary>
    Public Shared Function CorrectionPassword(PassWord As String) As String
        Return String.Concat(If(PassWord, "").Select(Function(c) If(AscW(c) < 128, c.ToString, "\u" & Hex(AscW(c)).PadLeft(4, "0"c))))
    End Function

    ''' <summary>
    ''' The stored form of a password, as AddUserForm writes it.
    ''' </summary>
    Private Shared Function HashPassword(PassWord As String) As String
        Using md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
            Return System.Text.Encoding.ASCII.GetString(md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(CorrectionPassword(PassWord))))
        End Using
    End Function
End Class
