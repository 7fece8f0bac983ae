Imports Belroro.net
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Tax invoices (Moadian): the rules that decide which selected invoices may be prepared for the
''' tax authority, run through the program's rule engine as TaxInvoiceService does; the tax
''' settings; and preparing, sending and inquiring tax invoices through TaxInvoiceService, against
''' the SQL Server stand-in and the tax authority stand-in (stubs/TaxAuthority, on the port
''' TAXAUTHORITY_PORT names, 8094 by default) that the first tax setting points at.
''' </summary>
Public Class TaxTests

    ''' <summary>
    ''' Builds a fresh engine for each check with five rules, for duplicates, invoices from sale,
    ''' cancellations, corrections and returns, so nothing is carried from one check to the next.
    ''' </summary>
    Private Shared Function Engine() As TaxInvoiceRuleEngine
        Return New TaxInvoiceRuleEngine(New ITaxInvoiceRule() {New DuplicateRule, New FromSaleRule, New CancellationRule, New CorreciveRule, New ReturnInvoiceRule})
    End Function

    ''' <summary>
    ''' A one-row table with only a serial and an invoice type column; the row stays attached to its
    ''' table, so RowError and HasErrors work on it.
    ''' </summary>
    Private Shared Function InvoiceRow(serialNo As Integer, type As Integer) As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("InvoiceSerialNo", GetType(Integer))
        dt.Columns.Add("Type", GetType(Integer))
        Return dt.Rows.Add(serialNo, type)
    End Function

    ''' <summary>
    ''' In the checks, the first list holds the invoices being prepared and the second the ones
    ''' already stored, each with the serial, issue id and status the rules compare.
    ''' </summary>
    Private Shared Function Invoice(serialNo As Integer, issueId As Integer, status As Integer) As TaxInvoiceModel
        Return New TaxInvoiceModel With {.InvoiceSerialNo = serialNo, .InvoiceIssueId = issueId, .InvoiceStatus = status}
    End Function

    ''' <summary>Number of messages the engine put on the row, each written as &lt;message&gt;.</summary>
    Private Shared Function ErrorCount(dr As DataRow) As Integer
        ' Counting opening brackets is exact only while no message text holds a '<' of its own; an
        ' empty RowError counts 0.
        Return dr.RowError.Count(Function(c) c = "<"c)
    End Function

    <Fact>
    Public Sub OriginalSaleInvoicePassesOnceAndIsThenADuplicate()
        ' Serial 100 of type 1, prepared as issue 1 (an original) with nothing stored yet, so no
        ' rule has anything to object to.
        Dim dr = InvoiceRow(100, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(100, 1, 1)}
        Engine().CheckInvoiceRules(dr, 1, newOnes, New List(Of TaxInvoiceModel))
        Assert.False(dr.HasErrors)

        ' The same original already stored with status 4, the value an accepted inquiry leaves in
        ' the tests below, makes the duplicate rule write its one message.
        Engine().CheckInvoiceRules(dr, 1, newOnes, New List(Of TaxInvoiceModel) From {Invoice(100, 1, 4)})
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub InvoiceFromSaleIsOnlyAcceptedAsAReturn()
        ' A type 3 row prepared as an original (issue 1) is refused with one message.
        Dim dr = InvoiceRow(101, 3)
        Engine().CheckInvoiceRules(dr, 1, New List(Of TaxInvoiceModel) From {Invoice(101, 1, 1)}, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))

        ' Issue 4 (return) takes the invoice from sale, but every return row gets its warning.
        Engine().CheckInvoiceRules(dr, 4, New List(Of TaxInvoiceModel) From {Invoice(101, 4, 1)}, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub CancellationNeedsEveryEarlierInvoiceConfirmed()
        ' Cancelling (issue 3) passes when the only stored invoice, the original, has status 4.
        Dim dr = InvoiceRow(102, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(102, 3, 1)}
        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel) From {Invoice(102, 1, 4)})
        Assert.False(dr.HasErrors)

        ' A stored correction (issue 2) still at status 2, the value a send leaves, is enough to
        ' block the cancellation.
        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel) From {Invoice(102, 1, 4), Invoice(102, 2, 2)})
        Assert.Equal(1, ErrorCount(dr))

        ' With nothing stored there is no confirmed invoice to cancel; the row still counts one
        ' message, so each check replaces what the previous one wrote on the row rather than
        ' adding to it.
        Engine().CheckInvoiceRules(dr, 3, newOnes, New List(Of TaxInvoiceModel))
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    <Fact>
    Public Sub CorrectionNeedsAConfirmedOriginal()
        ' A correction (issue 2) of serial 103 passes when the stored original and an earlier
        ' correction are both at status 4.
        Dim dr = InvoiceRow(103, 1)
        Dim newOnes = New List(Of TaxInvoiceModel) From {Invoice(103, 2, 1)}
        Engine().CheckInvoiceRules(dr, 2, newOnes, New List(Of TaxInvoiceModel) From {Invoice(103, 1, 4), Invoice(103, 2, 4)})
        Assert.False(dr.HasErrors)

        ' An original at status 3, the value a rejected inquiry leaves, is not confirmed, so the
        ' correction is refused.
        Engine().CheckInvoiceRules(dr, 2, newOnes, New List(Of TaxInvoiceModel) From {Invoice(103, 1, 3)})
        Assert.Equal(1, ErrorCount(dr))
    End Sub

    Public Sub New()
        ' The Sql and Proc helpers build their commands with Nothing as connection, so they run on
        ' this default connection, which must be set before any test body runs.
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
    End Sub

    ''' <summary>
    ''' Written into tax setting 1 both when the row is created and on every update, so the setting
    ''' keeps this memory id whatever an earlier run left.
    ''' </summary>
    Private Const MemoryId As String = "A11T9Z"

    Private Shared Function Sql(text As String, ParamArray values() As Object) As Object
        Using Cmd As New CustomCommand(text, Nothing, CommandType.Text)
            ' With no values the parameters call is skipped, so statements such as the sequence
            ' reset go straight to ExecuteScalar.
            If values.Length > 0 Then Cmd.Parameters(values)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs a stored procedure and returns its whole result as a table; unlike Sql, the parameter
    ''' pairs are always passed.
    ''' </summary>
    Private Shared Function Proc(name As String, ParamArray values() As Object) As DataTable
        Using Cmd As New CustomCommand(name, Nothing, CommandType.StoredProcedure)
            Cmd.Parameters(values)
            Return Cmd.Fill()
        End Using
    End Function

    ''' <summary>
    ''' The program's user, and the tax setting the send and the inquiries use (the first one, Id 1)
    ''' pointed at the tax authority stand-in.
    ''' </summary>
    Private Shared Sub UseAdminAndSetting()
        ' Creating the default users first makes sure the admin user exists before it is read as
        ' the current user.
        UserLoginManager.CreateDefaultUsersAndGroups()
        AppVar.CurrentUser = UsermanagerCls.GetUser(UserLoginManager._AdminUserId(), Nothing)
        ' The address comes from TAXAUTHORITY_PORT when that is set, else port 8094, always on the
        ' loopback address.
        Dim Url = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("TAXAUTHORITY_PORT"), "8094") & "/"
        ' Inserts setting 1 only when it is missing, so reruns don't fail on the key; the update
        ' that follows sets its fields either way.
        Sql("insert into TaxSetting (Id, Title, Memory_Id) select 1, 'test', @M where not exists (select 1 from TaxSetting where Id = 1)", "@M", MemoryId)
        Sql("update TaxSetting set Memory_Id = @M, BaseUrl = @U, Seller_EconomicCode = '10100000001' where Id = 1", "@M", MemoryId, "@U", Url)
        ' An explicit Id 1 does not move PostgreSQL's serial sequence, so it is set to the largest
        ' Id; otherwise a setting saved later without an Id, as in TaxSettingIsSavedAndReadBack,
        ' could draw an Id already taken.
        Sql("select setval(pg_get_serial_sequence('taxsetting', 'id'), (select max(Id) from TaxSetting))")
    End Sub

    ''' <summary>
    ''' A sale of today to a legal person with an economic code: 3 of a good at 1000 with 10%
    ''' discount and 9% + 1% tax (2700 + 270 = 2970). Returns the invoice serial.
    ''' </summary>
    Private Shared Function NewSale() As Integer
        ' One fresh tag names the buyer's account, its contact and the good, so runs never match
        ' each other's rows by title.
        Dim Tag = Guid.NewGuid().ToString("N")
        Dim Account = CInt(Sql("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (1, @T) returning AccountSysCode", "@T", "buyer " & Tag))
        Dim Contact = CInt(Sql("insert into TelBook (Name) values (@T) returning ID", "@T", "buyer " & Tag))
        ' The person row ties the new account to the contact; the phone number written next is
        ' what the seasonal report returns as the buyer's economic number.
        Sql("insert into PersonTbl (FK_AccountSysCode, ContactId, Fk_TaxPersonKindId) values (@A, @C, 2)", "@A", Account, "@C", Contact)
        Sql("insert into TelBookNumberTbl (FK_TelBookID, TelNo, TelNoType) values (@C, '14000000001', 104)", "@C", Contact)
        ' The good carries the same 0.09 and 0.01 rates that the invoice row repeats.
        Dim Good = CInt(Sql("insert into StockTbl (Title, IdTaxGov, Fk_TaxUnitId, MaliatArzeshAfzoodeh, Avarez) values (@T, 2720000114542, 1627, 0.09, 0.01) returning GoodSysCode", "@T", "good " & Tag))
        ' The invoice gets today both as a solar date string and as a Gregorian date; the tab
        ' lists below filter on today's solar date.
        Dim Serial = CInt(Sql("insert into InvoiceTbl (Type, FK_AccountSysCode, InvoiceDate, InvoiceMiladiDate) values (1, @A, @D, @M) returning InvoiceSerialNo",
                              "@A", Account, "@D", LocalSets.MYDate.MiladiToShamsi(Date.Today), "@M", Date.Today))
        ' Quantity 3 at fee 1000 less 10% gives 2700; the two rates add 270, giving the 2970 that
        ' the cash-and-credit split 1000 + 1970 later has to match.
        Sql("insert into invoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Quantity, Fee, DiscountPercent, MaliatArzeshAfzoodeh, Avarez) values (@S, @G, 3, 1000, 0.1, 0.09, 0.01)",
            "@S", Serial, "@G", Good)
        Return Serial
    End Function

    ''' <summary>Removes the sale NewSale made, with its tax invoices, buyer and good.</summary>
    Private Shared Sub Drop(serial As Integer)
        ' Tax invoices go first; the next three deletes find the contact, the account and the good
        ' through the invoice and its detail rows, so the invoice row itself must go last.
        Sql("delete from TaxInvoices where InvoiceSerialNo = @S", "@S", serial)
        Sql("delete from TelBook where ID in (select p.ContactId from PersonTbl p join InvoiceTbl i on i.FK_AccountSysCode = p.FK_AccountSysCode where i.InvoiceSerialNo = @S)", "@S", serial)
        Sql("delete from CodeMNGDWNTbl where AccountSysCode in (select FK_AccountSysCode from InvoiceTbl where InvoiceSerialNo = @S)", "@S", serial)
        Sql("delete from StockTbl where GoodSysCode in (select GoodSysCode from invoiceDetailTbl where FK_InvoiceSysCode = @S)", "@S", serial)
        Sql("delete from InvoiceTbl where InvoiceSerialNo = @S", "@S", serial)
    End Sub

    ''' <summary>
    ''' A tab's grid (a new one, or the form's View) holding this invoice's rows of the tab's list
    ''' procedure, selected.
    ''' </summary>
    Private Shared Function Tab(stpName As String, serial As Integer, Optional View As GridView = Nothing) As GridView
        ' Every list procedure is asked for today only, the date NewSale gives the invoice.
        Dim Today = LocalSets.MYDate.MiladiToShamsi(Date.Today)
        Dim List = Proc(stpName, "@StartDate", Today, "@EndDate", Today)
        ' Clone copies only the columns; importing this serial's rows keeps other invoices of the
        ' same day out of the grid, so the service works on this sale alone.
        Dim Rows = List.Clone()
        For Each Row In List.Select("InvoiceSerialNo = " & serial)
            Rows.ImportRow(Row)
        Next
        ' An empty result means the procedure did not list the invoice in this tab, which would
        ' otherwise surface later as a less clear count failure.
        Assert.NotEqual(0, Rows.Rows.Count)
        ' No Windows Forms message loop runs here to resume the send's awaits on.
        Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        If View Is Nothing Then
            ' A grid made here has no form; making the view its main view lets View.GridControl
            ' below reach it just as for a form's view.
            Dim NewGrid As New GridControl
            View = New GridView(NewGrid)
            NewGrid.MainView = View
        End If
        View.GridControl.DataSource = Rows
        ' Every row is selected, since the service is handed the view and the tests expect all of
        ' the invoice's rows to be taken.
        For i = 0 To Rows.Rows.Count - 1
            View.SelectRow(i)
        Next
        Return View
    End Function

    Private Shared Function Status(serial As Integer) As Integer
        ' The highest status among the serial's tax invoices; with the single tax invoice these
        ' tests make, that is its own status.
        Return CInt(Sql("select max(Fk_TaxInvoiceStatus) from TaxInvoices where InvoiceSerialNo = @S", "@S", serial))
    End Function

    <Fact>
    Public Sub TaxSettingIsSavedAndReadBack()
        ' A random memory id lets the setting be found by it alone; the address on port 1 is only
        ' stored and read back, and nothing here calls it.
        Dim Setting As New TaxSettingCls With {.Title = "branch", .Memory_Id = "M" & Guid.NewGuid().ToString("N").Substring(0, 5), .BaseUrl = "http://127.0.0.1:1/", .Seller_EconomicCode = "10100000002"}
        Setting.Save()
        ' Loaded here by memory id with Id 0, and below by Id with an empty memory id, so both
        ' ways of loading are covered.
        Dim Saved = New TaxSettingCls(0, Setting.Memory_Id)
        Try
            Assert.Equal("http://127.0.0.1:1/", Saved.BaseUrl)
            Assert.Contains(TaxSettingCls.ComboList().Rows.Cast(Of DataRow), Function(r) CInt(r("Id")) = Saved.Id)
            Saved.Seller_EconomicCode = "10100000003"
            Saved.Save()
            Assert.Equal("10100000003", New TaxSettingCls(Saved.Id, "").Seller_EconomicCode)
        Finally
            ' Saved.Id is the row Setting.Save wrote, so the cleanup removes it even when an
            ' assertion fails.
            Sql("delete from TaxSetting where Id = @I", "@I", Saved.Id)
        End Try
    End Sub

    <Fact>
    Public Async Function SaleIsPreparedSentAndConfirmed() As Threading.Tasks.Task
        UseAdminAndSetting()
        Dim Serial = NewSale()
        Try
            Dim Err = 0
            ' The fourth argument is the issue (1, original) and the fifth the settlement (1
            ' here); the call returns how many invoices were prepared and reports refusals through
            ' Err.
            Assert.Equal(1, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 1, 1).PrepearInvoice(Err))
            Assert.Equal(0, Err)
            ' The same invoice again as an original is a duplicate.
            Assert.Equal(0, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 1, 1).PrepearInvoice(Err))
            Assert.Equal(1, Err)

            ' Sending works on the not-sent tab's rows and leaves the invoice at status 2.
            Assert.Equal(1, Await New TaxInvoiceService(Tab("Tax_ListTaxInvoiceNotSend", Serial)).SendInvoices())
            Assert.Equal(2, Status(Serial))

            Dim ErrCount = 0, Pending = 0
            ' The inquiry over the waiting tab counts one accepted invoice and moves it to status
            ' 4.
            Assert.Equal(1, New TaxInvoiceService(Tab("Tax_ListTaxInvoiceWaiting", Serial)).Inquiry(ErrCount, Pending))
            Assert.Equal(4, Status(Serial))
            Dim Id = CInt(Sql("select Id from TaxInvoices where InvoiceSerialNo = @S", "@S", Serial))
            ' After the three steps, prepare, send and inquiry, the tax invoice's log holds three
            ' rows.
            Assert.Equal(3, Proc("Tax_ListTaxInvoiceLog", "@Id", Id).Rows.Count)
            Assert.Equal(1, New TaxInvoiceService().InquirySingleInvoice(New TaxInvoiceDetailService(Id)))
        Finally
            Drop(Serial)
        End Try
    End Function

    <Fact>
    Public Async Function RejectedInvoiceKeepsItsErrorsAndIsEdited() As Threading.Tasks.Task
        UseAdminAndSetting()
        Dim Serial = NewSale()
        Try
            Dim Err = 0
            ' Cash and credit (settlement 3) leaves both amounts 0 until the edit form sets them, so
            ' the tax authority finds they don't add up to the total.
            Assert.Equal(1, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 1, 3).PrepearInvoice(Err))
            Assert.Equal(1, Await New TaxInvoiceService(Tab("Tax_ListTaxInvoiceNotSend", Serial)).SendInvoices())
            Dim ErrCount = 0, Pending = 0
            ' The rejected invoice is counted in ErrCount, not in the returned count, and is left
            ' at status 3.
            Assert.Equal(0, New TaxInvoiceService(Tab("Tax_ListTaxInvoiceWaiting", Serial)).Inquiry(ErrCount, Pending))
            Assert.Equal(1, ErrCount)
            Assert.Equal(3, Status(Serial))
            Dim Id = CInt(Sql("select Id from TaxInvoices where InvoiceSerialNo = @S", "@S", Serial))
            ' The authority's error is stored under the code setm and read back through the errors
            ' procedure.
            Assert.Equal("setm", Proc("Tax_ListTaxInvoiceErrors", "@TaxInvoiceId", Id).Rows(0)("Code"))

            ' The edit form's save: the amounts of the settlement.
            Dim Model = New TaxInvoiceService().GetTaxInvoice(Id)
            ' 1000 in cash plus 1970 on credit make the 2970 total that the rejected zero amounts
            ' did not.
            Model.CashAmount = 1000
            Model.PersonAmount = 1970
            Assert.True(TaxInvoiceService.Update(Model))
            ' Reading the model again shows Update wrote the credit part to the database.
            Assert.Equal(1970D, New TaxInvoiceService().GetTaxInvoice(Id).PersonAmount)

            ' A correction needs a confirmed original, which this invoice has not.
            Assert.Equal(0, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 2, 1).PrepearInvoice(Err))
            Assert.Equal(1, Err)
        Finally
            Drop(Serial)
        End Try
    End Function

    ''' <summary>
    ''' The not-sent tab's edit button (TaxInvoiceEditForm.CustomShow) on a cash-and-credit invoice
    ''' shows the split stored with it.
    ''' </summary>
    <Fact>
    Public Sub EditFormShowsTheStoredCashAndCredit()
        UseAdminAndSetting()
        UserLoginManager.ReadDefaultUsersAndGroups()
        PublicTools.SetCalture()
        Dim Serial = NewSale()
        Try
            ' Written straight into TaxInvoices with settlement 3 and the split 1000 + 1970; the
            ' uid carries the serial, so it differs between runs.
            Dim Id = CInt(Sql("insert into TaxInvoices (InvoiceSerialNo, Fk_TaxInvoiceSettlementId, InvoiceUid, CashAmount, PersonAmount) values (@S, 3, @U, 1000, 1970) returning Id", "@S", Serial, "@U", "u" & Serial))
            Dim Shown = ""
            Dim Box = Function(F As Windows.Forms.Form, Name As String) CType(F.GetType().GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), DevExpress.XtraEditors.BaseEdit).EditValue
            ' Reads the shown amounts and closes what opened (an error box too), so the test never waits.
            Dim Tick As New Threading.Timer(Sub()
                                                ' Fires on a pool thread each second from the first
                                                ' second on; each open form is closed through
                                                ' BeginInvoke on its own thread, after the edit
                                                ' form's two boxes are read.
                                                For Each F In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                                    F.BeginInvoke(New Action(Sub()
                                                                                 ' The :0 format drops the decimals, so the stored
                                                                                 ' amounts read as "1000+1970".
                                                                                 If TypeOf F Is TaxInvoiceEditForm Then Shown = $"{CDec(Box(F, "CashAmountBox")):0}+{CDec(Box(F, "PersonAmountBox")):0}"
                                                                                 F.Close()
                                                                             End Sub))
                                                Next
                                            End Sub, Nothing, 1000, 1000)
            ' Returns only once its form is closed, which the timer does; the timer is then
            ' disposed before the check.
            TaxInvoiceEditForm.CustomShow(Id)
            Tick.Dispose()
            Assert.Equal("1000+1970", Shown)
        Finally
            Drop(Serial)
        End Try
    End Sub

    ''' <summary>
    ''' The error tab's resend button (MovadianInvoiceForm): a rejected invoice, its amounts
    ''' mended, selected in that tab is sent again and waits for the authority's answer.
    ''' </summary>
    <Fact>
    Public Async Function RejectedInvoiceIsResentFromTheErrorTab() As Threading.Tasks.Task
        UseAdminAndSetting()
        Dim Serial = NewSale()
        Try
            Dim Err = 0, ErrCount = 0, Pending = 0
            ' Settlement 3 with both amounts still 0 is what gets the invoice rejected at the
            ' inquiry below.
            Assert.Equal(1, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 1, 3).PrepearInvoice(Err))
            Assert.Equal(1, Await New TaxInvoiceService(Tab("Tax_ListTaxInvoiceNotSend", Serial)).SendInvoices())
            Assert.Equal(0, New TaxInvoiceService(Tab("Tax_ListTaxInvoiceWaiting", Serial)).Inquiry(ErrCount, Pending))
            Assert.Equal(3, Status(Serial))
            Dim Model = New TaxInvoiceService().GetTaxInvoice(CInt(Sql("select Id from TaxInvoices where InvoiceSerialNo = @S", "@S", Serial)))
            Model.CashAmount = 1000
            Model.PersonAmount = 1970
            Assert.True(TaxInvoiceService.Update(Model))

            ' Its message box is closed, so that the test fails instead of waiting.
            Dim CloseBoxes As New Threading.Timer(Sub()
                                                      For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                          Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                      Next
                                                  End Sub, Nothing, 2000, 1000)
            Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Using Frm As New MovadianInvoiceForm
                ' Loads this invoice's rows into the form's own error grid and selects them, so
                ' the button acts on them.
                Tab("Tax_ListTaxInvoiceHasError", Serial, CType(GetType(MovadianInvoiceForm).GetProperty("HasErrorGridView", Flags).GetValue(Frm), GridView))
                GetType(MovadianInvoiceForm).GetMethod("ReSendBtn_Click", Flags).Invoke(Frm, {Nothing, EventArgs.Empty})
                ' The resend may finish after the click returns, so the status is polled up to 40
                ' times 250 ms, ten seconds, before the check.
                For i = 1 To 40
                    If Status(Serial) = 2 Then Exit For
                    Threading.Thread.Sleep(250)
                Next
            End Using
            CloseBoxes.Dispose()
            Assert.Equal(2, Status(Serial))
        Finally
            Drop(Serial)
        End Try
    End Function

    <Fact>
    Public Sub InvoiceTheAuthorityNeverGotStaysPending()
        UseAdminAndSetting()
        Dim Serial = NewSale()
        Try
            Dim Err = 0
            Assert.Equal(1, New TaxInvoiceService(Tab("Tax_ListInvoices", Serial), 1, 1, 1, 1, 1).PrepearInvoice(Err))
            ' Waiting without ever having been sent: the authority doesn't know its uid.
            Sql("update TaxInvoices set Fk_TaxInvoiceStatus = 2 where InvoiceSerialNo = @S", "@S", Serial)
            Dim ErrCount = 0, Pending = 0
            ' No accepted invoice is returned; the invoice is counted as pending and its status 2
            ' stays as it was.
            Assert.Equal(0, New TaxInvoiceService(Tab("Tax_ListTaxInvoiceWaiting", Serial)).Inquiry(ErrCount, Pending))
            Assert.Equal(1, Pending)
            Assert.Equal(2, Status(Serial))
        Finally
            Drop(Serial)
        End Try
    End Sub

    <Fact>
    Public Sub SeasonalReportSumsTheSaleByGood()
        ' Needs no tax setting: the report reads only the invoice and its rows.
        Dim Serial = NewSale()
        Try
            Dim Today = LocalSets.MYDate.MiladiToShamsi(Date.Today)
            ' Single requires exactly one report row for this serial, the row of its only good.
            Dim Row = Proc("Tax_MaliatSeasonReport", "@StartDate", Today, "@EndDate", Today).Select("InvoiceSerialNo = " & Serial).Single()
            Assert.Equal(2700D, CDec(Row("Price")))
            ' 243 is 9% of 2700; the 1% adds 27 more, so the total is 2700 + 243 + 27 = 2970.
            Assert.Equal(243D, CDec(Row("MaliatArzeshAfzoodeh")))
            Assert.Equal(2970D, CDec(Row("Tajmiee")))
            Assert.Equal("14000000001", Row("KharidarEconomicNO"))
        Finally
            Drop(Serial)
        End Try
    End Sub
End Class
