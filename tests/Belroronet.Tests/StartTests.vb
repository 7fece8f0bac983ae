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
        ' On a pool thread, as the form's BackgroundWorker runs it: the service client's answers must
        ' not wait for the test runner's own threads.
        Threading.Tasks.Task.Run(Sub() GetType(HomePageForm).GetMethod("LockBGWorker_DoWork", Flags).Invoke(Home, {Nothing, Work})).Wait()
        Assert.Equal(0, CInt(Work.Result))
        Assert.NotNull(GetType(HomePageForm).GetField("VideoList", Flags).GetValue(Home))
        Assert.NotNull(GetType(HomePageForm).GetField("Updatelist", Flags).GetValue(Home))
    End Sub

    ''' <summary>
    ''' A new user group (AddEditGroupForm): a policy checked in its policy tree, whose policy-id
    ''' column has only a caption, is saved with the group.
    ''' </summary>
    <Fact>
    Public Sub NewUserGroupIsSavedWithItsCheckedPolicy()
        Dim FormType = GetType(MainForm).Assembly.GetType("Belroro.net.AddEditGroupForm")
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim Name = "G" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim Policys = UsermanagerCls.PolicysTable(0)
        Dim Pid = Policys.Last().PolicyID
        Using F = CType(Activator.CreateInstance(FormType, True), Windows.Forms.Form)
            FormType.GetField("CurrentPolicys").SetValue(F, Policys)
            FormType.GetMethod("loadPolicyTree", Flags).Invoke(F, Nothing)
            CType(FormType.GetProperty("GroupNameBox", Flags).GetValue(F), Windows.Forms.Control).Text = Name
            Dim Tree As DevExpress.XtraTreeList.TreeList = FormType.GetProperty("PolicysTree", Flags).GetValue(F)
            Tree.FindNodeByFieldValue("PID", Pid).SetValue("Check", Windows.Forms.CheckState.Checked)
            FormType.GetMethod("OkBtn_Click", Flags).Invoke(F, {Nothing, EventArgs.Empty})
        End Using
        Using Cmd As New CustomCommand("select P.PolicyValue from GroupPolicys P join Groups G on G.GroupId = P.GroupId where G.GroupName = @N and P.PolicyID = @P", Nothing, CommandType.Text)
            Cmd.Parameters("@N", Name, "@P", Pid)
            Assert.Equal(1, CInt(Cmd.ExecuteScalar()))
        End Using
    End Sub

    ''' <summary>
    ''' A user of a group with two policies (the shop's invoice and error lists): the main window
    ''' sets its shop items from the group's policies, the others disabled, without raising for them.
    ''' </summary>
    <Fact>
    Public Sub ARestrictedUsersMainWindowDisablesTheItemsOfOtherPolicies()
        Dim Group = UsermanagerCls.AddGroup("G" & Guid.NewGuid().ToString("N").Substring(0, 12))
        UsermanagerCls.AddPolicy(Group, {New UsermanagerCls.Policys With {.PolicyID = UsermanagerCls.PolicyEnum.eShop_InvoiceList, .PolicyValue = 1},
                                         New UsermanagerCls.Policys With {.PolicyID = UsermanagerCls.PolicyEnum.eShop_LogList, .PolicyValue = 1}})
        AppVar.CurrentUser = New UsermanagerCls.Users With {.UID = 0, .UserGroupId = Group}
        AppVar.LockInfo = New LockCls
        UserLoginManager.FillPolicyTable()
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using Main As New MainForm
            GetType(MainForm).GetMethod("eShopTabPolicySetting", Flags).Invoke(Main, Nothing)
            Dim Enabled = Function(Name As String) CType(GetType(MainForm).GetProperty(Name, Flags).GetValue(Main), DevExpress.XtraBars.BarItem).Enabled
            Assert.True(Enabled("eShopInvoiceListBtn"))
            Assert.True(Enabled("LogsReportBtn"))
            Assert.False(Enabled("EshopNotSendListBtn"))
            Assert.False(Enabled("eShopSettingBtn"))
        End Using
    End Sub

    ''' <summary>
    ''' The start's server dialog (ServerSelectForm): a database that is not there makes it try the
    ''' "sa" fallback; the right database typed next connects with the program's own login.
    ''' </summary>
    <Fact>
    Public Sub TheServerDialogConnectsWithTheProgramsLoginAfterAWrongDatabase()
        Dim Cnn As MyConnection = BelroroSqlSetting.GetDefaultConnection(False)
        Dim Settings() As String = MySetting.GetAllLocalSettingLines
        Dim Tries As Integer = 0
        Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  Dim Shown = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.Visible).ToList
                                  ' Message boxes are closed first; the dialog is filled only when it is alone.
                                  If Shown.Any(Function(F) F.GetType.Name <> "ServerSelectForm") Then Shown.ForEach(Sub(F) If F.GetType.Name <> "ServerSelectForm" Then F.Close()) : Exit Sub
                                  For Each F In Shown
                                      Dim Ctl = Function(N As String) CType(F.GetType.GetProperty(N, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F), Windows.Forms.Control)
                                      Tries += 1
                                      If Tries > 2 Then F.Close() : Exit For
                                      Ctl("CompuresBox").Text = Cnn.ComputerName
                                      Ctl("ServersBox").Text = Cnn.ServerName
                                      Ctl("DatabasesBox").Text = If(Tries = 1, "nosuchdb", Cnn.DatabaseName)
                                      F.BeginInvoke(Sub() CType(Ctl("OKBTN"), Windows.Forms.Button).PerformClick())
                                  Next
                              End Sub
        Try
            Tick.Start()
            Dim Chosen As MyConnection = BelroroSqlSetting.NewConnectionSetting(Cnn)
            Assert.Equal(BelroroSqlSetting.mehrusername(), MyConnection.R_ConnectionUserName)
            Assert.NotSame(Cnn, Chosen)
        Finally
            Tick.Dispose()
            MyConnection.R_ConnectionUserName = BelroroSqlSetting.mehrusername()
            MyConnection.R_ConnectionUserPass = BelroroSqlSetting.mehruserpass()
            MySetting.SaveAllLocalSettingLines(Settings)
        End Try
    End Sub
End Class
