Imports PelvaVel

Public Class UserLoginManager

    ''' <summary>
    ''' When True, GetUserPolicy allows every policy for anyone.
    ''' </summary>
    Public Shared AllowPolicyByPass As Boolean

    ''' <summary>
    ''' These hold defaults until ReadDefaultUsersAndGroups replaces them with the stored IDs. A
    ''' missing setting yields 0.
    ''' </summary>
    Public Shared AdminUserID As Int32 = 0
    Public Shared AdminGroupID As Int32 = 0
    Public Shared EmergencyUserID As Int32 = 1
    Public Shared EmergencyGroupID As Int32 = 1

    ''' <summary>
    ''' Policies of the current user's group, keyed by PolicyID. It is only meaningful after
    ''' FillPolicyTable has run for the logged-in user.
    ''' </summary>
    Private Shared UserPolicy As New Dictionary(Of Int32, UsermanagerCls.Policys)


    ''' <summary>
    ''' Rebuilds the cache from scratch for the current group. A repeated PolicyID in the table
    ''' makes Dictionary.Add throw.
    ''' </summary>
    Public Shared Sub FillPolicyTable()

        UserPolicy.Clear()

        Dim polacy = UsermanagerCls.PolicysTable(AppVar.CurrentUser.UserGroupId)
        Dim I As Int32 = 0
        While I < polacy.Length
            Dim CurrPol = polacy(I)
            UserPolicy.Add(CurrPol.PolicyID, CurrPol)
            I += 1
        End While
    End Sub
    Public Shared Function IsAdmin() As Boolean
        Return AppVar.CurrentUser.UserGroupId = AdminGroupID
    End Function

    Public Class EXPNotAllowedPolicy
        Inherits MyObjects.CustomException
        Public Sub New(ByVal P As UsermanagerCls.Policys)
            ' The message is the resource text, then a new line, then the policy name inside <<
            ' >>.
            MyBase.New(My.Resources.NotAllowedPolicyMsg & vbNewLine & "<<" & P.PolicyName & ">>")
        End Sub
    End Class

    ''' <summary>
    ''' Each stored ID of 0 means the item has not been created yet. It is created once and its new
    ''' ID is saved, so later runs reuse it. The admin objects are reused for the emergency pair,
    ''' and because the group ID is overwritten first, the emergency user gets the emergency group.
    ''' Any failure is shown along with an error report.
    ''' </summary>
    Public Shared Sub CreateDefaultUsersAndGroups()
        Dim AdminUser As New UsermanagerCls.Users
        Dim AdminGroup As New UsermanagerCls.Groups

        Try
            AdminGroup.GroupId = MySetting.SqlGetSetting("Program.AdminGroup", 0, MySetting.SettingType.Common, "AdminGroup")
            If AdminGroup.GroupId = 0 Then
                AdminGroup.GroupId = UsermanagerCls.AddGroup(My.Resources.AdminGroup)
                MySetting.SqlSaveSetting("Program.AdminGroup", AdminGroup.GroupId, MySetting.SettingType.Common)
            End If

            AdminUser.UID = MySetting.SqlGetSetting("Program.AdminUser", 0, MySetting.SettingType.Common, "AdminUser")
            If AdminUser.UID = 0 Then
                AdminUser.PassWord = ""
                AdminUser.SecureLevel = 3
                AdminUser.UName = My.Resources.AdminUser
                AdminUser.UserGroupId = AdminGroup.GroupId
                AdminUser.UID = CreateUser(AdminUser)
                MySetting.SqlSaveSetting("Program.AdminUser", AdminUser.UID, MySetting.SettingType.Common)
            End If

            AdminGroup.GroupId = MySetting.SqlGetSetting("Program.EmergencyGroup", 0, MySetting.SettingType.Common, "EmergencyGroup")
            If AdminGroup.GroupId = 0 Then
                AdminGroup.GroupId = UsermanagerCls.AddGroup(My.Resources.EmergencyGroup)
                MySetting.SqlSaveSetting("Program.EmergencyGroup", AdminGroup.GroupId, MySetting.SettingType.Common)
            End If

            AdminUser.UID = MySetting.SqlGetSetting("Program.EmergencyUser", 0, MySetting.SettingType.Common, "EmergencyUser")
            If AdminUser.UID = 0 Then
                AdminUser.PassWord = ""
                AdminUser.SecureLevel = 3
                AdminUser.UName = My.Resources.EmergencyUser
                AdminUser.UserGroupId = AdminGroup.GroupId
                AdminUser.UID = CreateUser(AdminUser)
                MySetting.SqlSaveSetting("Program.EmergencyUser", AdminUser.UID, MySetting.SettingType.Common)
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' The user's password field is replaced by the ASCII decoding of the MD5 hash of the corrected
    ''' password, and the record is then saved. The new user ID is returned.
    ''' </summary>
    Private Shared Function CreateUser(ByVal User As UsermanagerCls.Users) As Int32

        Dim MD5CP As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim ValueByte() As Byte
        ValueByte = MD5CP.ComputeHash(System.Text.Encoding.ASCII.GetBytes(IPrincipal.CorrectionPassword(User.PassWord)))
        Dim FinalString As String = System.Text.Encoding.ASCII.GetString(ValueByte)
        User.PassWord = FinalString
        Return UsermanagerCls.SaveUser(User, False, Nothing)
    End Function

    Public Shared Sub ReadDefaultUsersAndGroups()
        AdminGroupID = MySetting.SqlGetSetting("Program.AdminGroup", 0, MySetting.SettingType.Common, "AdminGroup")
        EmergencyGroupID = MySetting.SqlGetSetting("Program.EmergencyGroup", 0, MySetting.SettingType.Common, "EmergencyGroup")

        AdminUserID = _AdminUserId()

        EmergencyUserID = MySetting.SqlGetSetting("Program.EmergencyUser", 0, MySetting.SettingType.Common, "EmergencyUser")
    End Sub
    Public Shared Function _AdminUserId() As Int32
        Return MySetting.SqlGetSetting("Program.AdminUser", 0, MySetting.SettingType.Common, "AdminUser")
    End Function

    Public Shared Function GetUserPolicy(ByVal PolicyId As UsermanagerCls.PolicyEnum) As UsermanagerCls.Policys

        ' The checks run in order: the startup user, the Account_ShowInfo policy or a bypass allow
        ' everything. Then the admin group allows everything, the emergency group gets only
        ' Setting_Users, and any other user gets the cached policy. `Or` evaluates every operand.
        If AppVar.CurrentUser.UID = UsermanagerCls.Users.SystemStartUpUser.UID Or PolicyId = UsermanagerCls.PolicyEnum.Account_ShowInfo Or UserLoginManager.AllowPolicyByPass Then
            Return UsermanagerCls.Policys.Allowed

        ElseIf AppVar.CurrentUser.UserGroupId = AdminGroupID Then
            Return UsermanagerCls.Policys.Allowed
        ElseIf AppVar.CurrentUser.UserGroupId = EmergencyGroupID Then
            Return IIf(PolicyId = UsermanagerCls.PolicyEnum.Setting_Users, UsermanagerCls.Policys.Allowed, UsermanagerCls.Policys.Empty)

        Else
            Dim CurrPol = UsermanagerCls.Policys.Empty
            ' Policies missing from the cache are treated as Empty.
            If Not UserPolicy.TryGetValue(PolicyId, CurrPol) Then CurrPol = UsermanagerCls.Policys.Empty

            Return CurrPol
        End If

    End Function


End Class
