Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Invoices (Belroronet) against the SQL Server stand-in, on the default connection that
''' LocalSetting.inf of the test folder names.
''' </summary>
Public Class InvoiceTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        ' The invoice jobs are the Admin user's, as after a login.
        UserLoginManager.CreateDefaultUsersAndGroups()
        AppVar.CurrentUser = UsermanagerCls.GetUser(UserLoginManager._AdminUserId(), Nothing)
        UserLoginManager.ReadDefaultUsersAndGroups()
        ' The program's number format (AppVar.Culcure, which rounds the totals), leaving the
        ' thread's own culture as it was.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        PublicTools.SetCalture()
        Threading.Thread.CurrentThread.CurrentCulture = Culture
    End Sub

    Private Shared Function Sql(ByVal Text As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Text, Nothing, CommandType.Text)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Proc(ByVal Name As String, ByVal ParamArray Pairs As Object()) As DataTable
        Using Cmd As New CustomCommand(Name, Nothing, CommandType.StoredProcedure)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.Fill()
        End Using
    End Function

    ''' <summary>A customer account and a good of unit "pc" sold at 1000 (at most 100000) with 9% + 1% tax.</summary>
    Private Shared Sub NewCustomerAndGood(ByRef Account As Integer, ByRef Good As Integer)
        Dim Tag = Guid.NewGuid().ToString("N")
        Account = CInt(Sql("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (1, @T) returning AccountSysCode", "@T", "customer " & Tag))
        Sql("insert into PersonTbl (FK_AccountSysCode) values (@A)", "@A", Account)
        Good = CInt(Sql("insert into StockTbl (Title, Code, FstUnit, SalePrice1, SalePrice5, MaliatArzeshAfzoodeh, Avarez) values (@T, @C, 'pc', 1000, 100000, 0.09, 0.01) returning GoodSysCode",
                        "@T", "good " & Tag, "@C", Tag.Substring(0, 12)))
    End Sub

    ''' <summary>A new invoice of a type for the customer, with one row of the good: 3 at 1000 less 10%, in warehouse 1.</summary>
    Private Shared Function NewInvoice(ByVal Type As InvoiceCls.InvoiveTypeCST, ByVal Account As Integer, ByVal Good As Integer) As InvoiceCls
        Dim Inv As New InvoiceCls(Type)
        Inv.FK_AccountSysCode = Account
        Inv.CustomerName = "customer"
        Inv.InvoiceDate = LocalSets.MYDate.MiladiToShamsi(Date.Today) : Inv.InvoiceMiladiDate = Date.Today
        Inv.InvoiceNo = Inv.NewInvoiceNo()
        Dim R As DataRow = Inv.InvoiceBody.NewRow
        R("GoodSysCode") = Good : R("Unit") = "pc" : R("UnitRate") = 1 : R("Quantity") = 3 : R("Fee") = 1000
        R("DiscountPercent") = 0.1 : R("DiscountPercent2") = 0 : R("DiscountFee") = 0 : R("MaliatArzeshAfzoodeh") = 0.09 : R("Avarez") = 0.01
        R("WareHouse") = 1 : R("Size") = 0 : R("Color") = 0 : R("RowNo") = 1 : R("UserPrice") = 0 : R("Visitor") = 0 : R("Cost") = 0
        R("VisitorFee") = 0 : R("VisitorPer") = 0 : R("WeightCar") = 0 : R("WeighCarwithBar") = 0 : R("BenefitCost") = 0
        R("PromotionGoodSysCode") = 0 : R("BuyLastFee") = 0 : R("SerialNo") = "" : R("DateExpire") = ""
        Inv.InvoiceBody.Rows.Add(R)
        Return Inv
    End Function

    ''' <summary>
    ''' Saves an invoice as a voucher's invoice row does (InvoiceDocRow): on the voucher's
    ''' transaction, taking its serial once committed.
    ''' </summary>
    Private Shared Sub Save(ByVal Inv As InvoiceCls)
        Using Cmd As New CustomCommand
            Cmd.BeginTrans()
            Inv.Save(Cmd)
            Cmd.Commit()
        End Using
        Inv.Completed()
    End Sub

    ''' <summary>
    ''' Viewing an invoice by its number (InvoiceViewNoBTN) and by its voucher row (InvoiceViewBTN with a
    ''' negative code): the next number of a type follows the last one, the number finds the invoice,
    ''' and once booked on a voucher row the row finds it too.
    ''' </summary>
    <Fact>
    Public Sub InvoiceIsFoundByNumberAndByVoucherRow()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.FromSell, Account, Good)
        Save(Inv)
        Assert.Equal(Inv.InvoiceNo + 1, New InvoiceCls(InvoiceCls.InvoiveTypeCST.FromSell).NewInvoiceNo())
        Dim Found = InvoiceCls.InvoiceListByInvoiceNo(Inv.InvoiceNo, InvoiceCls.InvoiveTypeCST.FromSell)
        Assert.Contains(Found.Rows.Cast(Of DataRow), Function(r) CInt(r(0)) = Inv.InvoiceSerial)

        Dim Doc = CInt(Sql("insert into DocTbl (DocDate) values (@D) returning SysCode", "@D", Inv.InvoiceDate))
        Dim Row = CInt(Sql("insert into DocDetailTbl (Fk_docSysCode, Fk_AccountSyscode) values (@D, @A) returning Syscode", "@D", Doc, "@A", Account))
        Inv.FK_DocsysCode = Row
        Assert.True(Inv.UpdateDocSysCode())
        Dim ByRow As New InvoiceCls(0, Row)
        Assert.Equal(Inv.InvoiceSerial, ByRow.InvoiceSerial)
        Assert.False(ByRow.Movaghat)
        Assert.Equal(1, CInt(Sql("select Sign from InvoiceTbl where InvoiceSerialNo = @S", "@S", Inv.InvoiceSerial)))
    End Sub

    ''' <summary>
    ''' A sale row is refused when the good is not in stock in its warehouse (error 50603), unless the
    ''' user may ignore the stock; a posted purchase brings the stock that lets it through.
    ''' </summary>
    <Fact>
    Public Sub SaleRowNeedsStockUnlessIgnored()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Sale = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Save(Sale)
        Dim AddRow = Sub(Ignore As Boolean)
                         Using Cmd As New CustomCommand("STPCreateinvoicedetail", Nothing, CommandType.StoredProcedure)
                             Cmd.Parameters("GoodSysCode", Good, "Quantity", 2, "Fee", 1000, "Unit", "pc", "UnitRate", 1, "WareHouse", 1,
                                            "FK_InvoiceSysCode", Sale.InvoiceSerial, "RowNo", 2, "@IgnoreAvailability", Ignore, "@IgnorLowPrice", True,
                                            "@invoiceType", InvoiceCls.InvoiveTypeCST.Sell2)
                             Cmd.Execute()
                         End Using
                     End Sub
        Dim Refused = Assert.Throws(Of SqlClient.SqlException)(Sub() AddRow(False))
        Assert.Equal(50603, Refused.Number)
        AddRow(True)

        Dim Buy = NewInvoice(InvoiceCls.InvoiveTypeCST.Buy, Account, Good)
        Buy.InvoiceBody.Rows(0)("Quantity") = 10
        Buy.Amani = True
        Save(Buy)
        AddRow(False)
        Assert.Equal(3, New InvoiceCls(Sale.InvoiceSerial, 0).InvoiceBody.Rows.Count)
    End Sub

    ''' <summary>
    ''' Changing an order's status (InvoiceStatus form through InvoiceCls): the status, its message,
    ''' the dates, the post code and the return reason are kept and read back.
    ''' </summary>
    <Fact>
    Public Sub OrderStatusIsKept()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Save(Inv)
        Assert.Contains(InvoiceCls.InvoiceStatus().Rows.Cast(Of DataRow), Function(r) CInt(r("ID")) = InvoiceCls.InvoiveStatus.SendOrder)
        Inv.StatusID = InvoiceCls.InvoiveStatus.SendOrder
        Inv.StatusPromp = "sent"
        Inv.DeliverDate = Inv.InvoiceDate
        Inv.PostFollowCode = "P-1"
        Inv.EditInvoiceStatus()
        Dim Loaded As New InvoiceCls(Inv.InvoiceSerial, 0)
        Assert.Equal(InvoiceCls.InvoiveStatus.SendOrder, Loaded.StatusID)
        Assert.Equal("sent", Loaded.StatusPromp)
        Assert.Equal(Inv.InvoiceDate, Loaded.DeliverDate)
        Assert.Equal("P-1", Loaded.PostFollowCode)
    End Sub

    ''' <summary>
    ''' Extra cost and revenue lines of an invoice (its cost grid): every kind is offered, the amounts
    ''' given are saved, and a revenue kind (sign -1) counts against the total.
    ''' </summary>
    <Fact>
    Public Sub CostLinesAreSavedWithTheirSign()
        Dim Cost = CInt(Sql("insert into InvoiceCostTbl (Title, Sign) values (@T, 1) returning SysCode", "@T", "freight " & Guid.NewGuid().ToString("N")))
        Dim Revenue = CInt(Sql("insert into InvoiceCostTbl (Title, Sign) values (@T, -1) returning SysCode", "@T", "rebate " & Guid.NewGuid().ToString("N")))
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        For Each R As DataRow In Inv.InvoiceCost.Rows
            If CInt(R("SysCode")) = Cost Then R("Amount") = 200
            If CInt(R("SysCode")) = Revenue Then R("Amount") = 50
        Next
        Save(Inv)
        Dim Loaded As New InvoiceCls(Inv.InvoiceSerial, 0)
        Assert.Equal(150D, Loaded.CostAmount)
        Assert.Equal(2970D + 150D, Loaded.TotalAmount)
        Assert.Equal(2, CInt(Sql("select count(*) from InvoiceCostDetailTbl where FK_FactorSerialNo = @S", "@S", Inv.InvoiceSerial)))
    End Sub

    ''' <summary>
    ''' The stored profit of an invoice with an extra cost: the rows' profit (2700, at no buying
    ''' price) less the cost of 200 once, when saved and again when edited.
    ''' </summary>
    <Fact>
    Public Sub StoredProfitTakesTheCostsOffOnce()
        Dim Cost = CInt(Sql("insert into InvoiceCostTbl (Title, Sign) values (@T, 1) returning SysCode", "@T", "freight " & Guid.NewGuid().ToString("N")))
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        For Each R As DataRow In Inv.InvoiceCost.Rows
            If CInt(R("SysCode")) = Cost Then R("Amount") = 200
        Next
        Save(Inv)
        Assert.Equal(2500D, CDec(Sql("select Benefit from InvoiceTbl where InvoiceSerialNo = @S", "@S", Inv.InvoiceSerial)))
        Dim Loaded As New InvoiceCls(Inv.InvoiceSerial, 0)
        Save(Loaded)
        Assert.Equal(2500D, CDec(Sql("select Benefit from InvoiceTbl where InvoiceSerialNo = @S", "@S", Inv.InvoiceSerial)))
    End Sub

    ''' <summary>
    ''' A customer's price list (PricingCls): saved with its rows, read back, and its prices made the
    ''' goods' sale prices (ViewPricing's re-pricing); then deleted.
    ''' </summary>
    <Fact>
    Public Sub PriceListIsSavedAppliedAndDeleted()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim P As New PricingCls()
        P.AccountSysCode = Account
        P.PricingDate = LocalSets.MYDate.MiladiToShamsi(Date.Today) : P.PricingMiladiDate = Date.Today
        P.PricingNo = P.NewPricingNo()
        Dim R As DataRow = P.PricingBody.NewRow
        R("GoodSysCode") = Good : R("Fee") = 900 : R("DiscountPer") = 0 : R("LastDiscountPer") = 0 : R("TasviehDay") = 30 : R("RowNo") = 1
        For i = 1 To 5
            R("SalePrice" & i & "Per") = 0 : R("SalePrice" & i) = 1000 + i
        Next
        P.PricingBody.Rows.Add(R)
        P.Save()
        Dim Serial = P.PricingSerial
        Assert.True(Serial > 0)
        Dim Loaded As New PricingCls(Serial)
        Assert.Equal(Account, Loaded.AccountSysCode)
        Assert.Equal(1, Loaded.PricingBody.Rows.Count)
        Assert.Equal(900D, CDec(Loaded.PricingBody.Rows(0)("Fee")))
        Assert.Equal(P.PricingNo + 1, Loaded.NewPricingNo())

        Using Cmd As New CustomCommand("[STPRePricingGoods]", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("ID", Serial)
            Cmd.Execute()
        End Using
        Assert.Equal(1003D, New GoodCls(Good).SalePrice3)

        Loaded.Delete()
        Assert.Throws(Of MyObjects.CustomException)(Function() New PricingCls(Serial))
    End Sub

    ''' <summary>
    ''' A distribution list (DistributionCls) takes sales out: it is saved with its invoices and read
    ''' back, the invoice then names its list, and a sale already on a list is not offered again.
    ''' </summary>
    <Fact>
    Public Sub DistributionListHoldsItsInvoices()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Save(Inv)
        Assert.Contains(DistributionCls.ListInvoiceForDistribution().Rows.Cast(Of DataRow), Function(x) CInt(x("InvoiceSerialNo")) = Inv.InvoiceSerial)

        Dim D As New DistributionCls
        D.DistributionDate = Inv.InvoiceDate : D.DistributionMiladiDate = Date.Today
        D.DistributionNo = D.NewDistributionNo()
        Dim R As DataRow = D.DistributionBody.NewRow
        R("InvoiceSerialCode") = Inv.InvoiceSerial : R("InvoiceCode") = Inv.InvoiceSerial : R("RowNo") = 1
        D.DistributionBody.Rows.Add(R)
        D.Save()
        Assert.True(D.DistributionSerial > 0)

        Dim Loaded As New DistributionCls(D.DistributionSerial)
        Assert.Equal(Inv.InvoiceSerial, CInt(Loaded.DistributionBody.Rows.Cast(Of DataRow).Single()("InvoiceSerialCode")))
        Assert.Equal(2970D, CDec(Loaded.DistributionBody.Rows(0)("TotalAmount")))
        Assert.Equal(D.DistributionSerial, New InvoiceCls(Inv.InvoiceSerial, 0).DistributionSerial)
        Assert.DoesNotContain(DistributionCls.ListInvoiceForDistribution().Rows.Cast(Of DataRow), Function(x) CInt(x("InvoiceSerialNo")) = Inv.InvoiceSerial)
    End Sub

    ''' <summary>
    ''' A saved distribution list opened and saved again (DistributionForm's edit) keeps its one
    ''' invoice once.
    ''' </summary>
    <Fact>
    Public Sub EditedDistributionListKeepsItsInvoicesOnce()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Save(Inv)
        Dim D As New DistributionCls
        D.DistributionDate = Inv.InvoiceDate : D.DistributionMiladiDate = Date.Today
        D.DistributionNo = D.NewDistributionNo()
        Dim R As DataRow = D.DistributionBody.NewRow
        R("InvoiceSerialCode") = Inv.InvoiceSerial : R("InvoiceCode") = Inv.InvoiceSerial : R("RowNo") = 1
        D.DistributionBody.Rows.Add(R)
        D.Save()

        Dim Edited As New DistributionCls(D.DistributionSerial)
        Edited.Comment = "edited"
        Edited.Save()
        Assert.Equal(1, New DistributionCls(D.DistributionSerial).DistributionBody.Rows.Count)
    End Sub

    ''' <summary>
    ''' A user whose group may delete distribution lists (and not price lists) deletes a list, as
    ''' the list's menu offers it to that user.
    ''' </summary>
    <Fact>
    Public Sub DistributionListIsDeletedByAUserAllowedToDeleteDistributionLists()
        Dim D As New DistributionCls
        D.DistributionDate = LocalSets.MYDate.MiladiToShamsi(Date.Today) : D.DistributionMiladiDate = Date.Today
        D.DistributionNo = D.NewDistributionNo()
        D.Save()
        Dim Group = UsermanagerCls.AddGroup("G" & Guid.NewGuid().ToString("N").Substring(0, 12))
        UsermanagerCls.AddPolicy(Group, {New UsermanagerCls.Policys With {.PolicyID = UsermanagerCls.PolicyEnum.DistributionList_Delete, .PolicyValue = 1}})
        Dim Admin = AppVar.CurrentUser
        AppVar.CurrentUser = New UsermanagerCls.Users With {.UID = 0, .UserGroupId = Group}
        UserLoginManager.FillPolicyTable()
        Try
            D.Delete()
        Finally
            AppVar.CurrentUser = Admin
            UserLoginManager.FillPolicyTable()
        End Try
        Assert.Throws(Of MyObjects.CustomException)(Function() New DistributionCls(D.DistributionSerial))
    End Sub

    ''' <summary>
    ''' Issuing a sale (FactorForm through InvoiceCls): the header and its row are
    ''' stored, read back with the same totals, listed among the sales, changed and deleted.
    ''' </summary>
    <Fact>
    Public Sub SaleIsSavedReadBackEditedAndDeleted()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        ' 3 x 1000 less 10% is 2700, and 10% tax on it makes 2970.
        Assert.Equal(2970D, Inv.InvoiceAmount)
        Save(Inv)
        Dim Serial = Inv.InvoiceSerial
        Assert.True(Serial > 0)

        Dim Loaded As New InvoiceCls(Serial, 0)
        Assert.Equal(InvoiceCls.InvoiveTypeCST.Sell2, Loaded.Type)
        Assert.True(Loaded.Movaghat)
        Assert.Equal(Account, Loaded.FK_AccountSysCode)
        Assert.Equal(1, Loaded.InvoiceBody.Rows.Count)
        Assert.Equal(2970D, Loaded.InvoiceAmount)
        Assert.Equal(270D, Loaded.InvoiceAmountMaliat + Loaded.InvoiceAmountAvarez)
        Dim Listed = Proc("STPListInvoiceSell").Select("InvoiceSerialNo = " & Serial)
        Assert.Equal(2970D, CDec(Listed.Single()("TotalAmount")))

        Loaded.InvoiceBody.Rows(0)("Quantity") = 4
        Save(Loaded)
        Assert.Equal(3960D, New InvoiceCls(Serial, 0).InvoiceAmount)

        Loaded.Delete()
        Assert.Throws(Of MyObjects.CustomException)(Function() New InvoiceCls(Serial, 0))
    End Sub

    ''' <summary>
    ''' Editing the invoice list in place (FactorListForm's editable grid, through the procedure
    ''' STPInvoiceHeader-SomeEdit): the payment, delivery and archive columns set on a row are saved.
    ''' </summary>
    <Fact>
    Public Sub InvoiceListRowIsEditedInPlace()
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Save(Inv)
        Dim List = Proc("STPListInvoiceSell")
        Dim Grid As New DevExpress.XtraGrid.GridControl
        Dim View As New DevExpress.XtraGrid.Views.Grid.GridView(Grid)
        Grid.MainView = View
        Grid.DataSource = List
        Dim AU As AutoUpdateTable = Nothing
        AutoUpdateTable.InitializeAutoUpdate(AU, View, "STPInvoiceHeader-SomeEdit", "InvoiceSerialNo", "", True, Nothing, Nothing)
        AU.SetDatatable(List)
        Dim Row = List.Select("InvoiceSerialNo = " & Inv.InvoiceSerial).Single()
        Row("PaymentDate") = "1403/06/01" : Row("RecivedDate") = "1403/06/02" : Row("ArchiveName") = "box 7"
        AU.Save()
        Assert.Equal("", Row.RowError)
        Dim Loaded As New InvoiceCls(Inv.InvoiceSerial, 0)
        Assert.Equal("1403/06/01", Loaded.PaymentDate)
        Assert.Equal("1403/06/02", Loaded.RecieveDate)
        Assert.Equal("box 7", CStr(Sql("select ArchiveName from InvoiceTbl where InvoiceSerialNo = @S", "@S", Inv.InvoiceSerial)))
    End Sub

    ''' <summary>
    ''' The visitors' visit schedule (VisitScaduleForm): a visitor's day added to the list is saved
    ''' through AutoUpdateTable into its table and read back by the list procedure.
    ''' </summary>
    <Fact>
    Public Sub VisitDayIsSavedFromTheList()
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim AU As New AutoUpdateTable
        AU.SelectCMd = AU.MakeCommand("[STPListVisitScadule]")
        Dim DT As DataTable = AU.FilledDT()
        AU.AutoUpdate = True
        Dim R As DataRow = DT.NewRow
        R("Title") = Account : R("ShamsiDate") = "1403/02/03" : R("date") = LocalSets.MYDate.CCDate("1403/02/03") : R("Comment") = "" : R("Zone") = 0
        DT.Rows.Add(R)
        AU.SetDatatable(DT)
        AU.Save()
        Assert.Equal("", R.RowError)
        AU.SelectCMd = AU.MakeCommand("[STPListVisitScadule]")
        Dim Back As DataRow = AU.FilledDT().Select("Title=" & Account).Single()
        Assert.Equal("1403/02/03", CStr(Back("ShamsiDate")))
    End Sub

    ''' <summary>
    ''' The kinds of invoice costs (InvoiceCostListForm): a kind added to the list is saved through
    ''' AutoUpdateTable and offered on every new invoice.
    ''' </summary>
    <Fact>
    Public Sub CostKindIsSavedFromTheList()
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        Dim Title As String = "packing " & Guid.NewGuid().ToString("N")
        Dim AU As New AutoUpdateTable
        AU.SelectCMd = AU.MakeCommand("STPListInvoiceCosts")
        Dim DT As DataTable = AU.FilledDT()
        AU.AutoUpdate = True
        Dim R As DataRow = DT.NewRow
        R("Title") = Title : R("Sign") = -1 : R("CostPersent") = 0
        DT.Rows.Add(R)
        AU.SetDatatable(DT)
        AU.Save()
        Assert.Equal("", R.RowError)
        Dim Offered = New InvoiceCls(InvoiceCls.InvoiveTypeCST.Sell2).InvoiceCost.Select("Title = '" & Title & "'")
        Assert.Equal(-1, CInt(Offered.Single()("Sign")))
    End Sub

    ''' <summary>
    ''' The invoice form caps each cost row at its kind's percent of the goods total; the percent
    ''' comes from the cost kind, and a kind that is not there gives 0.
    ''' </summary>
    <Fact>
    Public Sub CostCapPercentIsTheCostKindsPercent()
        Dim Title As String = "cost kind " & Guid.NewGuid().ToString("N")
        Using Cmd As New CustomCommand("insert into InvoiceCostTbl (Title, Sign, CostPersent) values (@Title, 1, 7.5)", Nothing, CommandType.Text)
            Cmd.Parameters("Title", Title)
            Cmd.Execute()
        End Using
        Dim Code As Integer
        Using Cmd As New CustomCommand("select SysCode from InvoiceCostTbl where Title = @Title", Nothing, CommandType.Text)
            Cmd.Parameters("Title", Title)
            Code = CInt(Cmd.ExecuteScalar())
        End Using
        Try
            Assert.Equal(7.5, InvoiceBenefitAndCost.GetPercent(Code))
            Assert.Equal(0.0, InvoiceBenefitAndCost.GetPercent(Code + 100000))
        Finally
            Using Cmd As New CustomCommand("delete from InvoiceCostTbl where SysCode = @Code", Nothing, CommandType.Text)
                Cmd.Parameters("Code", Code)
                Cmd.Execute()
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' A new invoice's payment and follow-up dates (FactorForm.Invoice sets them to ""): an empty
    ''' text leaves the date box empty, also once the box is left, and a date put in later shows
    ''' as given.
    ''' </summary>
    <Fact>
    Public Sub EmptyDateLeavesTheDateBoxEmpty()
        Using Box As New DateBoxPro
            Box.ShamsiDate = ""
            ' Leaving the box reads its text again, as MiladiDate does.
            Call Box.MiladiDate.ToString()
            Assert.Equal("", Box.ShamsiDate)
            Box.ShamsiDate = "1403/02/05"
            Assert.Equal("1403/02/05", Box.ShamsiDate)
        End Using
    End Sub

    ''' <summary>
    ''' Printing an invoice with no layout chosen (layout 0) finds the layout made for its screen
    ''' (the invoice type's grid info); a chosen layout is found by its id.
    ''' </summary>
    <Fact>
    Public Sub InvoicePrintFindsTheScreensLayout()
        Dim Screen As Integer = PrintFactorSystem.InvoiceGim(InvoiceCls.InvoiveTypeCST.TransferIn).Id
        Dim Layout As Byte() = {1, 2, 3}
        Dim Id As Integer
        Dim ScreensDefault = Sql("select ID from PrintLayoutTBL where FKID = @Screen and DefaultLayout", "@Screen", Screen)
        Using Cmd As New CustomCommand("[STPAddPrintLayout]", Nothing, CommandType.StoredProcedure)
            Cmd.Parameters("@FKID", Screen, "@LayoutName", "invoice " & Guid.NewGuid().ToString("N"), "@Layout", Layout, "@DefaultLayout", True, "@PreLayout", False, "@OldLayoutId", 0)
            Id = CInt(Cmd.ExecuteScalar())
        End Using
        Try
            Assert.Equal(Layout, ReportPrint.GetPrintLayoutStream(0, Screen))
            Assert.Equal(Layout, ReportPrint.GetPrintLayoutStream(Id, Screen))
        Finally
            Sql("delete from PrintLayoutTBL where ID = @Id", "@Id", Id)
            Sql("update PrintLayoutTBL set DefaultLayout = true where ID = @Id", "@Id", If(ScreensDefault, 0))
        End Try
    End Sub

    ''' <summary>
    ''' Picking a good in a row of the invoice window fills the row from the good: its unit and
    ''' unit rate, its sale price as the fee, and the header's warehouse.
    ''' </summary>
    <Fact>
    Public Sub PickedGoodFillsTheInvoiceRow()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
        Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
            ' The window's controls are Friend to the program.
            Dim Control = Function(Name As String) GetType(FactorForm).GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = Control("MainGridView")
            CType(Control("DefaultWareHouseCMB"), DevExpress.XtraEditors.LookUpEdit).EditValue = 1
            View.FocusedRowHandle = 0
            View.SetRowCellValue(0, "GoodCode", Good)
            Dim Row As DataRow = Form.Invoice.InvoiceBody.Rows(0)
            Assert.Equal("pc", Row("Unit"))
            Assert.Equal(1.0, CDbl(Row("UnitRate")))
            Assert.Equal(1000.0, CDbl(Row("Fee")))
            Assert.Equal(1, CInt(Row("WareHouse")))
        End Using
    End Sub

    ''' <summary>
    ''' A serial-numbered good with a second unit, picked in a row while the second unit is the
    ''' default (FactorForm.FillUnit): the good offers only its first unit, so the row takes that
    ''' unit at rate 1.
    ''' </summary>
    <Fact>
    Public Sub SerialGoodRowTakesItsOnlyUnit()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Sql("update StockTbl set SecUnit = 'box', UnitRate = 12, SerialNo = true where GoodSysCode = @G", "@G", Good)
        Dim SndUnitDefault As Boolean = ProgramSetting.Invoice.SndUnitDefault
        ProgramSetting.Invoice.SndUnitDefault = True
        Try
            FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
            Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GetType(FactorForm).GetProperty("MainGridView", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
                View.FocusedRowHandle = 0
                View.SetRowCellValue(0, "GoodCode", Good)
                Dim Row As DataRow = Form.Invoice.InvoiceBody.Rows(0)
                Assert.Equal("pc", Row("Unit").ToString())
                Assert.Equal(1.0, CDbl(Row("UnitRate")))
            End Using
        Finally
            ProgramSetting.Invoice.SndUnitDefault = SndUnitDefault
        End Try
    End Sub

    ''' <summary>
    ''' A row's quantity typed as "=" and the row's total (FactorForm's ValidatingEditor): the total
    ''' divided by the fee, so the row comes to the total typed: "=1000" at a fee of 300.
    ''' </summary>
    <Fact>
    Public Sub QuantityTypedAsTotalGivesThatTotal()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
        Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
            Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GetType(FactorForm).GetProperty("MainGridView", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
            View.FocusedRowHandle = 0
            View.SetRowCellValue(0, "GoodCode", Good)
            Dim Row As DataRow = Form.Invoice.InvoiceBody.Rows(0)
            Row("Fee") = 300
            View.FocusedRowHandle = 0
            View.HideEditor()
            View.FocusedColumn = View.Columns("Quantity")
            Dim Typed As New DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs("=1000")
            GetType(FactorForm).GetMethod("MainGridView_ValidatingEditor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, New Object() {View, Typed})
            Assert.Equal(1000D, Math.Round(CDec(Typed.Value) * 300D, 2))
        End Using
    End Sub

    ''' <summary>
    ''' A sale row of a good with a promotion (FactorForm.PromotionCheck, on the quantity typed): the
    ''' free good's row is added, and the edited row stays on its own good, so clearing its discount
    ''' gives its own good's discount (5%), not the free good's (20%).
    ''' </summary>
    <Fact>
    Public Sub PromotionRowLeavesTheEditedRowOnItsGood()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good, Free As Integer
        NewCustomerAndGood(Account, Good)
        NewCustomerAndGood(Account, Free)
        Sql("update StockTbl set HasPromotion = true, DiscontPer = 0.05 where GoodSysCode = @G", "@G", Good)
        Sql("update StockTbl set DiscontPer = 0.2 where GoodSysCode = @G", "@G", Free)
        Sql("insert into PromotionTBL (GoodSysCode, Title, BuyQuantity, PromotionQuantity) values (@G, @F, 2, 1)", "@G", Good, "@F", Free)
        Dim AutoInsert As Boolean = ProgramSetting.Invoice.PromotionGoodsAutoInsert
        ProgramSetting.Invoice.PromotionGoodsAutoInsert = True
        Try
            FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
            Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = GetType(FactorForm).GetProperty("MainGridView", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
                View.FocusedRowHandle = 0
                View.SetRowCellValue(0, "GoodCode", Good)
                View.SetRowCellValue(0, "Quantity", 4)
                Dim Rows = Form.Invoice.InvoiceBody.Rows.Cast(Of DataRow)()
                Assert.Contains(Rows, Function(r) Not IsDBNull(r("GoodSysCode")) AndAlso CInt(r("GoodSysCode")) = Free)
                Dim Row As DataRow = Rows.First(Function(r) Not IsDBNull(r("GoodSysCode")) AndAlso CInt(r("GoodSysCode")) = Good)
                View.SetRowCellValue(Form.Invoice.InvoiceBody.Rows.IndexOf(Row), "DiscountPercent", DBNull.Value)
                Assert.Equal(0.05, CDbl(Row("DiscountPercent")), 4)
            End Using
        Finally
            ProgramSetting.Invoice.PromotionGoodsAutoInsert = AutoInsert
        End Try
    End Sub

    ''' <summary>
    ''' A new invoice window shows its currency's rates (1 for the main currency), which the save
    ''' reads as numbers.
    ''' </summary>
    <Fact>
    Public Sub NewInvoiceHasItsCurrencyRates()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Buy, Nothing)
        Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
            Dim Control = Function(Name As String) GetType(FactorForm).GetProperty(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form)
            Assert.Equal(1.0, CDbl(CType(Control("BaseRateBox"), DevExpress.XtraEditors.TextEdit).Text))
            Assert.Equal(1.0, CDbl(CType(Control("MainRateBox"), DevExpress.XtraEditors.TextEdit).Text))
        End Using
    End Sub

    ''' <summary>
    ''' The layout manager of a new sale invoice's window holds the layouts of the screen the
    ''' invoice prints on once saved with its voucher (the sale invoice, not the temporary one).
    ''' </summary>
    <Fact>
    Public Sub InvoiceLayoutManagerIsTheSavedInvoicesScreen()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
        Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
            Dim Shown As Integer = -1
            Dim Closer As New System.Windows.Forms.Timer With {.Interval = 300}
            AddHandler Closer.Tick, Sub()
                                        Dim Manager = System.Windows.Forms.Application.OpenForms.OfType(Of PrintLayoutManagerForm).FirstOrDefault
                                        If Manager Is Nothing Then Exit Sub
                                        Closer.Stop()
                                        Dim RP As ReportPrint = GetType(PrintLayoutManagerForm).GetField("RP", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Manager)
                                        Shown = RP.RefId
                                        Manager.Close()
                                    End Sub
            Closer.Start()
            GetType(FactorForm).GetMethod("PrintSettingRbTS_ItemClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, New Object() {Nothing, Nothing})
            Closer.Dispose()
            Assert.Equal(PrintFactorSystem.InvoiceGim(InvoiceCls.InvoiveTypeCST.Sell2).Id, Shown)
        End Using
    End Sub

    ''' <summary>
    ''' A sale saved in the invoice window with a loyalty card whose balance was found goes to the card
    ''' service the config's ManiBon.Url names, which changes the card's balance, and the transaction log
    ''' keeps the card's new balance and the sale's amount. The window then starts the next sale without the
    ''' card: that sale, with no card typed, is sent to none.
    ''' </summary>
    <Fact>
    Public Sub SaleWithCardIsSentToTheCardAndLogged()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        ' The shop's code at the card service (the CRM setting) and a card of the service.
        MySetting.SqlSaveSetting("Program.CRMAutorizeCode", "belroro-local-loyalty-code", MySetting.SettingType.Combine)
        Const Card As String = "09120000001"
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
        Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
            ' The window's card for the first sale (the window holds none once it starts the next).
            Dim CRM As ManiBon = Form.CRM
            Dim Balance = Function() Task.Run(Function() CRM.GetBalance(Card)).Result
            Dim Before As Decimal = Balance()
            ' As the card box leaves it once the card's balance is found; no print after the save.
            Form.CRM.ID = Card : Form.CRM.SaveTransaction = True
            CType(GetType(FactorForm).GetProperty("PrintActivateChk", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Form), System.Windows.Forms.CheckBox).Checked = False
            ' A sale saved in the window: the window sends it after the save, and then starts a new invoice.
            Dim Sale = Function()
                           Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
                           Form.Invoice = Inv
                           Save(Inv)
                           Dim Until = Now.AddSeconds(20)
                           Do While Form.Invoice Is Inv AndAlso Now < Until
                               System.Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(50)
                           Loop
                           Return Inv
                       End Function
            Dim First = Sale()
            Dim After As Decimal = Balance()
            Assert.NotEqual(Before, After)
            Assert.Equal(After, CDec(Sql("select TotalDedicatedCredit from DiscountTransactionTBL where FK_SerialInvoiceNo = @S and CardNo = @C and InvoiceAmount = @A",
                                         "@S", First.InvoiceSerial, "@C", Card, "@A", First.TotalAmount)))
            Assert.Equal(0, CInt(Sql("select count(*) from DiscountTransactionTBL where FK_SerialInvoiceNo = @S", "@S", Sale().InvoiceSerial)))
        End Using
    End Sub

    ''' <summary>As a user whose group holds every policy but the one given, runs a job, then the Admin again.</summary>
    Private Shared Sub AsUserWithout(ByVal Policy As Integer, ByVal Job As Action)
        Dim Group = UsermanagerCls.AddGroup("G" & Guid.NewGuid().ToString("N").Substring(0, 12))
        Sql("insert into GroupPolicys (GroupId, PolicyID, PolicyValue) select @G, PolicyID, 1 from Policys where PolicyID <> @P", "@G", Group, "@P", Policy)
        Dim Admin = AppVar.CurrentUser
        AppVar.CurrentUser = New UsermanagerCls.Users With {.UID = 0, .UserGroupId = Group}
        UserLoginManager.FillPolicyTable()
        Try
            Job()
        Finally
            AppVar.CurrentUser = Admin
            UserLoginManager.FillPolicyTable()
        End Try
    End Sub

    ''' <summary>
    ''' A user without a cost kind's policy (the base policy plus the kind's code) edits and saves an
    ''' invoice holding 200 of that kind: the cost is not shown to the user but stays stored and counted.
    ''' </summary>
    <Fact>
    Public Sub CostHiddenFromTheUserIsKeptWhenTheUserSaves()
        Dim Cost = CInt(Sql("insert into InvoiceCostTbl (Title, Sign) values (@T, 1) returning SysCode", "@T", "freight " & Guid.NewGuid().ToString("N")))
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Inv.InvoiceCost.Select("SysCode = " & Cost).Single()("Amount") = 200
        Save(Inv)
        AsUserWithout(UsermanagerCls.PolicyEnum.Anbar_Access_BenefitAndCost + Cost,
                      Sub()
                          Dim Edited As New InvoiceCls(Inv.InvoiceSerial, 0)
                          Assert.Empty(Edited.InvoiceCost.Select("SysCode = " & Cost))
                          Save(Edited)
                      End Sub)
        Assert.Equal(200D, CDec(Sql("select sum(Amount) from InvoiceCostDetailTbl where FK_FactorSerialNo = @S", "@S", Inv.InvoiceSerial)))
        Assert.Equal(2970D + 200D, New InvoiceCls(Inv.InvoiceSerial, 0).TotalAmount)
    End Sub

    ''' <summary>
    ''' A user without the discount-amount policy sells 3 at 1000 with a discount amount of 50 on a good
    ''' whose discount cap is 10%: 50 is within 10% of the row's 3000, so the sale is saved.
    ''' </summary>
    <Fact>
    Public Sub DiscountAmountWithinTheGoodsCapIsSaved()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Sql("update StockTbl set DiscontPer = 0.1 where GoodSysCode = @G", "@G", Good)
        Dim Inv = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Inv.InvoiceBody.Rows(0)("DiscountFee") = 50
        AsUserWithout(UsermanagerCls.PolicyEnum.Anbar_Access_DiscountFee, Sub() Save(Inv))
        Assert.True(Inv.InvoiceSerial > 0)
    End Sub

    ''' <summary>
    ''' A sale of one good in two colours with the stock check on: 10 of colour 0 and 1 of colour 7 in
    ''' stock, a row of each colour within its own stock is saved, whichever colour's row comes first.
    ''' </summary>
    <Fact>
    Public Sub RowsOfOneGoodInTwoColoursReadTheirOwnStock()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim Buy = NewInvoice(InvoiceCls.InvoiveTypeCST.Buy, Account, Good)
        Buy.InvoiceBody.Rows(0)("Quantity") = 10
        Buy.InvoiceBody.ImportRow(Buy.InvoiceBody.Rows(0))
        Buy.InvoiceBody.Rows(1)("Quantity") = 1 : Buy.InvoiceBody.Rows(1)("Color") = 7
        Buy.Amani = True
        Save(Buy)
        Dim Sale = NewInvoice(InvoiceCls.InvoiveTypeCST.Sell2, Account, Good)
        Sale.InvoiceBody.ImportRow(Sale.InvoiceBody.Rows(0))
        Sale.InvoiceBody.Rows(0)("Quantity") = 1 : Sale.InvoiceBody.Rows(0)("Color") = 7
        Dim Check As Boolean = ProgramSetting.Invoice.Sell.ErrorForStockAvailability
        ProgramSetting.Invoice.Sell.ErrorForStockAvailability = True
        Try
            Save(Sale)
            Sale.InvoiceBody.ImportRow(Sale.InvoiceBody.Rows(0))
            Sale.InvoiceBody.Rows.RemoveAt(0)
            Save(Sale)
        Finally
            ProgramSetting.Invoice.Sell.ErrorForStockAvailability = Check
        End Try
    End Sub

    ''' <summary>Runs Job while the message boxes it shows are closed, so that a case fails instead of waiting.</summary>
    Private Shared Sub WithBoxesClosed(ByVal Job As Action)
        Using Closer As New Threading.Timer(Sub()
                                                For Each Box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                    Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                Next
                                            End Sub, Nothing, 3000, 1000)
            Job()
        End Using
    End Sub

    ''' <summary>
    ''' A database whose settings lack the loyalty card's cost (Program.CostFactor) opens the sale window
    ''' with its card client, which then names no cost.
    ''' </summary>
    <Fact>
    Public Sub SaleWindowOpensWithoutTheCardCostSetting()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        MySetting.SqlDeleteSetting("Program.CostFactor", MySetting.SettingType.Server)
        Try
            WithBoxesClosed(Sub() FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing))
            Using Form As FactorForm = System.Windows.Forms.Application.OpenForms.OfType(Of FactorForm).Last
                Assert.Equal(0, Form.CRM.CostCode)
            End Using
        Finally
            MySetting.SqlSaveSetting("Program.CostFactor", "0", MySetting.SettingType.Server)
        End Try
    End Sub

    ''' <summary>
    ''' A user allowed everything but changing warehouse transfers is offered the change item in a price
    ''' list's view (ViewPricing).
    ''' </summary>
    <Fact>
    Public Sub PriceListViewOffersChangeToAUserAllowedToChangePriceLists()
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
        Dim Account, Good As Integer
        NewCustomerAndGood(Account, Good)
        Dim P As New PricingCls With {.AccountSysCode = Account, .PricingDate = LocalSets.MYDate.MiladiToShamsi(Date.Today), .PricingMiladiDate = Date.Today}
        P.PricingNo = P.NewPricingNo()
        P.Save()
        AsUserWithout(UsermanagerCls.PolicyEnum.TransferWareHouse_Edit,
                      Sub()
                          WithBoxesClosed(Sub() ViewPricing.CustomShow(P.PricingSerial))
                          Using View As ViewPricing = System.Windows.Forms.Application.OpenForms.OfType(Of ViewPricing).Last
                              Dim Change = GetType(ViewPricing).GetProperty("تغییرToolStripMenuItem1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(View)
                              Assert.True(CType(Change, System.Windows.Forms.ToolStripMenuItem).Available)
                          End Using
                      End Sub)
    End Sub
End Class
