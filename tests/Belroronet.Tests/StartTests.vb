Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Program start (Belroronet): the login check over table Users and the licence's demo mode, on
''' the default connection that LocalSetting.inf of the test folder names.
''' </summary>
Public Class StartTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheAdminsEmptyOneLogsIn()
        ' The Admin user that /firsttime creates has an empty password.
        UserLoginManager.CreateDefaultUsersAndGroups()
        Dim Admin = UsermanagerCls.GetUser(UserLoginManager._AdminUserId(), Nothing)

        Assert.False(New IPrincipal(Admin.UName, "wrong").Identity.IsAuthenticated)
        Assert.True(New IPrincipal(Admin.UName, "").Identity.IsAuthenticated)
    End Sub

    <Fact>
    Public Sub WithoutUsbKeyTheLockRunsInDemoMode()
        Dim Lock As New LockCls
        Try
            Lock.FillFromLock(False, True)
        Catch ex As Exception
            ' No key here: the lock falls back to its defaults.
        End Try
        Assert.Equal(LockCls.LockConnectionStatus.NotFound, Lock.ConnectionStatus)
        Assert.True(Lock.CheckFeature(LockCls.Feature.Multi_Factor))
        Assert.False(Lock.CheckFeature(LockCls.Feature.Multi_WareHouse))
    End Sub
End Class
