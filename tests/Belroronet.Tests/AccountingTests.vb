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

    ''' <summary>
    ''' What the program's start sets before any voucher job: its user, today, its default accounts
    ''' (made by /firsttime where missing), their settings and the fiscal year.
    ''' </summary>
    Friend Shared Sub StartAccounting()
        AppVar.CurrentUser = UsermanagerCls.Users.SystemStartUpUser
        AppVar.SetDateVars()
        ' The lock's date is the program's today (no key here: the demo lock's, now).
        Dim Lock As New LockCls With {.LockDate = Date.Now}
        DataBaseSetting.CreateAccounts()
        AppVar.SetAccounts()
        AppVar.GetFinancialYearInfo()
    End Sub

    Friend Shared Function NewProject() As Integer
        Using Cmd As New CustomCommand("insert into ProjectTbl (Title) values (@Title) returning ID", Nothing, CommandType.Text)
            Cmd.Parameters("Title", "project " & Guid.NewGuid().ToString("N"))
            Return CInt(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' A voucher header of the current year (the year closing's own way of writing one).
    ''' </summary>
    Friend Shared Function NewDoc(ByVal ProjectId As Integer, Optional ByVal TypeId As Integer = 2, Optional ByVal OpeningMoeinCode As Integer = 0) As Integer
        Dim Doc As New CreateDocCls(New List(Of AccountRemain), AppVar.YearId, ProjectId, "", TypeId, AppVar.YearName, "test voucher", "", OpeningMoeinCode, 0, AppVar.StartYearDate)
        Doc.CreateDocHeader(Nothing)
        Return Doc.docCode
    End Function

    Friend Shared Function Row(ByVal R As DocRowCls, ByVal DocCode As Integer, ByVal Amount As Decimal, Optional ByVal MoeinCode As Integer = 0) As DocRowCls
        R.DocCode = DocCode
        R.Amount = Amount
        R.MoeinAccountCode = MoeinCode
        R.Create(Nothing)
        Return R
    End Function

    Friend Shared Function Fill(ByVal Procedure As String, ByVal ParamArray Pairs As Object()) As DataTable
        Using Cmd As New CustomCommand(Procedure, Nothing, CommandType.StoredProcedure)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.Fill()
        End Using
    End Function

    Friend Shared Sub DeleteDocs(ByVal ParamArray Codes As Integer())
        For Each Code In Codes
            Using Cmd As New CustomCommand("stpdeletedoc", Nothing, CommandType.StoredProcedure)
                Cmd.Parameters("DocCode", Code)
                Cmd.Execute()
            End Using
        Next
    End Sub

    Private Shared Function NewAccount(ByVal Code0 As AccountCls.CSTAcountCode0) As AccountCls
        Dim Acc As New AccountCls(Code0, "acc " & Guid.NewGuid().ToString("N"), True)
        Acc.Create()
        Return Acc
    End Function

    Friend Shared Function Has(ByVal Table As DataTable, ByVal Column As String, ByVal Value As Integer) As Boolean
        Return Table.Rows.Cast(Of DataRow)().Any(Function(r) Not IsDBNull(r(Column)) AndAlso CInt(r(Column)) = Value)
    End Function

    ''' <summary>
    ''' Receiving a cheque (DocSimpleCheckinForm's rows): the cheque is kept with its voucher row and
    ''' loads back in hand; spending it (CheckInOutDocRow) moves it to the payee and out of the
    ''' cheques that can be spent, and deleting that row brings it back.
    ''' </summary>
    <Fact>
    Public Sub ReceivedChequeIsKeptSpentAndBroughtBack()
        StartAccounting()
        Dim Person As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Dim Payee As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim DocIn As Integer = NewDoc(0), DocOut As Integer = NewDoc(0)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankName = "Mellat",
                                               .ACCNo = "A" & Serial, .Belongto = Person.AccountCode, .SayadiCode = "1234567890123456", .CheckComment = "first"}
            Row(Chk, DocIn, 5000D)
            Dim Loaded As New CheckInDocRow(Chk.DetailCode)
            Assert.Equal(Serial, Loaded.SerialNo)
            Assert.Equal("Mellat", Loaded.BankName)
            Assert.Equal(AppVar.StartYearDate, Loaded.CheckDate)
            Assert.Equal(Person.AccountCode, Loaded.Belongto)
            Assert.Equal(5000D, Loaded.AmountIn)
            Assert.Equal(CheckInDocRow.Status.Receive, Loaded.StatusID)
            Assert.True(Has(CheckInDocRow.CheckListForOut(), "DetailCode", Chk.DetailCode))

            Dim Spend As New CheckInOutDocRow(Loaded) With {.SeccondAccount = Payee.AccountCode}
            Row(Spend, DocOut, Loaded.Amount)
            Dim Spent As New CheckInDocRow(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.KharjCheck, Spent.StatusID)
            Assert.Equal(Payee.AccountCode, Spent.ToAccountSysCode)
            Assert.Equal(Spend.DetailCode, Spent.LinkedTo)
            Assert.False(Has(CheckInDocRow.CheckListForOut(), "DetailCode", Chk.DetailCode))
            ' A cheque already spent cannot be spent by a second row.
            Assert.ThrowsAny(Of Exception)(Sub() Row(New CheckInOutDocRow(Loaded) With {.SeccondAccount = Payee.AccountCode}, DocOut, Loaded.Amount))

            Spend.Remove(Nothing)
            Dim Back As New CheckInDocRow(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.Receive, Back.StatusID)
            Assert.True(Has(CheckInDocRow.CheckListForOut(), "DetailCode", Chk.DetailCode))
        Finally
            DeleteDocs(DocIn, DocOut)
            Person.Delete()
            Payee.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A negative amount is the other side's positive one: an edited cash sale's cash row
    ''' (DocTemplate.InvoiceToCash: credit side, then the voucher's remain) lands on the debit side
    ''' with the new total, and an early settlement's negative surcharge put in AmountIn
    ''' (DocPassGhestIn) is its discount on the debit side.
    ''' </summary>
    <Fact>
    Public Sub NegativeAmountLandsOnTheOtherSide()
        Dim Sale As New DocRowCls With {.AmountOut = 7000D}
        Dim Cash As New DocRowCls With {.AmountOut = 5500D}
        Dim D As New DocumentCls(Sale, Cash)
        Cash.Amount = Nothing
        Cash.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
        Cash.Amount = D.Remain
        Assert.Equal(7000D, Cash.AmountIn)
        Assert.Equal(0D, Cash.AmountOut)
        Assert.Equal(0D, D.Remain)

        Dim Discount As New DocRowCls With {.AmountIn = -580D}
        Assert.Equal(580D, Discount.AmountIn)
        Assert.Equal(DocRowCls.AmountStatusEnum.AmountIn, Discount.AmountStatus)
    End Sub

    ''' <summary>
    ''' Settling instalments (DocPassGhestIn) with a surcharge and a bank payment whose currency
    ''' amounts were entered: the surcharge row takes the currency amounts of its own box, not the
    ''' bank payment's.
    ''' </summary>
    <Fact>
    Public Sub InstalmentSurchargeRowDoesNotTakeTheBankCurrencyAmounts()
        StartAccounting()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        Using Form As New DocPassGhestIn
            Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim Control = Function(Name As String) GetType(DocPassGhestIn).GetProperty(Name, Flags).GetValue(Form)
            GetType(DocPassGhestIn).GetMethod("MakeDatatable", Flags).Invoke(Form, Nothing)
            Form.Document = New DocumentCls
            CType(Control("BankAmountBox"), DevExpress.XtraEditors.TextEdit).EditValue = 1200D
            CType(Control("SurchargeAmounBox"), DevExpress.XtraEditors.TextEdit).EditValue = 200D
            Dim BankCurrency As Object = Control("CurrencyChangeBottonBankAmount")
            For Each Box In {"Cur1RepBox", "Cur2RepBox", "Cur3RepBox"}
                CType(GetType(CurrencyChangeBottonCtrl).GetProperty(Box, Flags).GetValue(BankCurrency), DevExpress.XtraBars.BarEditItem).EditValue = 12D
            Next
            GetType(DocPassGhestIn).GetMethod("SaveDocumentData", Flags).Invoke(Form, Nothing)

            Dim Surcharge As DocRowCls = Form.Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Benefit)
            Assert.Equal(200D, Surcharge.AmountOut)
            Assert.Equal({0D, 0D, 0D}, {Surcharge.Cur1Amount, Surcharge.Cur2Amount, Surcharge.Cur3Amount})
        End Using
    End Sub

    ''' <summary>
    ''' Undoing a cheque's spend (DocTemplate.CheckInOutFromPerson's return row): the cheque has no
    ''' link again and can be spent again, and the undone spend keeps its return, so its undo is not
    ''' offered twice.
    ''' </summary>
    <Fact>
    Public Sub ReturnedSpendCountsAsNoLink()
        StartAccounting()
        Dim Payee As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim DocIn As Integer = NewDoc(0), DocOut As Integer = NewDoc(0), DocBack As Integer = NewDoc(0)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankName = "Mellat", .ACCNo = "R" & Serial}
            Row(Chk, DocIn, 800D)
            Dim Spend As DocRowCls = Row(New CheckInOutDocRow(New CheckInDocRow(Chk.DetailCode)) With {.SeccondAccount = Payee.AccountCode}, DocOut, 800D)
            Dim Back As New CheckInOutBackDocRow(New CheckInDocRow(Chk.DetailCode)) With {.LinkFrom = Nothing, .LinkRtnFrom = Spend.DetailCode, .LinkRtnMain = Chk.DetailCode}
            Row(Back, DocBack, 800D)

            Assert.Equal(0, New CheckInDocRow(Chk.DetailCode).LinkedTo)
            Assert.NotEqual(0, New DocRowCls(Spend.DetailCode).LinkRtnTo)
            Dim Again As DocRowCls = Row(New CheckInOutDocRow(New CheckInDocRow(Chk.DetailCode)) With {.SeccondAccount = Payee.AccountCode}, DocOut, 800D)
            Assert.Equal(Again.DetailCode, New CheckInDocRow(Chk.DetailCode).LinkedTo)
        Finally
            DeleteDocs(DocBack, DocOut, DocIn)
            Payee.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Deleting that return row from its voucher leaves the cheque with the payee again, as the
    ''' spending row put it, not in hand.
    ''' </summary>
    <Fact>
    Public Sub DeletedReturnRowLeavesTheChequeWithThePayee()
        StartAccounting()
        Dim Payee As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim DocIn As Integer = NewDoc(0), DocOut As Integer = NewDoc(0), DocBack As Integer = NewDoc(0)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankName = "Mellat", .ACCNo = "D" & Serial}
            Row(Chk, DocIn, 600D)
            Dim Spend As DocRowCls = Row(New CheckInOutDocRow(New CheckInDocRow(Chk.DetailCode)) With {.SeccondAccount = Payee.AccountCode}, DocOut, 600D)
            Dim Back As New CheckInOutBackDocRow(New CheckInDocRow(Chk.DetailCode)) With {.SeccondAccount = Payee.AccountCode, .LinkRtnFrom = Spend.DetailCode, .LinkRtnMain = Chk.DetailCode}
            Row(Back, DocBack, 600D)
            Assert.Equal(CheckInDocRow.Status.ReturnKharjCheck, New CheckInDocRow(Chk.DetailCode).StatusID)

            Call New CheckInOutBackDocRow(Back.DetailCode).Remove(Nothing)
            Dim Cheque As New CheckInDocRow(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.KharjCheck, Cheque.StatusID)
            Assert.Equal(Payee.AccountCode, Cheque.ToAccountSysCode)
            Assert.Equal(Spend.DetailCode, Cheque.LastDocDetail)
            Assert.Equal(DocOut, Cheque.LastDocCode)
        Finally
            DeleteDocs(DocBack, DocOut, DocIn)
            Payee.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A received cheque put in a bank (CheckInDocRow.CheckInToBank, as the received-cheque list's
    ''' menu calls it) is in the bank with its clearing voucher and on that bank's deposit slip,
    ''' whose grid info prints the slip's rows; taken back it is in hand without that voucher; put
    ''' in again and cleared (DocTemplate.CheckInOutToBank) it is passed.
    ''' </summary>
    <Fact>
    Public Sub ReceivedChequeGoesToTheBankAndIsClearedOrTakenBack()
        StartAccounting()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        Dim Bank As New BankAccount With {.Title = "bank " & Guid.NewGuid().ToString("N"), .AccountNo = "1"}
        Bank.Create()
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim DocIn As Integer = NewDoc(0)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankName = "Melli", .ACCNo = "K" & Serial}
            Row(Chk, DocIn, 700D)
            CheckInDocRow.CheckInToBank(Chk.DetailCode, Bank.AccountCode, LocalSets.MYDate.ShamsiToMiladi(AppVar.StartYearDate), AppVar.StartYearDate)
            Dim InBank As New CheckInDocRow(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.InBank, InBank.StatusID)
            Assert.Equal(700D, New DocumentCls(InBank.BehesabDocCode).DocRows.Cast(Of DocRowCls)().Sum(Function(r) r.AmountIn))
            Assert.True(Has(Fill("STPGridList_CheckIn_behesabByDate", "BankCode", Bank.AccountCode, "Startdate", AppVar.StartYearDate, "Enddate", AppVar.StartYearDate), "DetailCode", Chk.DetailCode))
            Dim Slip = New GridInfosManager("CheckInForPrint", Nothing).DefaultGridInfo
            Assert.True(Slip.PrintOutPut)
            Assert.Equal("STPListCheckInForPrint", Slip.PrintStpName)

            CheckInDocRow.CheckInToTempBankUnPass(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.Receive, New CheckInDocRow(Chk.DetailCode).StatusID)
            Assert.Equal(0, Fill("STPGetDocumentHeader", "DocumentCode", InBank.BehesabDocCode).Rows.Count)

            CheckInDocRow.CheckInToBank(Chk.DetailCode, Bank.AccountCode, LocalSets.MYDate.ShamsiToMiladi(AppVar.StartYearDate), AppVar.StartYearDate)
            Dim Cleared As Integer = DocTemplate.CheckInOutToBank(Chk.DetailCode)
            Assert.Equal(CheckInDocRow.Status.Pass, New CheckInDocRow(Chk.DetailCode).StatusID)
            DeleteDocs(Cleared, New CheckInDocRow(Chk.DetailCode).BehesabDocCode)
        Finally
            DeleteDocs(DocIn)
            Bank.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The year closing window's defaults (CloseFiscalYearForm.LoadFormSetting): the new year starts
    ''' the day after the old one ends, though the close date is set to today, and closing stays
    ''' allowed; a close date the user types moves the new year's start with it.
    ''' </summary>
    <Fact>
    Public Sub YearClosingWindowStartsTheNewYearAfterTheOldOne()
        StartAccounting()
        Using Form As New CloseFiscalYearForm
            Dim Control = Function(Name As String) GetType(CloseFiscalYearForm).GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
            Form.Show()
            Form.LoadFormSetting()
            Dim NewStart As DateBoxPro = Control("NewYearStartDate"), CloseDate As DateBoxPro = Control("CloseEndDateBox")
            Assert.Equal(LocalSets.MYDate.MiladiToShamsi(AppVar.EndYearDateMiladi.AddDays(1)), NewStart.ShamsiDate)
            Assert.True(CType(Control("CloseFiscalYearBtn"), System.Windows.Forms.Control).Enabled)

            CloseDate.Text = AppVar.StartYearDate
            Call CloseDate.MiladiDate.ToString()
            Assert.Equal(AppVar.StartYearDate, NewStart.ShamsiDate)
            Assert.False(CType(Control("CloseFiscalYearBtn"), System.Windows.Forms.Control).Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The year closing window's new year runs one Shamsi year: after the seeded year 1405 it ends on
    ''' 1406/12/29, the day before 1407 starts, though that year holds a 29 February.
    ''' </summary>
    <Fact>
    Public Sub YearClosingWindowEndsTheNewYearTheDayBeforeTheNextOne()
        StartAccounting()
        Using Form As New CloseFiscalYearForm
            Dim Control = Function(Name As String) GetType(CloseFiscalYearForm).GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
            Form.Show()
            Form.LoadFormSetting()
            Dim NewStart As DateBoxPro = Control("NewYearStartDate"), NewEnd As DateBoxPro = Control("NewYearEndDate")
            Dim Persian As New Globalization.PersianCalendar
            Assert.Equal(Persian.GetYear(NewStart.MiladiDate), Persian.GetYear(NewEnd.MiladiDate))
            Assert.Equal(Persian.GetYear(NewStart.MiladiDate) + 1, Persian.GetYear(NewEnd.MiladiDate.AddDays(1)))
        End Using
    End Sub

    ''' <summary>
    ''' A loss of 1,000 with 40% kept in accumulated profit and loss (the percentage box, Enter): 400
    ''' is kept and the partner takes 600, and the closing entries add up to the loss.
    ''' </summary>
    <Fact>
    Public Sub YearClosingWindowSplitsALossAmongThePartners()
        StartAccounting()
        Using Form As New CloseFiscalYearForm
            Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim Control = Function(Name As String) GetType(CloseFiscalYearForm).GetProperty(Name, Flags).GetValue(Form)
            Form.Show()
            Form.LoadFormSetting()
            Dim Year As FiscalYearCls = GetType(CloseFiscalYearForm).GetField("fiscalYearObj", Flags).GetValue(Form)
            Year.BenefitAmount = -1000D
            GetType(CloseFiscalYearForm).GetField("benefit", Flags).SetValue(Form, -1000D)
            GetType(CloseFiscalYearForm).GetField("IsBenefit", Flags).SetValue(Form, 0D)
            Dim Partners As New DataTable
            Partners.Columns.Add("StockPer", GetType(Decimal)) : Partners.Columns.Add("Amount", GetType(Decimal)) : Partners.Columns.Add("AccountSysCode", GetType(Integer))
            Partners.Rows.Add(1D, 0D, AppVar.CashAccoutCode)
            GetType(CloseFiscalYearForm).GetField("partnerList", Flags).SetValue(Form, Partners)
            CType(Control("SaveBenefitPerBox"), DevExpress.XtraEditors.TextEdit).EditValue = 0.4D
            GetType(CloseFiscalYearForm).GetMethod("SaveBenefitPerBox_KeyUp", Flags).Invoke(Form, {Nothing, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)})

            Assert.Equal(400D, CDec(CType(Control("SaveBenefitAmountBox"), DevExpress.XtraEditors.TextEdit).EditValue))
            Assert.Equal(600D, CDec(Partners.Rows(0)("Amount")))
            Assert.Equal(1000D, Year.PartnerBenefitList.Sum(Function(x) x.remain))
        End Using
    End Sub

    ''' <summary>
    ''' The closing voucher (the year closing window's closing-voucher button) is dated at the end of
    ''' the year it closes, which that button puts in docDate, though the new year's dates are
    ''' already filled in.
    ''' </summary>
    <Fact>
    Public Sub ClosingVoucherIsDatedAtTheEndOfTheYearItCloses()
        StartAccounting()
        Dim Year As New FiscalYearCls("9999/99/99", AppVar.YearId, -1)
        Year.AccountRemainList = New List(Of AccountRemain)
        Year.newYearInfo = New FiscalYearInfoViewModel With {.Id = AppVar.YearId + 1, .Title = "next", .StartDateShamsi = LocalSets.MYDate.AddDayToShamsi(AppVar.EndYearDate, 1),
            .EndDateShamsi = LocalSets.MYDate.AddDayToShamsi(AppVar.EndYearDate, 365)}
        Year.docDate = AppVar.EndYearDate
        Using Cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)
            Cmd.BeginTrans()
            Try
                Dim Closing As New CreateEndDocument
                Closing.Execute(Year, Cmd)
                Using Read As New CustomCommand("select DocDate from DocTbl where SysCode = @C", Nothing, CommandType.Text, Cmd)
                    Read.Parameters("@C", Closing.createDoc.docCode)
                    Assert.Equal(AppVar.EndYearDate, CStr(Read.ExecuteScalar()))
                End Using
            Finally
                Cmd.RollBack()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The simple receipt form takes a voucher of cheques and one person row, which it finds as row
    ''' type 0; a plain row out of the cheque account settles a cheque only when it links to one
    ''' (the bank voucher's rows do not).
    ''' </summary>
    <Fact>
    Public Sub VoucherRowsAreTypedByAccountSideAndLink()
        StartAccounting()
        Dim Person As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Try
            Dim PersonRow As New DocRowCls(New AccountCls(Person.AccountCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}
            Assert.True(DocSimpleCheckinForm.CheckDoc(New DocumentCls(New CheckInDocRow With {.Belongto = Person.AccountCode}, PersonRow)))
            Dim CashRow As New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}
            Assert.False(DocSimpleCheckinForm.CheckDoc(New DocumentCls(New CheckInDocRow With {.Belongto = Person.AccountCode}, CashRow)))

            Dim Plain As New DocRowCls(New AccountCls(AppVar.CheckInAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}
            Assert.Equal(DocRowCls.DocRowTypeCst.Other, Plain.Type)
            Plain.LinkFrom = 1
            Assert.Equal(DocRowCls.DocRowTypeCst.CheckInOut, Plain.Type)
        Finally
            Person.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The simple cheque-issue form shows one bank for all the cheques of a voucher and saves them
    ''' all on it (DocSimpleCheckOUTForm.CheckDoc): a voucher of cheques on two banks is left to the
    ''' full voucher form, also when a cheque with no bank lies between them.
    ''' </summary>
    <Fact>
    Public Sub ChequesOnTwoBanksAreNotTakenByTheSimpleIssueForm()
        StartAccounting()
        Assert.True(DocSimpleCheckOUTForm.CheckDoc(IssuedCheques(5, 0, 5)))
        Assert.False(DocSimpleCheckOUTForm.CheckDoc(IssuedCheques(5, 7)))
        Assert.False(DocSimpleCheckOUTForm.CheckDoc(IssuedCheques(5, 0, 7)))
    End Sub

    Private Shared Function IssuedCheques(ByVal ParamArray Banks As Integer()) As DocumentCls
        Dim Rows As New List(Of DocRowCls)
        For Each Bank In Banks
            Rows.Add(New CheckOUTDocRow With {.BankCode = Bank})
        Next
        Rows.Add(New DocRowCls(New AccountCls(AccountCls.CSTAcountCode0.Person, "", False)))
        Return New DocumentCls(Rows.ToArray())
    End Function

    ''' <summary>
    ''' Closing the year (FiscalYearCls): a project's open received cheque is carried with its
    ''' details, and its accounts' balances net to zero with the income and expense ones marked to
    ''' close; a cheque spent by the closing date is not carried.
    ''' </summary>
    <Fact>
    Public Sub YearClosingCarriesOpenChequesAndBalances()
        StartAccounting()
        Dim Project As Integer = NewProject()
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim Doc As Integer = NewDoc(Project), DocOut As Integer = NewDoc(Project)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankName = "Melli", .ACCNo = "B" & Serial}
            Row(Chk, Doc, 900D, AppVar.CheckInMoeinCode)
            Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}, Doc, 900D, AppVar.CashMoeinCode)
            Dim Open As DataRow = FiscalYearCls.GetCheckInNotPass(AppVar.EndYearDate, Project).Select("SerialNo = " & Serial).Single()
            Assert.Equal(900D, CDec(Open("AmmountIN")))
            Assert.Equal("Melli", CStr(Open("BankName")))
            Assert.Equal(AppVar.CheckInMoeinCode, CInt(Open("AccountId")))

            Dim Remain As DataTable = FiscalYearCls.GetAccountRemain(AppVar.EndYearDate, AppVar.YearId, Project)
            Assert.Equal(0D, Remain.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r("Remain"))))
            Dim Cash As DataRow = Remain.Select("AccountSysCode = " & AppVar.CashAccoutCode).Single()
            Assert.Equal(-900D, CDec(Cash("Remain")))
            Assert.False(CBool(Cash("IsMoeinAccountTemp")))

            Row(New CheckInOutDocRow(New CheckInDocRow(Chk.DetailCode)) With {.SeccondAccount = AppVar.CashAccoutCode}, DocOut, 900D, AppVar.CheckInMoeinCode)
            Assert.Empty(FiscalYearCls.GetCheckInNotPass(AppVar.EndYearDate, Project).Select("SerialNo = " & Serial))
        Finally
            DeleteDocs(Doc, DocOut)
        End Try
    End Sub

    ''' <summary>
    ''' Paying a cheque (DocSimpleCheckOUTForm): the issued cheque loads back with its bank and is due
    ''' in the reminders until a row clears it (CheckOutOutDocRow).
    ''' </summary>
    <Fact>
    Public Sub IssuedChequeIsDueUntilCleared()
        StartAccounting()
        Dim Bank As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Bank)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim DocPay As Integer = NewDoc(0), DocClear As Integer = NewDoc(0)
        Try
            Dim Chk As New CheckOUTDocRow With {.SerialNo = Serial, .CheckDate = AppVar.StartYearDate, .BankCode = Bank.AccountCode, .CheckComment = "rent"}
            Row(Chk, DocPay, 7000D)
            Dim Loaded As New CheckOUTDocRow(Chk.DetailCode)
            Assert.Equal(Serial, Loaded.SerialNo)
            Assert.Equal(Bank.AccountCode, Loaded.BankCode)
            Assert.Equal(7000D, Loaded.AmountOut)
            Assert.True(Has(Fill("STPList_CheckOutForScadule", "today", AppVar.EndYearDate), "DetailCode", Chk.DetailCode))
            ' Not yet due on the day before its date.
            Assert.False(Has(Fill("STPList_CheckOutForScadule", "today", "0000/00/00"), "DetailCode", Chk.DetailCode))

            Row(New CheckOutOutDocRow(Loaded) With {.SeccondAccount = Bank.AccountCode}, DocClear, Loaded.Amount)
            Assert.False(Has(Fill("STPList_CheckOutForScadule", "today", AppVar.EndYearDate), "DetailCode", Chk.DetailCode))
        Finally
            DeleteDocs(DocPay, DocClear)
            Bank.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Installments (AddGhest, DocPassGhestIn): an installment loads back, is offered for settling
    ''' and is due; once a row settles it, it is neither.
    ''' </summary>
    <Fact>
    Public Sub InstallmentIsOfferedUntilSettled()
        StartAccounting()
        Dim Person As AccountCls = NewAccount(AccountCls.CSTAcountCode0.Person)
        Dim DocGhest As Integer = NewDoc(0), DocPass As Integer = NewDoc(0)
        Try
            Dim Ghest As New GhestInDocRow With {.SerialNo = 3, .GhestDate = AppVar.StartYearDate, .Belongto = Person.AccountCode, .BenefitPer = 2.5D, .GhestComment = "third"}
            Row(Ghest, DocGhest, 3000D)
            Dim Loaded As New GhestInDocRow(Ghest.DetailCode)
            Assert.Equal(3, Loaded.SerialNo)
            Assert.Equal(AppVar.StartYearDate, Loaded.GhestDate)
            Assert.Equal(2.5D, Loaded.BenefitPer)
            Assert.True(Has(GhestInDocRow.GhestListForOut(), "DetailCode", Ghest.DetailCode))
            Assert.True(Has(Fill("STPList_GhestInForScadule", "today", AppVar.EndYearDate), "DetailCode", Ghest.DetailCode))

            Row(New GhestInOutDocRow(Loaded) With {.SeccondAccount = AppVar.CashAccoutCode}, DocPass, Loaded.Amount)
            Assert.False(Has(GhestInDocRow.GhestListForOut(), "DetailCode", Ghest.DetailCode))
            Assert.True(Has(GhestInDocRow.GhestListForOut(Ghest.DetailCode, True), "DetailCode", Ghest.DetailCode))
            Assert.False(Has(Fill("STPList_GhestInForScadule", "today", AppVar.EndYearDate), "DetailCode", Ghest.DetailCode))
        Finally
            DeleteDocs(DocGhest, DocPass)
            Person.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Locking (LockDocumentForm) and merging (CombineDocumentForm): a locked voucher is left out of
    ''' those a merge takes; the merge moves the others' rows into the target and deletes them.
    ''' </summary>
    <Fact>
    Public Sub LockedVouchersStayOutOfAMerge()
        StartAccounting()
        Dim Project As Integer = NewProject()
        Dim Locked As Integer = NewDoc(Project), Target As Integer = NewDoc(Project), Merged As Integer = NewDoc(Project)
        Try
            For Each Code In {Locked, Target, Merged}
                Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)), Code, 100D)
                Row(New DocRowCls(New AccountCls(AppVar.CheckInAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}, Code, 100D)
            Next
            DocumentCls.SetDocLock(True, , , Locked, Locked)
            Dim Free As DataTable = DocumentCls.DocsCountList(Locked, Merged, "", "", True)
            Assert.Equal({Target, Merged}, Free.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("SysCode"))).ToArray())
            Assert.Equal(3, DocumentCls.DocsCountList(Locked, Merged, "", "", False).Rows.Count)

            Fill("STPCombineDocRow", "DocCode", Target, "FromDate", "", "ToDate", "", "FromCode", Locked, "ToCode", Merged)
            Assert.Equal(4, Fill("STPGetDocDetailList", "DocCode", Target).Rows.Count)
            Assert.Equal(2, Fill("STPGetDocDetailList", "DocCode", Locked).Rows.Count)
            Assert.Empty(Fill("STPGetDocumentHeader", "DocumentCode", Merged).Rows)

            DocumentCls.SetDocLock(False, , , Locked, Locked)
            Assert.Equal(2, DocumentCls.DocsCountList(Locked, Merged, "", "", True).Rows.Count)
        Finally
            DeleteDocs(Locked, Target, Merged)
        End Try
    End Sub

    ''' <summary>
    ''' The trial balance (TrialBalanceFrm): a project's rows add up on their moein and its main
    ''' account, opening vouchers apart from the turnover, with the balance on its side.
    ''' </summary>
    <Fact>
    Public Sub TrialBalanceSumsAMoeinAndItsMainAccount()
        StartAccounting()
        Dim Project As Integer = NewProject()
        Dim Opening As Integer = NewDoc(Project, 1), Doc As Integer = NewDoc(Project)
        Try
            Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)), Opening, 1000D, AppVar.CashMoeinCode)
            Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)), Doc, 400D, AppVar.CashMoeinCode)
            Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut}, Doc, 100D, AppVar.CashMoeinCode)
            Dim Tb As DataTable = Fill("STPTreeList_TrialBalance", "@StartDate", "", "@EndDate", "", "@ProjecID", Project, "@__YearId", AppVar.YearId)
            Dim Moein As DataRow = Tb.Select("Type = 2 AND AccountId = " & AppVar.CashMoeinCode).Single()
            Assert.Equal(1000D, CDec(Moein("FirsDebtor")))
            Assert.Equal(400D, CDec(Moein("TurnoverDebtor")))
            Assert.Equal(100D, CDec(Moein("TurnoverCreditor")))
            Assert.Equal(1300D, CDec(Moein("BalanceDebtor")))
            Assert.Equal(0D, CDec(Moein("BalanceCreditor")))
            Dim Main As DataRow = Tb.Select("Type = 1 AND AccountId = " & CInt(Moein("ParentAccountRef"))).Single()
            Assert.Equal(1300D, CDec(Main("BalanceDebtor")))
            Assert.Single(Tb.Select("Type = 3 AND ParentAccountRef = " & AppVar.CashMoeinCode))
        Finally
            DeleteDocs(Opening, Doc)
        End Try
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

    ''' <summary>
    ''' Closing the year with every project (-1, as CloseFiscalYearForm asks): a voucher's balances
    ''' and a final receipt slip's stock (IsTemp = 0 in the given SQL) are counted, and the stock
    ''' carried over (CreateInventoryFiscalYear) is a slip of the new year.
    ''' </summary>
    <Fact>
    Public Sub YearClosingOfEveryProjectCountsBalancesAndCarriesStockIntoTheNewYear()
        StartAccounting()
        Dim Doc As Integer = NewDoc(0)
        Dim Good As Integer
        Using Cmd As New CustomCommand("insert into StockTbl (Title, Code, FstUnit) values (@T, @C, 'pc') returning GoodSysCode", Nothing, CommandType.Text)
            Dim Tag As String = Guid.NewGuid().ToString("N")
            Cmd.Parameters("@T", "good " & Tag, "@C", Tag.Substring(0, 12))
            Good = CInt(Cmd.ExecuteScalar())
        End Using
        Dim Slip As New InventoryCls(InventoryCls.InventoryTypeCST.TransferIn)
        Dim R As DataRow = Slip.InventoryBody.NewRow
        R("GoodSysCode") = Good : R("Comment") = "" : R("Quantity") = 5 : R("Unit") = "pc" : R("UnitRate") = 1 : R("WareHouse") = 1 : R("RowNo") = 1
        Slip.InventoryBody.Rows.Add(R)
        Slip.Save()
        Try
            Row(New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, True)) With {.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn}, Doc, 700D, AppVar.CashMoeinCode)
            Dim Cash As DataRow = FiscalYearCls.GetAccountRemain(AppVar.EndYearDate, AppVar.YearId, -1).Select("AccountSysCode = " & AppVar.CashAccoutCode).Single()
            Assert.Equal(CDec(FiscalYearCls.GetAccountRemain(AppVar.EndYearDate, AppVar.YearId, 0).Select("AccountSysCode = " & AppVar.CashAccoutCode).Single()("Remain")), CDec(Cash("Remain")))

            Dim Stock As DataRow = FiscalYearCls.GetGoodInventoryRemainByDate("9999/99/99", AppVar.YearId, -1).Select("GoodSysCode = " & Good).Single()
            Assert.Equal(5D, CDec(Stock("Remain")))

            Dim Year As New FiscalYearCls("9999/99/99", AppVar.YearId, -1)
            Year.newYearInfo = New FiscalYearInfoViewModel With {.Id = 900 + AppVar.YearId, .Title = "next", .StartDateShamsi = AppVar.EndYearDate, .EndDateShamsi = AppVar.EndYearDate,
                .StartDateMiladi = AppVar.EndYearDateMiladi, .EndDateMiladi = AppVar.EndYearDateMiladi, .Active = False}
            Year.GoodDetailInventoryRemainList = New List(Of GoodDetailInventoryRemain) From {New GoodDetailInventoryRemain With {.goodSysCode = Good, .remain = 5, .wareHouse = 1, .serialNo = "", .dateExpire = ""}}
            Using Cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)
                Cmd.BeginTrans()
                Try
                    Call New CreateNewFiscalYear().insert(Year.newYearInfo, Cmd)
                    Dim Carry As New CreateInventoryFiscalYear
                    Carry.Execute(Year, Cmd)
                    Using Read As New CustomCommand("select Fk_YearId from InventoryTBL where InventorySerial = @S", Nothing, CommandType.Text, Cmd)
                        Read.Parameters("@S", Carry.inventoryIn.InventorySerial)
                        Assert.Equal(Year.newYearInfo.Id, CInt(Read.ExecuteScalar()))
                    End Using
                Finally
                    Cmd.RollBack()
                End Try
            End Using
        Finally
            DeleteDocs(Doc)
        End Try
    End Sub

    ''' <summary>
    ''' A sub-account added in its group's list (SubAccountsFrm through AutoUpdateTable) with the
    ''' debtor-only flag left empty is saved.
    ''' </summary>
    <Fact>
    Public Sub SubAccountWithEmptyFlagIsSaved()
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        Dim AU As New AutoUpdateTable
        AU.SelectCMd = AU.MakeCommand("[STPListDownAccount]", New SqlClient.SqlParameter("@Code0", 15))
        AU.ContinueWithError = True
        AU.AutoUpdate = True
        Dim DT As DataTable = AU.FilledDT()
        AU.SetDatatable(DT)
        Dim Title As String = "sub " & Guid.NewGuid().ToString("N")
        Dim R As DataRow = DT.NewRow()
        R("FK_AccountSysCode0") = 15 : R("Title") = Title : R("CreditLimit") = 0 : R("SecurLevel") = 0
        DT.Rows.Add(R)
        AU.Save()
        Assert.False(DT.HasErrors, String.Join(" ", DT.GetErrors().Select(Function(E) E.RowError)))
        Using Cmd As New CustomCommand("delete from CodeMNGDWNTbl where Title = @Title returning AccountSysCode", Nothing, CommandType.Text)
            Cmd.Parameters("Title", Title)
            Assert.NotNull(Cmd.ExecuteScalar())
        End Using
    End Sub

    ''' <summary>
    ''' Settings (program title and tax, fonts, reminders): a value saved for all users is read
    ''' back as the user's own in the same run and after a new start, and a read before any save
    ''' leaves no row of its own to hide it; UserSetting reads the user's own value.
    ''' </summary>
    <Fact>
    Public Sub SettingsAreReadBackUnderTheStoreTheyAreSavedIn()
        Dim Key As String = "Program.T" & Guid.NewGuid().ToString("N")
        Dim Own As String = "Style.T" & Guid.NewGuid().ToString("N")
        MySetting.R_CurrentUserID = 7
        Try
            Assert.Equal("none", MySetting.SqlGetSetting(Key, "none", MySetting.SettingType.User, "Old" & Key))
            MySetting.SqlSaveSetting(Key, "Title A", MySetting.SettingType.Combine)
            Assert.Equal("Title A", MySetting.SqlGetSetting(Key, "", MySetting.SettingType.User, "Old" & Key))
            CacheSetting.Clear()
            Assert.Equal("Title A", MySetting.SqlGetSetting(Key, "", MySetting.SettingType.User, "Old" & Key))
            MySetting.SqlSaveSetting(Own, "mine", MySetting.SettingType.User)
            CacheSetting.Clear()
            Assert.Equal("mine", MySetting.SqlGetSetting(Own, "", MySetting.SettingType.UserSetting))
            Assert.Equal("", MySetting.SqlGetSetting(Own, "", MySetting.SettingType.Program))
        Finally
            MySetting.SqlDeleteSetting(Key, MySetting.SettingType.Program)
            MySetting.SqlDeleteSetting(Own, MySetting.SettingType.User)
            MySetting.R_CurrentUserID = 0
        End Try
    End Sub

    ''' <summary>
    ''' In Miladi mode an account list opened without a start date (RooznamehListForm, as the bank,
    ''' person and cost lists open it) asks its procedure with no date instead of failing to load.
    ''' </summary>
    <Fact>
    Public Sub MiladiListWithoutAStartDateAsksWithNoDate()
        Dim Miladi As Boolean = LocalSets.MYDate.MiladiDate
        LocalSets.MYDate.MiladiDate = True
        Try
            Using F As New RooznamehListForm, Cmd As New CustomCommand("", Nothing, CommandType.Text)
                GetType(RooznamehListForm).GetMethod("GridLayoutManagerCTRL1_DataSourceChange", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(F, {Cmd, False})
                Assert.Equal("", Cmd.Parameter("@FromDate"))
            End Using
        Finally
            LocalSets.MYDate.MiladiDate = Miladi
        End Try
    End Sub
End Class
