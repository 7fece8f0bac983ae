Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' The manager's charts, the stored dashboards, the reminders between users and the parameters of
''' the data-driven reports (Belroronet) against the SQL Server stand-in, on the default connection
''' that LocalSetting.inf of the test folder names. A case here signs in a user of its own, so no
''' other class runs beside them.
''' </summary>
<Collection("ReportsTests")>
Public Class ReportsTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        ' The jobs are the Admin user's, as after a login.
        UserLoginManager.CreateDefaultUsersAndGroups()
        AppVar.CurrentUser = UsermanagerCls.GetUser(UserLoginManager._AdminUserId(), Nothing)
        UserLoginManager.ReadDefaultUsersAndGroups()
        AppVar.DateType = "shamsi"
        If AppVar.TodayDate Is Nothing Then AppVar.TodayDate = "1405/09/23"
    End Sub

    Private Shared Function Sql(ByVal Text As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Text, Nothing, CommandType.Text)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A new account of a group (3 cost, 1 person, ...).</summary>
    Private Shared Function NewAccount(ByVal Code0 As Integer, ByVal Title As String) As Integer
        Return CInt(Sql("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (@G, @T) returning AccountSysCode",
                        "@G", Code0, "@T", Title & " " & Guid.NewGuid().ToString("N")))
    End Function

    ''' <summary>A document of a date with one row of an amount on an account.</summary>
    Private Shared Function NewDoc(ByVal DocDate As String, ByVal Account As Integer, ByVal AmountIn As Decimal) As Integer
        Dim Doc = CInt(Sql("insert into DocTbl (DocDate, DocMiladiDate) values (@D, FunShamsiToMiladi(@D)) returning SysCode", "@D", DocDate))
        Sql("insert into DocDetailTbl (Fk_docSysCode, Fk_AccountSyscode, AmmountIN) values (@H, @A, @M)", "@H", Doc, "@A", Account, "@M", AmountIn)
        Return Doc
    End Function

    ''' <summary>An issued invoice of a type and date: one row of Quantity of a good at Fee.</summary>
    Private Shared Sub NewInvoice(ByVal Type As Integer, ByVal InvoiceDate As String, ByVal Account As Integer, ByVal Good As Integer,
                                  ByVal Quantity As Decimal, ByVal Fee As Decimal)
        Dim Doc = CInt(Sql("insert into DocTbl (DocDate) values (@D) returning SysCode", "@D", InvoiceDate))
        Dim Inv = CInt(Sql("insert into InvoiceTbl (Type, InvoiceDate, InvoiceMiladiDate, FK_AccountSysCode, CustomerName, FK_DocsysCode) " &
                           "values (@T, @D, FunShamsiToMiladi(@D), @A, 'customer', @H) returning InvoiceSerialNo",
                           "@T", Type, "@D", InvoiceDate, "@A", Account, "@H", Doc))
        Sql("insert into invoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Quantity, Fee, UnitRate) values (@I, @G, @Q, @F, 1)",
            "@I", Inv, "@G", Good, "@Q", Quantity, "@F", Fee)
    End Sub

    ''' <summary>A Get method of ChartsProvider, a class of the program's own assembly only.</summary>
    Private Shared Function Chart(ByVal Name As String, ByVal ParamArray Args As Object()) As DataTable
        Dim T As Type = GetType(MainForm).Assembly.GetType("Belroro.net.ChartsProvider")
        Return CType(T.GetMethod(Name, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Nothing, Args), DataTable)
    End Function

    Private Shared Function MonthAmount(ByVal Table As DataTable, ByVal Month As Integer, ByVal Column As String) As Decimal
        Return CDec(Table.Select("Month = " & Month)(0)(Column))
    End Function

    ''' <summary>
    ''' The cost chart (CostChart through ChartsProvider): the year of a cost document is offered,
    ''' and its month's bar grows by the document's cost.
    ''' </summary>
    <Fact>
    Public Sub CostChartShowsTheMonthlyCostsOfADocumentYear()
        Dim Before = Chart("GetMonthlyCost", "1391")
        Dim Cost = NewAccount(3, "cost")
        NewDoc("1391/05/10", Cost, 1234)
        Assert.Contains("1391", Chart("GetYears").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Years"))))
        Dim After = Chart("GetMonthlyCost", "1391")
        Assert.Equal(12, After.Rows.Count)
        Assert.Equal(1234D, MonthAmount(After, 5, "Amount") - MonthAmount(Before, 5, "Amount"))
        Assert.Equal(MonthAmount(Before, 6, "Amount"), MonthAmount(After, 6, "Amount"))
        Assert.Contains(Cost, Chart("GetTotalCost").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("AccountSysCode"))))
    End Sub

    ''' <summary>
    ''' The goods' benefit charts (GoodsChart): two purchases at 100 and 200, then a sale of 3 at
    ''' 300. First in first out costs 100+100+200, the average 3 x 150; the group shows what it sold.
    ''' </summary>
    <Fact>
    Public Sub GoodsBenefitChartCostsTheSaleByFifoOrByTheAverage()
        Dim Tag = Guid.NewGuid().ToString("N")
        Dim Group = CInt(Sql("insert into stockGroup1Tbl (GroupName) values (@N) returning GroupId", "@N", "group " & Tag))
        Dim Good = CInt(Sql("insert into StockTbl (Title, Code, GroupID1) values (@T, @C, @G) returning GoodSysCode",
                            "@T", "good " & Tag, "@C", Tag.Substring(0, 12), "@G", Group))
        Dim Customer = NewAccount(1, "customer")
        Dim SoodBefore = MonthAmount(Chart("GetSoodMonthly", "1392", 0), 2, "Sood")
        NewInvoice(2, "1392/02/01", Customer, Good, 2, 100)
        NewInvoice(2, "1392/02/02", Customer, Good, 2, 200)
        NewInvoice(1, "1392/02/03", Customer, Good, 3, 300)
        Dim Visitor = NewAccount(1, "visitor")
        Sql("update InvoiceTbl set VisitorSysCode = @V where InvoiceSerialNo = (select max(FK_InvoiceSysCode) from invoiceDetailTbl where GoodSysCode = @G)", "@V", Visitor, "@G", Good)

        Dim Fifo = Chart("GetGoodsG1Benefit", 1, "1392/01/01", "1392/12/29").Select("GroupName1 = 'group " & Tag & "'")
        Dim Avg = Chart("GetGoodsG1Benefit", 0, "1392/01/01", "1392/12/29").Select("GroupName1 = 'group " & Tag & "'")
        Assert.Equal(500D, CDec(Fifo(0)("Benefit")))
        Assert.Equal(450D, CDec(Avg(0)("Benefit")))
        Assert.Equal(3D, CDec(Fifo(0)("QtySell")))
        ' Outside the range the sale is not counted.
        Assert.Empty(Chart("GetGoodsG1Benefit", 1, "1393/01/01", "1393/12/29").Select("GroupName1 = 'group " & Tag & "'"))
        ' The visitors' chart: the visitor's sale.
        Dim VisitorTitle = CStr(Sql("select Title from CodeMNGDWNTbl where AccountSysCode = @A", "@A", Visitor))
        Dim VisitorRow = Chart("GetVisitorReport", "1392/01/01", "1392/12/29").Select("Title = '" & VisitorTitle & "'")
        Assert.Equal(900D, CDec(VisitorRow(0)("NetSales")))
        ' The monthly benefit by the last purchase fee: 900 - 3 x 200.
        Assert.Equal(300D, MonthAmount(Chart("GetSoodMonthly", "1392", 0), 2, "Sood") - SoodBefore)
    End Sub

    ''' <summary>The main dashboard's tiles are read by row number: six rows, the value in column 1.</summary>
    <Fact>
    Public Sub MainDashboardTilesComeInTheirSixRows()
        AppVar.TodayMiladiDate = Date.Today
        Dim Tiles = Chart("GetDashbordTileValue")
        Assert.Equal(6, Tiles.Rows.Count)
        For Each R As DataRow In Tiles.Rows
            Assert.IsAssignableFrom(Of Decimal)(R(1))
        Next
        Assert.Equal(31, Chart("SalesDailyCurrentMonth").Rows.Count)
    End Sub

    ''' <summary>
    ''' The main dashboard (MainPageDashbord) of a user whose group may see this month's sales but
    ''' not the cash and bank figures: the bank balance tile shows 0, not the banks' balance.
    ''' </summary>
    <Fact>
    Public Sub DashboardBankTileFollowsTheCashAndBankPolicy()
        NewDoc("1399/01/10", NewAccount(4, "bank"), 5000)
        AppVar.TodayMiladiDate = Date.Today
        AppVar.LockInfo = New LockCls
        Dim Id = UsermanagerCls.AddGroup("group " & Guid.NewGuid().ToString("N"))
        Dim Context = Threading.SynchronizationContext.Current, Before = AppVar.CurrentUser
        Dim User As New UsermanagerCls.Users With {.UID = Integer.MaxValue, .UserGroupId = Id}
        Try
            Dim Pols = UsermanagerCls.PolicysTable(Id)
            For Each Allowed In {UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage, UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_SalseCurrentMonth}
                Pols(Array.FindIndex(Pols, Function(p) p.PolicyID = Allowed)).PolicyValue = 1
            Next
            UsermanagerCls.AddPolicy(Id, Pols)
            AppVar.CurrentUser = User
            UserLoginManager.FillPolicyTable()
            Using F As New MainPageDashbord
                ' The tiles are filled after an Await, here on a pool thread (a new form sets the
                ' Windows Forms context, whose posts wait for a message loop).
                Threading.SynchronizationContext.SetSynchronizationContext(New PoolContext)
                F.GetType.GetMethod("LoadData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
                Dim Tile = CType(F.GetType.GetProperty("BanksRemainTI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), DevExpress.XtraEditors.TileItem)
                Dim Until = Date.Now.AddSeconds(20)
                Do While Tile.Elements(1).Text = "element2" AndAlso Date.Now < Until
                    Threading.Thread.Sleep(50)
                Loop
                Assert.Equal("0", Tile.Elements(0).Text)
            End Using
        Finally
            Threading.SynchronizationContext.SetSynchronizationContext(Context)
            AppVar.CurrentUser = Before
            UsermanagerCls.RemoveAllPolicy(Id)
        End Try
    End Sub

    ''' <summary>Runs what an Await hands back on a pool thread, as the base context does.</summary>
    Private Class PoolContext
        Inherits Threading.SynchronizationContext
    End Class

    ''' <summary>
    ''' A dashboard made in the designer (DashboardDesignerCLS): created with its file, listed,
    ''' loaded back, renamed, saved again and deleted.
    ''' </summary>
    <Fact>
    Public Sub DashboardIsStoredListedEditedAndDeleted()
        Dim Title = "dashboard " & Guid.NewGuid().ToString("N")
        Dim D As New DashboardDesignerCLS
        D.Title = Title
        D.ByteFile = System.Text.Encoding.UTF8.GetBytes("<Dashboard />")
        D.Create()
        Assert.NotEqual(0, D.ID)
        Try
            Assert.Single(DashboardDesignerCLS.List().Select("ID = " & D.ID))
            Dim Loaded As New DashboardDesignerCLS(D.ID)
            Assert.Equal(Title, Loaded.Title)
            Assert.True(Loaded.UseCurrentDatabase)
            Assert.Equal("<Dashboard />", System.Text.Encoding.UTF8.GetString(Loaded.ByteFile))

            Loaded.Title = Title & " 2"
            Loaded.ByteFile = System.Text.Encoding.UTF8.GetBytes("<Dashboard Title='2' />")
            Loaded.Edit()
            Loaded.UseCurrentDatabase = False
            Loaded.EditUseCurrentDB()
            Dim Again As New DashboardDesignerCLS(D.ID)
            Assert.Equal(Title & " 2", Again.Title)
            Assert.False(Again.UseCurrentDatabase)
            Assert.Equal("<Dashboard Title='2' />", System.Text.Encoding.UTF8.GetString(Again.ByteFile))
        Finally
            D.Delete()
        End Try
        Assert.Empty(DashboardDesignerCLS.List().Select("ID = " & D.ID))
        ' A dashboard no longer stored loads as a new one.
        Assert.Equal(0, New DashboardDesignerCLS(D.ID).ID)
    End Sub

    ''' <summary>
    ''' A stored dashboard on the current database (DashboardViewer) whose data source is not an MS
    ''' SQL one, here an extract: the source keeps its own connection and the dashboard loads.
    ''' </summary>
    <Fact>
    Public Sub DashboardOnTheCurrentDatabaseKeepsAnExtractSource()
        Using Viewer As New DashboardViewer
            Viewer.DashboardCLS = New DashboardDesignerCLS With {.UseCurrentDatabase = True}
            Dim Extract As New DevExpress.DataAccess.ConnectionParameters.ExtractDataSourceConnectionParameters("sales.dat")
            Dim E As New DevExpress.DashboardCommon.DashboardConfigureDataConnectionEventArgs("extract", "sales", Extract)
            Viewer.GetType.GetMethod("dashboardViewer1_ConfigureDataConnection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Viewer, {Nothing, E})
            Assert.Same(Extract, E.ConnectionParameters)
        End Using
    End Sub

    Private Shared Function Viewed(ByVal SysCode As Integer, ByVal Receiver As Integer) As Boolean
        Return CBool(ScaduleDetailForm.List(0, False, Receiver).Select("SysCode = " & SysCode)(0)("Viwed"))
    End Function

    ''' <summary>
    ''' A reminder sent to a user (Scadule, AddScaduleForm): saved, listed among the receiver's
    ''' open ones, forwarded (its circuit then shows both steps), seen, finished and deleted.
    ''' </summary>
    <Fact>
    Public Sub ReminderIsSentForwardedFinishedAndDeleted()
        Dim Me_ As Integer = AppVar.CurrentUser.UID
        Dim Title = "task " & Guid.NewGuid().ToString("N")
        Dim S As New Scadule(AppVar.TodayDate, Now, "call the customer", 0)
        S.Title = Title
        S.RecevieUserID = Me_
        S.Save()
        Assert.NotEqual(0, S.SysCode)
        Try
            Dim Loaded As New Scadule(S.SysCode)
            Assert.Equal(Title, Loaded.Title)
            Assert.Equal("call the customer", Loaded.Comment)
            Assert.Equal(Me_, Loaded.RecevieUserID)
            Assert.False(Loaded.Finished)
            Assert.Single(ScaduleDetailForm.List(0, False, Me_).Select("SysCode = " & S.SysCode))
            Assert.Empty(ScaduleDetailForm.List(Me_, True).Select("SysCode = " & S.SysCode))

            ' Seen by the receiver (MainForm's reminder alert).
            Assert.False(Viewed(S.SysCode, Me_))
            Loaded.SetViwed()
            Assert.True(Viewed(S.SysCode, Me_))

            ' Forwarding (ShowScaduleForm) passes it on with a new note and makes it unread again.
            Loaded.IsForward = True
            Loaded.Comment = "done half"
            Loaded.ShamsiSysDate = AppVar.TodayDate
            Loaded.Save()
            Assert.Equal(S.SysCode, Loaded.SysCode)
            Dim Circuit = Loaded.CommentCircuit()
            Assert.Contains("call the customer", Circuit)
            Assert.Contains("done half", Circuit)
            Assert.False(Viewed(S.SysCode, Me_))

            ' Finishing moves it to the finished lists.
            Loaded.IsForward = False
            Loaded.Finished = True
            Loaded.FinishUserId = Me_
            Loaded.FinishShamsiDate = AppVar.TodayDate
            Loaded.Save()
            Assert.True(New Scadule(S.SysCode).Finished)
            Assert.Single(ScaduleDetailForm.List(0, True, Me_).Select("SysCode = " & S.SysCode))
            Assert.Empty(ScaduleDetailForm.List(0, False, Me_).Select("SysCode = " & S.SysCode))
        Finally
            S.Delete()
        End Try
        Assert.Throws(Of MyObjects.CustomException)(Function() New Scadule(S.SysCode))
    End Sub

    ''' <summary>
    ''' The parameters of a report (SmartFill through GetParameterValueFRM): a parameter the
    ''' program fills itself (the fiscal year) is given without a dialog; one the caller gave stays.
    ''' </summary>
    <Fact>
    Public Sub ReportParametersTheProgramKnowsAreFilledWithoutAsking()
        AppVar.YearId = 1
        Using Cmd As New CustomCommand("[STPListLeadAccountDocDetails]", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@AccountId", 1)
            Assert.True(GetParameterValueFRM.FillParameters(Cmd))
            Assert.Equal(1, CInt(Cmd.CmdParameters("@__yearid").Value))
            Assert.Equal(1, CInt(Cmd.CmdParameters("@AccountId").Value))
        End Using
        ' A reminder's key comes back through an output parameter.
        Using Cmd As New CustomCommand("STPListParameter", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@StpName", "[STPSaveScadule]", "@OutPutOnly", True)
            Dim Outs = Cmd.Fill()
            Assert.Equal("@syscode", CStr(Outs.Rows(0)("PARAMETER_NAME")).ToLower())
        End Using
    End Sub

    ''' <summary>
    ''' The data-driven report menus (MainForm's OtherReport and PrintReport): a report asks for the
    ''' dates it needs, with date editors, and lists by them.
    ''' </summary>
    <Fact>
    Public Sub OtherReportAsksForItsDatesAndListsByThem()
        Dim Gim As New GridInfosManager("OtherReport", Nothing)
        Dim Report = Gim.GridInfos.Cast(Of GridInfosManager.GridInfosCLS)().First(Function(g) g.STPName = "STPReportScaduleByDate")
        Using Cmd As New CustomCommand("StpListParameter", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@StpName", Report.STPName)
            Dim Asked = Cmd.Fill()
            Assert.Equal(2, Asked.Rows.Count)
            Assert.All(Asked.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("date", CStr(r("PARAMETER_EDITOR"))))
        End Using
        Dim S As New Scadule("1390/01/05", Now, "old", 0)
        S.Title = "old task"
        S.RecevieUserID = AppVar.CurrentUser.UID
        S.Save()
        Try
            Using Cmd As New CustomCommand(Report.STPName, Nothing, CommandType.StoredProcedure)
                Cmd.Parameters("@__StartDate", "1390/01/01", "@__EndDate", "1390/01/31")
                Assert.Single(Cmd.Fill().Select("SysCode = " & S.SysCode))
            End Using
            Using Cmd As New CustomCommand(Report.STPName, Nothing, CommandType.StoredProcedure)
                Cmd.Parameters("@__StartDate", "1390/02/01", "@__EndDate", "1390/02/31")
                Assert.Empty(Cmd.Fill().Select("SysCode = " & S.SysCode))
            End Using
        Finally
            S.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A group of users and its policies (AddEditGroupForm through UsermanagerCls): the allowed
    ''' policies are stored, read back for the group, renamed with it and cleared.
    ''' </summary>
    <Fact>
    Public Sub GroupPoliciesAreStoredAndReadBack()
        Dim Name = "group " & Guid.NewGuid().ToString("N")
        Dim Id = UsermanagerCls.AddGroup(Name)
        Try
            Dim Pols = UsermanagerCls.PolicysTable(Id)
            Assert.All(Pols, Sub(p) Assert.Equal(0, p.PolicyValue))
            Pols(Array.FindIndex(Pols, Function(p) p.PolicyID = UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Cost)).PolicyValue = 1
            UsermanagerCls.AddPolicy(Id, Pols)
            Dim Again = UsermanagerCls.PolicysTable(Id)
            Assert.Equal(1, Again.First(Function(p) p.PolicyID = UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Cost).PolicyValue)
            Assert.Equal(1, Again.Count(Function(p) p.PolicyValue <> 0))
            UsermanagerCls.EditGroup(Id, Name & " 2")
            Assert.Contains(UsermanagerCls.GroupsTable(), Function(g) g.GroupId = Id AndAlso g.GroupName = Name & " 2")
        Finally
            UsermanagerCls.RemoveAllPolicy(Id)
        End Try
        Assert.All(UsermanagerCls.PolicysTable(Id), Sub(p) Assert.Equal(0, p.PolicyValue))
    End Sub

    ''' <summary>The currencies the settings offer (Currency): culture and sign of a currency.</summary>
    <Fact>
    Public Sub CurrencyGivesItsCultureAndSign()
        Assert.Equal("en-US", Currency.CurrencySignName(1))
        Assert.Equal("$", Currency.GetSign(1))
    End Sub

    ''' <summary>
    ''' The report of a print layout made in the program (PrintLayoutManagerForm's New: a blank
    ''' report saved as a layout of the screen's grid), or of layout LayoutId when one is given (0: the
    ''' screen's own, as the lookup finds it), as ReportPrint builds it for printing.
    ''' </summary>
    Private Shared Function PrintedTables(ByVal Gim As GridInfosManager.GridInfosCLS, ByVal Guide As PrintReportGuidINT,
                                          Optional ByVal Mode As GridLayoutManagerCTRL.PrintModeEnum = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode,
                                          Optional ByVal LayoutId As Integer = -1) As DataSet
        If AppVar.MainMIDIForm Is Nothing Then AppVar.MainMIDIForm = New MainForm
        Dim Made As Boolean = LayoutId < 0
        If Made Then
            Dim Blank As New IO.MemoryStream
            Call New DevExpress.XtraReports.UI.XtraReport().SaveLayout(Blank)
            Using Cmd As New CustomCommand("[STPAddPrintLayout]", Nothing, CommandType.StoredProcedure)
                Cmd.Parameters("@FKID", Gim.Id, "@LayoutName", "test", "@Layout", Blank.ToArray, "@DefaultLayout", False, "@PreLayout", False, "@OldLayoutId", 0)
                LayoutId = CInt(Cmd.ExecuteScalar())
            End Using
        End If
        ' A failing report shows its error in a message box: closed, so that the test fails instead of waiting.
        Dim CloseBoxes As New Threading.Timer(Sub()
                                                  SyncLock Windows.Forms.Application.OpenForms
                                                      For Each Box As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                          Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                      Next
                                                  End SyncLock
                                              End Sub, Nothing, 5000, 2000)
        Try
            Dim Report As CustomReport = New ReportPrint(Gim, Nothing, Guide, Mode).GetReport(LayoutId)
            Assert.NotNull(Report)
            Return CType(Report.Report.DataSource, DataSet)
        Finally
            CloseBoxes.Dispose()
            If Made Then Sql("delete from PrintLayoutTBL where ID = @I", "@I", LayoutId)
        End Try
    End Function

    ''' <summary>
    ''' Printing a warehouse transfer (PrintTransferWareHouseSystem) through a layout made in the
    ''' program: the report gets the transfer's header and rows.
    ''' </summary>
    <Fact>
    Public Sub TransferPrintsItsRowsThroughAProgramLayout()
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "print " & Guid.NewGuid().ToString("N")))
        Dim ToHouse = CInt(Sql("insert into WareHouseTbl (Title) values ('print') returning SysCode"))
        Dim Tr As New TransferWareHoseCls With {.TransferDate = "1405/09/01", .DateAndTime = Date.Now}
        Try
            Dim R As DataRow = Tr.TransferBody.NewRow
            R("GoodSysCode") = Good : R("Quantity") = 2 : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouseFrom") = 1 : R("WareHouseTo") = ToHouse
            Tr.TransferBody.Rows.Add(R)
            Tr.Save()
            Dim Printed = PrintedTables(PrintTransferWareHouseSystem.TransferGim, New PrintTransferWareHouseSystem(New TransferWareHoseCls(Tr.TransferSerial)))
            Assert.Equal(Tr.TransferNo, CInt(Printed.Tables("TransferWareHouse").Rows.Cast(Of DataRow).Single()("TransferNo")))
            Dim Row As DataRow = Printed.Tables("TransferWareHouseDetail").Rows.Cast(Of DataRow).Single()
            Assert.Equal(Good, CInt(Row("GoodSysCode")))
            Assert.Equal("pc", CStr(Row("Unit")))
        Finally
            Sql("delete from TransferWareHoseTbl where SysCode = @S", "@S", Tr.TransferSerial)
            Sql("delete from StockTbl where GoodSysCode = @G", "@G", Good)
            Sql("delete from WareHouseTbl where SysCode = @W", "@W", ToHouse)
        End Try
    End Sub

    ''' <summary>
    ''' Printing a stock receipt (PrintInventorySystem) through a layout made in the program: the
    ''' report gets the slip's header and rows.
    ''' </summary>
    <Fact>
    Public Sub StockSlipPrintsItsRowsThroughAProgramLayout()
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "print " & Guid.NewGuid().ToString("N")))
        Dim Slip As New InventoryCls(InventoryCls.InventoryTypeCST.TransferIn) With {.InventoryDate = "1405/09/01", .InventoryMiladiDate = Date.Now}
        Try
            Dim R As DataRow = Slip.InventoryBody.NewRow
            R("GoodSysCode") = Good : R("Quantity") = 4 : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouse") = 1 : R("RowNo") = 1
            Slip.InventoryBody.Rows.Add(R)
            Slip.Save()
            Dim Back As New InventoryCls(Slip.InventorySerial)
            Dim Printed = PrintedTables(PrintInventorySystem.InventoryGim(Back), New PrintInventorySystem(Back))
            Assert.Equal(Slip.InventorySerial, CInt(Printed.Tables("Inventory").Rows.Cast(Of DataRow).Single()("InventorySerial")))
            Assert.Equal(4D, CDec(Printed.Tables("InventoryDetail").Rows.Cast(Of DataRow).Single()("Quantity")))
        Finally
            Sql("delete from InventoryTBL where InventorySerial = @S", "@S", Slip.InventorySerial)
            Sql("delete from StockTbl where GoodSysCode = @G", "@G", Good)
        End Try
    End Sub

    ''' <summary>
    ''' Printing barcode labels (BarcodeFrm's print, its grid in report-file mode) through a layout
    ''' made in the program: one label a quantity of each kept row.
    ''' </summary>
    <Fact>
    Public Sub LabelsPrintOneAQuantityThroughAProgramLayout()
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "label " & Guid.NewGuid().ToString("N")))
        Try
            Sql("insert into BarcodeTbl (GoodCode, SysCode, Quantity) values (@G, @G, 3)", "@G", Good)
            Dim Printed = PrintedTables(New GridInfosManager("Barcode").DefaultGridInfo, Nothing, GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode)
            Assert.Equal(3, Printed.Tables("Barcode").Select("GoodCode = " & Good).Length)
        Finally
            Sql("delete from StockTbl where GoodSysCode = @G", "@G", Good)
        End Try
    End Sub

    ''' <summary>
    ''' A sale printed after its save (PrintFactorSystem) on a new database: the print order takes
    ''' the screen's first layout, the seeded one, and the report gets the sale's header and both rows.
    ''' </summary>
    <Fact>
    Public Sub SalePrintsItsHeaderAndRowsThroughTheScreensFirstLayout()
        Dim Good = CInt(Sql("insert into StockTbl (Title, FstUnit) values (@T, 'pc') returning GoodSysCode", "@T", "sale " & Guid.NewGuid().ToString("N")))
        Dim Serial = CInt(Sql("insert into InvoiceTbl (Type, InvoiceDate, InvoiceMiladiDate, FK_AccountSysCode, CustomerName) " &
                              "values (1, '1405/09/01', FunShamsiToMiladi('1405/09/01'), @A, 'customer') returning InvoiceSerialNo", "@A", NewAccount(1, "customer")))
        For Each Quantity In {2, 5}
            Sql("insert into invoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Quantity, Fee, UnitRate) values (@I, @G, @Q, 100, 1)", "@I", Serial, "@G", Good, "@Q", Quantity)
        Next
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        Dim Sale As New InvoiceCls(Serial, 0)
        Dim Gim = PrintFactorSystem.InvoiceGim(Sale)
        Dim Order As LayoutPrintingSetting.PrintingOrder = New LayoutPrintingSetting(Gim).PrintOrderCollection(1)
        Dim Printed = PrintedTables(Gim, New PrintFactorSystem(Sale), , Order.LayOutId)
        Assert.Equal(Serial, CInt(Printed.Tables("Invoice").Rows.Cast(Of DataRow).Single()("InvoiceSerialNo")))
        Assert.Equal({2D, 5D}, Printed.Tables("InvoiceDetail").Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Quantity"))).OrderBy(Function(q) q))
    End Sub

    ''' <summary>
    ''' Every screen the print classes print on (invoices, voucher, paid cheque, deposit slip, stock
    ''' slips, transfer, counting, labels, price and distribution lists) has a default layout that
    ''' loads with the Detail band an embedded grid prints in.
    ''' </summary>
    <Fact>
    Public Sub EveryPrintScreenHasADefaultLayout()
        Dim Screens As New List(Of GridInfosManager.GridInfosCLS) From {
            PrintDocumentSystem.DocumentGim, PrintCheckOutSystem.CheckOutGim, New GridInfosManager("CheckInForPrint", Nothing).DefaultGridInfo,
            PrintFastFactorSystem.InvoiceGim, PrintTransferWareHouseSystem.TransferGim, PrintWarehouseCountingSystem.WarehouseCountingGim,
            PrintPricingSystem.PricingGim, PrintDistributionSystem.DistributionGim, PrintHavalehAnbar.HavalehGim, New GridInfosManager("Barcode").DefaultGridInfo,
            PrintInventorySystem.InventoryGim(InventoryCls.InventoryTypeCST.TransferIn), PrintInventorySystem.InventoryGim(InventoryCls.InventoryTypeCST.TransferOut),
            PrintFactorSystem.InvoiceGim(InvoiceCls.InvoiveTypeCST.Sell2, True), PrintFactorSystem.InvoiceGim(InvoiceCls.InvoiveTypeCST.Sell2, False, True)}
        Screens.AddRange([Enum].GetValues(GetType(InvoiceCls.InvoiveTypeCST)).Cast(Of InvoiceCls.InvoiveTypeCST).Select(Function(t) PrintFactorSystem.InvoiceGim(t)))
        For Each Gim In Screens
            Dim Id = CInt(New ReportPrint(Gim, Nothing).PrintLayoutsList.Select("DefaultLayout = true").Single()("id"))
            Dim Report As New CustomReport(New IO.MemoryStream(ReportPrint.GetPrintLayoutStream(Id, Gim.Id)))
            Assert.NotNull(Report.Report.Bands("Detail"))
        Next
    End Sub
End Class

<CollectionDefinition("ReportsTests", DisableParallelization:=True)>
Public Class ReportsTestsCollection
End Class
