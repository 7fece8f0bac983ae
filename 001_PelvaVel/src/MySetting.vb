Imports System.IO
Imports System.Drawing

''' <summary>
''' به صورت نام کلید.مشخصه کاربر
''' متغییر های سیستم. شماره کاربر
''' </summary>
''' <remarks></remarks>
Public Class MySetting
    ''' <summary>
    ''' User settings are stored under R_CurrentUserID; Program settings are stored under user id 0
    ''' and shared by every user.
    ''' </summary>
    Public Enum SettingType
        User = 0
        Program = 1
        ' The other names the callers use; UserSetting is stored under the current user like User,
        ' the rest under user id 0 like Program.
        Value = 2
        Software = 3
        General = 4
        Combine = 5
        UserSetting = 6
        Common = 7
        LongTerm = 8
        Server = 9
        Normal = 10
        [System] = 11
        [Global] = 12
        ShortTerm = 13
        CompanySetting = 14
        [String] = 15
        Others = 16
        MainSetting = 17
        Local = 18
        Company = 19
        ApplicationUser = 20
        [Style] = 21
        Sql = 22
        SharedReg = 23
        Nw = 24
        NormalSetting = 25
        [Interface] = 26
        Custom = 27
        ConnectionString = 28

    End Enum

    Public Const ProgramStr As String = "Program."
    Public Const InterfaceStr As String = "Interface."
    Public Const StyleStr As String = "Style."

    Public Const Transfer As String = "Transfer."

    Public Const eShop As String = "eShop."

    Private Const RegStr As String = "Software\belroro\"
    Private Const _LocalFile As String = "LocalSetting.inf"
    Public Shared R_CurrentUserID As Integer
    ''' <summary>
    ''' Paths are built by concatenation; the setter adds the trailing backslash, but this initial
    ''' value is used as given.
    ''' </summary>
    Private Shared _AppCurrentDir As String = myTools.IOTools.AppCurrentDir
    Public Shared WriteOnly Property R_AppCurrentDir() As String

        Set(ByVal value As String)
            _AppCurrentDir = value
            If Not _AppCurrentDir.EndsWith("\") Then _AppCurrentDir &= "\"
        End Set
    End Property

    Private Shared Function UIDSetting(ByVal Type As SettingType) As Integer
        ' Example: with R_CurrentUserID 5, User gives 5 and Program gives 0.
        Return IIf(Type = SettingType.User OrElse Type = SettingType.UserSetting, R_CurrentUserID, 0)
    End Function
    Private Shared Function LocalFilePath() As String

        Return _AppCurrentDir & _LocalFile

    End Function
#Region "Save Setting"


    Public Shared Sub RegSaveSetting(ByVal Key As String, ByVal Value As String, Optional ByVal Type As SettingType = SettingType.User)
        ' The value name is RegStr, the user id, "." and Key; for example, user 5 and key "Width"
        ' give "Software\belroro\5.Width".
        My.Computer.Registry.CurrentUser.SetValue(RegStr & UIDSetting(Type).ToString & "." & Key, Value)
    End Sub


    Public Shared Sub FileSaveSetting(ByVal Key As String, ByVal Value As String, Optional ByVal Type As SettingType = SettingType.User)
        Key = UIDSetting(Type).ToString & "*/" & Key & "/*"
        Key = Key.ToLower


        Dim AllLines() As String = GetAllLocalSettingLines()
        For i As Integer = 0 To AllLines.Length - 1
            ' Only the first matching line is replaced, and the whole file is rewritten.
            If AllLines(i).ToLower.StartsWith(Key) Then
                AllLines(i) = Key & Value
                SaveAllLocalSettingLines(AllLines)
                Exit Sub
            End If
        Next
        ' When there is no match, the line is appended as a new last line.
        ReDim Preserve AllLines(AllLines.Length)
        AllLines(AllLines.Length - 1) = Key & Value
        SaveAllLocalSettingLines(AllLines)
    End Sub
    Public Shared Sub SqlSaveSetting(ByVal Key As String, ByVal Value As String, Optional ByVal Type As SettingType = SettingType.User)
        Dim CustCmd As New MySqlServer.CustomCommand("stpcreatedatabasesetting", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        With CustCmd
            ' The key is lower-cased before it is sent, as SqlGetSetting also does.
            .Parameters("keyname", LCase(Key), "keyvalue", Value, "userid", UIDSetting(Type))
            .Execute(True)
            .Dispose()
            ' The cache key is Key followed by the type number, such as "Width1" for a Program
            ' setting, in the same form SqlGetSetting reads.
            ' Cached by the user id the row is stored under, so every name of one store reads it; a
            ' value for all users clears the current user's read of it, which fell back to it.
            If UIDSetting(Type) = 0 Then CacheSetting.SetSetting(Key & "@" & R_CurrentUserID, Nothing)
            CacheSetting.SetSetting(Key & "@" & UIDSetting(Type), Value)
        End With
    End Sub
#End Region
#Region "Delete Setting"
    ''' <param name="KeyPattern">for all particular key us * decoration </param>
    ''' <remarks></remarks>
    Public Shared Sub SqlDeleteSetting(ByVal KeyPattern As String, Optional ByVal Type As SettingType = SettingType.User)
        Dim CustCmd As New MySqlServer.CustomCommand("[STPDeleteDataBaseSetting]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        With CustCmd
            .Parameters("@Pattern", KeyPattern, "@UserId", UIDSetting(Type))
            .Execute(False)
            .Dispose()
            ' The cache keys of SqlGetSetting: the store's own, and the current user's read that fell
            ' back to a value for all users.
            If UIDSetting(Type) = 0 Then CacheSetting.SetSetting(KeyPattern & "@" & R_CurrentUserID, Nothing)
            CacheSetting.SetSetting(KeyPattern & "@" & UIDSetting(Type), Nothing)
        End With
    End Sub

    ''' <param name="KeyPattern">for all particular key us * decoration </param>
    ''' <remarks></remarks>
    Public Shared Sub FileDeleteSetting(ByVal KeyPattern As String, Optional ByVal Type As SettingType = SettingType.User)
        ' Removes only the first line that starts with this prefix; if nothing matches, the file
        ' is left untouched.
        Dim Key As String = UIDSetting(Type).ToString & "*/" & KeyPattern & "/*"
        Key = Key.ToLower

        Dim AllLines() As String = GetAllLocalSettingLines()
        Dim DeletedIndex As Integer = -1
        For i As Integer = 0 To AllLines.Length - 1
            If AllLines(i).ToLower.StartsWith(Key) Then
                DeletedIndex = i
                Exit For
            End If
        Next
        If DeletedIndex = -1 Then Exit Sub
        Dim S(AllLines.Length - 2) As String
        Array.Copy(AllLines, 0, S, 0, DeletedIndex)
        Array.Copy(AllLines, DeletedIndex + 1, S, DeletedIndex, AllLines.Length - DeletedIndex - 1)
        SaveAllLocalSettingLines(S)
    End Sub
    ''' <param name="KeyPattern">for all particular key us * decoration </param>
    ''' <remarks></remarks>
    Public Shared Sub RegDeleteSetting(ByVal KeyPattern As String, Optional ByVal Type As SettingType = SettingType.User)
        ' DeleteValue throws if the value does not exist.
        My.Computer.Registry.CurrentUser.DeleteValue(RegStr & UIDSetting(Type).ToString & "." & KeyPattern)
    End Sub
#End Region
#Region "Get Setting "
    ''' <summary>
    ''' OldKey is not used here; only SqlGetSetting migrates keys.
    ''' </summary>
    Public Shared Function FileGetSetting(ByVal Key As String, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal Type As SettingType = SettingType.User, Optional ByVal OldKey As String = Nothing) As Object



        Key = UIDSetting(Type).ToString & "*/" & Key & "/*"
        Key = Key.ToLower


        Dim AllLines() As String = GetAllLocalSettingLines()
        For i As Integer = 0 To AllLines.Length - 1
            If AllLines(i).ToLower.StartsWith(Key) Then
                ' Returns the text after the prefix with its original case.
                Return AllLines(i).Remove(0, Key.Length)
            End If
        Next
        Return DefaultValue

    End Function

    Public Shared Function RegGetSetting(ByVal Key As String, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal Type As SettingType = SettingType.User, Optional ByVal OldKey As String = Nothing) As Object
        Return My.Computer.Registry.CurrentUser.GetValue(RegStr & UIDSetting(Type).ToString & "." & Key, DefaultValue)

    End Function
    Public Shared Function SqlGetSetting(ByVal Key As String, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal Type As SettingType = SettingType.User, Optional ByVal OldKey As String = Nothing) As Object
        Dim UserUnchedK As Integer = UIDSetting(Type)

        ' With OldKey given, the call goes through SqlCheckNewSetting and skips the cache check
        ' below.
        If OldKey IsNot Nothing Then
            Return SqlCheckNewSetting(OldKey, Key, Type, DefaultValue)
        End If

        ' The cached value is the one after defaulting, so a later call with a different default
        ' gets the first stored result.
        Dim CacheValue As Object = CacheSetting.GetSetting(Key & "@" & UserUnchedK)
        If CacheValue IsNot Nothing Then
            Return CacheValue
        End If
        Dim cmd As New MySqlServer.CustomCommand("stpGetdatabasesetting", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim R As Object
        With cmd
            .Parameters("keyname", LCase(Key), "userid", UserUnchedK)
            ' The output parameter holds at most 4000 characters.
            .Parameter("Keyvalue", "", 4000, ParameterDirection.Output)

            .Execute(False)
            R = myTools.DataTools.NullFilter(.Parameter("keyvalue"), DefaultValue)
            CacheSetting.SetSetting(Key & "@" & UserUnchedK, R)
            .Dispose()
        End With

        Return R
    End Function


#End Region
#Region "GetAllLocalSettingLines"
    Public Shared Sub SaveAllLocalSettingLines(ByVal AllLines() As String)
        Dim FP As String = LocalFilePath()
        File.WriteAllLines(FP, AllLines)
    End Sub
    Public Shared Function GetAllLocalSettingLines() As String()
        Dim FP As String = LocalFilePath()
        If Not File.Exists(FP) Then
            ' A missing file reads as an empty array, so lookups find nothing and the first save
            ' creates the file.
            Dim str(-1) As String
            Return str
        Else
            Return File.ReadAllLines(FP)
        End If
    End Function
#End Region
#Region "CopySetting"
    Public Shared Sub SqlCopySetting(ByVal KeyPattern As String, ByVal FromUserId As Integer, ByVal ToUserId As Integer)
        Dim CustCmd As New MySqlServer.CustomCommand("[STPCopyDataBaseSettingGroup]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        With CustCmd
            .Parameters(
                        "@Pattern", KeyPattern,
                        "@FromUserId", FromUserId,
                        "@ToUserId", ToUserId)
            .Execute(False)
            .Dispose()
        End With
    End Sub
#End Region
    ''' <summary>
    '''     If new key has no data then copy old value to new key
    ''' </summary>
    ''' <param name="OldSetting"></param>
    ''' <param name="NewSetting"></param>
    ''' <param name="Type"></param>
    ''' <param name="DefaultVal"></param>
    ''' <remarks></remarks>
    Private Shared Function SqlCheckNewSetting(ByVal OldSetting As String, ByVal NewSetting As String, ByVal Type As SettingType, ByVal DefaultVal As Object) As Object
        ' No default is passed, so an absent new key can be told apart from a stored value. After
        ' that, the old value is read, saved under the new key, and the old key is deleted, in
        ' that order.
        Dim s As String = SqlGetSetting(NewSetting, , Type)
        If s Is Nothing Then
            s = SqlGetSetting(OldSetting, Nothing, Type)
            ' Only a value found under the old key moves; none leaves no row to hide a later save.
            If s Is Nothing Then Return DefaultVal
            SqlSaveSetting(NewSetting, s, Type)
            SqlDeleteSetting(OldSetting, Type)
        End If
        Return s
    End Function

#Region "Fildes"


    Public Shared Function ConvertBoundToSrting(ByVal B As Rectangle) As String
        ' The format is "X;Y;W;H"; for example, Rectangle(10, 20, 300, 200) gives "10;20;300;200",
        ' which ConvertSrtingToBound reads back.
        Return B.X & ";" & B.Y & ";" & B.Width & ";" & B.Height
    End Function
    Public Shared Function ConvertSrtingToBound(ByVal S As String) As Rectangle
        ' Expects at least four numeric fields; fewer fields or non-numeric text throws.
        Dim Fields As String() = S.Split(CChar(";"))
        Dim R As Rectangle
        R = New Rectangle(CInt(Fields(0)), CInt(Fields(1)), CInt(Fields(2)), CInt(Fields(3)))
        Return R
    End Function

#End Region

End Class
