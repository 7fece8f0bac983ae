Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Accounts of the accounting part (Belroronet) against the SQL Server stand-in, on the default
''' connection that LocalSetting.inf of the test folder names.
''' </summary>
Public Class AccountingTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    <Fact>
    Public Sub CostAccountIsSavedInTheCostGroupAndLoadsBack()
        Dim Title As String = "cost " & Guid.NewGuid().ToString("N")
        Dim Acc As New CostAccount
        Acc.Title = Title
        Acc.Comment = "electricity"
        Acc.Create()
        Dim Code As Integer = Acc.AccountCode
        Try
            Dim Loaded As New CostAccount(Code)
            Assert.Equal(Title, Loaded.Title)
            Assert.Equal("electricity", Loaded.Comment)
            Assert.Equal(CInt(AccountCls.CSTAcountCode0.Cost), Loaded.Code0)
            Assert.Single(AccountCls.AccountsList(AccountCls.CSTAcountCode0.Cost).Select("AccountSysCode=" & Code))
            Assert.Empty(AccountCls.AccountsList(AccountCls.CSTAcountCode0.Bank).Select("AccountSysCode=" & Code))
        Finally
            Acc.Delete()
        End Try
        Assert.Throws(Of AccountCls.EXPAccountNotFoundException)(Function() New CostAccount(Code))
    End Sub
End Class
