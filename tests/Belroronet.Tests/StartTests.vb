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

    ''' <summary>
    ''' The home page asks the vendor's service, through the client endpoint of the config, for the
    ''' support days, videos, blog posts and versions (empty lists when the service holds none).
    ''' </summary>
    <Fact>
    Public Sub TheHomePageListsComeFromTheVendorsService()
        Dim Home As New HomePageForm
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(HomePageForm).GetField("lock", Flags).SetValue(Home, New LockCls)
        Dim Work As New ComponentModel.DoWorkEventArgs(Nothing)
        GetType(HomePageForm).GetMethod("LockBGWorker_DoWork", Flags).Invoke(Home, {Nothing, Work})
        Assert.Equal(0, CInt(Work.Result))
        Assert.NotNull(GetType(HomePageForm).GetField("VideoList", Flags).GetValue(Home))
        Assert.NotNull(GetType(HomePageForm).GetField("Updatelist", Flags).GetValue(Home))
    End Sub
End Class
