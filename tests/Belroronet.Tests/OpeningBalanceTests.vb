Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

''' <summary>
''' The opening balance (OpeningBalanceFrm and its lists): the totals of the opening balance rows
''' by the main account each moein is under, as OpeningBalanceCls sums them.
''' </summary>
Public Class OpeningBalanceTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    ''' <summary>
    ''' An account's opening voucher (the opening balance lists and the year closing write it with
    ''' CreateDocCls): it must balance; saved, DocumentCls finds it by project and moein with its
    ''' rows; saved again, it replaces the first.
    ''' </summary>
    <Fact>
    Public Sub OpeningVoucherOfAnAccountIsFoundAndReplaced()
        AccountingTests.StartAccounting()
        Dim Project As Integer = AccountingTests.NewProject()
        Dim Accounts As New List(Of AccountRemain) From {
            New AccountRemain With {.accountSysCode = AppVar.CashAccoutCode, .accountId = AppVar.CashMoeinCode, .remain = 800D, .lastDate = ""}}
        Dim Doc As New CreateDocCls(Accounts, AppVar.YearId, Project, "", 1, AppVar.YearName, "opening", "row", AppVar.CashMoeinCode,
                                    AppVar.ProfitAndLossSummaryAccountCode, AppVar.StartYearDate)
        Assert.Throws(Of CustomException)(Sub() Doc.Save(Nothing))
        Doc.RemainRow(Accounts, AppVar.ProfitAndLossSummaryAccountCode, AppVar.ProfitAndLossSummaryMoeinCode)
        Doc.Save(Nothing)
        Dim First As Integer = Doc.docCode
        Try
            Dim Found As New DocumentCls(Project, AppVar.CashMoeinCode, "")
            Assert.Equal(First, Found.DocCode)
            Assert.Equal(2, Found.DocRows.Count)
            Assert.Equal(800D, Found.DocRows.Cast(Of DocRowCls)().Sum(Function(r) r.AmountIn))

            Doc.Save(Nothing)
            Assert.NotEqual(First, Doc.docCode)
            Assert.Equal(Doc.docCode, New DocumentCls(Project, AppVar.CashMoeinCode, "").DocCode)
            Assert.Empty(AccountingTests.Fill("STPGetDocumentHeader", "DocumentCode", First).Rows)
        Finally
            AccountingTests.DeleteDocs(First, Doc.docCode)
        End Try
    End Sub

    <Fact>
    Public Sub WealthGrowsByDebitWhileDebtsAndPartnersGrowByCredit()
        Dim dt As New DataTable
        dt.Columns.Add("AccountID", GetType(Integer))
        dt.Columns.Add("Level0ID", GetType(Integer))
        dt.Columns.Add("Title", GetType(String))
        dt.Columns.Add("AmountIn", GetType(Decimal))
        dt.Columns.Add("AmountOut", GetType(Decimal))
        dt.Rows.Add(68, 1, "receivables", 500D, 200D)
        dt.Rows.Add(-100, 1, "other wealth", 100D, 0D)
        dt.Rows.Add(90, 2, "payables", 50D, 250D)
        dt.Rows.Add(7, 3, "partner", 0D, 150D)
        dt.Rows.Add(8, 4, "other", 999D, 0D)
        Dim Wealth, Debts, Partners As Decimal
        Dim Result As DataTable = OpeningBalanceCls.ConfigDataTable(dt, Wealth, Debts, Partners)
        Assert.Same(dt, Result)
        Assert.Equal(400D, Wealth)
        Assert.Equal(200D, Debts)
        Assert.Equal(150D, Partners)
        ' The totalling rows are titled by the program; the others keep their own titles.
        Assert.NotEqual("receivables", CStr(dt.Rows(0)("Title")))
        Assert.NotEqual("other wealth", CStr(dt.Rows(1)("Title")))
        Assert.Equal("partner", CStr(dt.Rows(3)("Title")))
    End Sub

    ''' <summary>
    ''' An opening balance list unlocks its voucher before saving it (DocumentCls.SetLock): a voucher
    ''' not yet saved (code 0) must leave the other vouchers' locks as they are.
    ''' </summary>
    <Fact>
    Public Sub UnsavedVoucherUnlocksNoOtherVoucher()
        Dim Code As Integer
        Using Cmd As New CustomCommand("insert into DocTbl (DocDate, Comment, Lock) values (@DocDate, @Comment, @Lock) returning SysCode", Nothing, CommandType.Text)
            Cmd.Parameters("DocDate", "1405/01/02", "Comment", "locked voucher", "Lock", True)
            Code = CInt(Cmd.ExecuteScalar())
        End Using
        Try
            Call New DocumentCls().SetLock(False)
            Using Cmd As New CustomCommand("select Lock from DocTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Assert.True(CBool(Cmd.ExecuteScalar()))
            End Using
        Finally
            Using Cmd As New CustomCommand("delete from DocTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Cmd.Execute()
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' The goods list of the opening balance (GoodsListDocOB): a good with serial numbers is offered
    ''' its first unit only, so with the second unit as the default a row of it still gets the first
    ''' unit at rate 1.
    ''' </summary>
    <Fact>
    Public Sub SerialGoodRowGetsItsFirstUnitWhenTheSecondIsTheDefault()
        AccountingTests.StartAccounting()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        ' The list's print report takes its title from the main window.
        If AppVar.MainMIDIForm Is Nothing Then AppVar.MainMIDIForm = New MainForm
        Dim Title As String = Guid.NewGuid().ToString("N")
        Dim Good As New GoodCls With {.Title = Title, .FstUnit = "pc", .SecUnit = "box", .UnitRate = 12, .SerialNo = True, .Code = "S" & Title.Substring(0, 8), .IgnorIfDuplicate = True}
        Good.Create()
        Dim SndUnitDefault As Boolean = ProgramSetting.Invoice.SndUnitDefault
        ProgramSetting.Invoice.SndUnitDefault = True
        Try
            Using Window As New System.Windows.Forms.Form, List As New GoodsListDocOB
                Window.Controls.Add(List)
                Window.Show()
                List.SetData(0, "", OpeningBalanceCls.GetPartners(), LeadAccountsCls.MoeinAccountsListByLevel0(3))
                ' The list's controls are Friend to the program.
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GetType(GoodsListDocOB).GetProperty("MainGridView", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(List)
                View.FocusedRowHandle = 0
                View.SetRowCellValue(0, "GoodSysCode", Good.SysCode)
                Dim Row As DataRow = View.GetDataRow(0)
                Assert.Equal("pc", Row("Unit"))
                Assert.Equal(1.0, CDbl(Row("UnitRate")))
            End Using
        Finally
            ProgramSetting.Invoice.SndUnitDefault = SndUnitDefault
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The other wealth list (OtherWelthListDocOB) unlocks its opening voucher only around the save:
    ''' a save the document refuses (here its date is outside the year) leaves the voucher locked.
    ''' </summary>
    <Fact>
    Public Sub RefusedSaveOfOtherWealthLeavesItsVoucherLocked()
        Dim Code As Integer
        Using Cmd As New CustomCommand("insert into DocTbl (DocDate, Comment, Lock) values (@DocDate, @Comment, @Lock) returning SysCode", Nothing, CommandType.Text)
            Cmd.Parameters("DocDate", "1300/01/01", "Comment", "opening voucher", "Lock", True)
            Code = CInt(Cmd.ExecuteScalar())
        End Using
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        Dim FreeDocs = LockCls.FreeDocNo
        ' The refusal is shown in a message box: closed, so that the test goes on.
        Dim CloseBoxes As New Threading.Timer(Sub()
                                                  For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                      Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                  Next
                                              End Sub, Nothing, 2000, 1000)
        Try
            Using List As New OtherWelthListDocOB
                Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                GetType(OtherWelthListDocOB).GetField("Document", Flags).SetValue(List, New DocumentCls With {.DocCode = Code, .DocDate = "1300/01/01"})
                Assert.False(CBool(GetType(OtherWelthListDocOB).GetMethod("SaveDocument", Flags).Invoke(List, Nothing)))
            End Using
            Using Cmd As New CustomCommand("select Lock from DocTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Assert.True(CBool(Cmd.ExecuteScalar()))
            End Using
        Finally
            CloseBoxes.Dispose()
            LockCls.FreeDocNo = FreeDocs
            Using Cmd As New CustomCommand("delete from DocTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Cmd.Execute()
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' The opening balance's received cheques (CheckInLictDocOB): after a save, one cheque row is
    ''' deleted and another gets a wrong date; the next save stops with its message and the list
    ''' goes on, its partners' shares worked out from the cheques left.
    ''' </summary>
    <Fact>
    Public Sub ChequeListGoesOnAfterASaveStoppedByAWrongDate()
        AccountingTests.StartAccounting()
        ' The demo lock and the settings a window reads (the grid's font), as at log-in.
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim WasMiladi As Boolean = LocalSets.MYDate.MiladiDate
        LocalSets.MYDate.MiladiDate = False
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The stopped save shows its error in a message box: closed, so that the test goes on.
        Dim CloseBoxes As New Threading.Timer(Sub()
                                                  For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                      Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                  Next
                                              End Sub, Nothing, 3000, 1000)
        Try
            Using List As New CheckInLictDocOB
                List.SetData(AccountingTests.NewProject(), "project", AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0),
                             OpeningBalanceCls.GetPartners(), LeadAccountsCls.MoeinAccountsListByLevel0(3))
                Dim Cheques As DataTable = CType(GetType(CheckInLictDocOB).GetField("CheckTable", Flags).GetValue(List), DataTable)
                Dim Kept As DataRow = Cheques.NewRow()
                Kept("CheckDate") = AppVar.StartYearDate : Kept("CheckSerial") = "1" : Kept("Ammount") = 300D
                Cheques.Rows.Add(Kept)
                ' As a save leaves it (CheckTableValues accepts the rows).
                Cheques.AcceptChanges()
                Kept.Delete()
                Dim Wrong As DataRow = Cheques.NewRow()
                Wrong("CheckDate") = "1403/13/40" : Wrong("CheckSerial") = "2" : Wrong("Ammount") = 200D
                Cheques.Rows.Add(Wrong)
                GetType(CheckInLictDocOB).GetMethod("btnSave_Click", Flags).Invoke(List, {Nothing, EventArgs.Empty})
                Assert.Equal(DataRowState.Deleted, Kept.RowState)
            End Using
        Finally
            CloseBoxes.Dispose()
            LocalSets.MYDate.MiladiDate = WasMiladi
        End Try
    End Sub

    ''' <summary>
    ''' The goods list of the opening balance (GoodsListDocOB): the discount percent column edits as
    ''' a percent, not with the currency mask of the amount columns after it in the layout.
    ''' </summary>
    <Fact>
    Public Sub DiscountPercentOfTheGoodsListDoesNotEditAsCurrency()
        AccountingTests.StartAccounting()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        If AppVar.MainMIDIForm Is Nothing Then AppVar.MainMIDIForm = New MainForm
        Using Window As New System.Windows.Forms.Form, List As New GoodsListDocOB
            Window.Controls.Add(List)
            Window.Show()
            List.SetData(0, "", OpeningBalanceCls.GetPartners(), LeadAccountsCls.MoeinAccountsListByLevel0(3))
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GetType(GoodsListDocOB).GetProperty("MainGridView", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(List)
            Assert.NotEqual("c", CType(View.Columns("DiscountPercent").ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask)
        End Using
    End Sub
End Class
