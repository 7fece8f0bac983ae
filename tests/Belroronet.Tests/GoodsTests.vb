Imports System.Reflection
Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

''' <summary>
''' Goods, stock and warehouse jobs of Belroronet.
''' </summary>
Public Class GoodsTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        ' The program's start-up user, as StartUpInit sets it before any job.
        AppVar.CurrentUser = UsermanagerCls.Users.SystemStartUpUser
        ' No key here: the demo lock, as the program runs without one.
        AppVar.LockInfo = New LockCls
    End Sub

    Private Shared Function NewGood(ByVal Title As String) As GoodCls
        Dim Good As New GoodCls With {.Title = Title, .FstUnit = "pc", .SalePrice1 = 1200D, .Code = "C" & Title.Substring(0, 8), .IgnorIfDuplicate = True}
        Good.Create()
        Return Good
    End Function

    Private Shared Sub Run(ByVal Sql As String, ByVal ParamArray Pairs As Object())
        Using Cmd As New CustomCommand(Sql, Nothing, CommandType.Text)
            Cmd.Parameters(Pairs)
            Cmd.Execute()
        End Using
    End Sub

    Private Shared Function Scalar(ByVal Sql As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Sql, Nothing, CommandType.Text)
            Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Defining a good (AddKalaForm through GoodCls): it is created, found by its code, edited and
    ''' deleted; a deleted good is no longer found and is queued for the visitors' server.
    ''' </summary>
    <Fact>
    Public Sub GoodIsCreatedFoundEditedAndDeleted()
        Dim Title As String = Guid.NewGuid().ToString("N")
        Dim Good As GoodCls = NewGood(Title)
        Dim Code As Integer = Good.SysCode
        Assert.True(Code > 0)
        Dim Loaded As New GoodCls(Code)
        Assert.Equal(Title, Loaded.Title)
        Assert.Equal(1200D, Loaded.SalePrice1)
        Assert.Equal(Code, New GoodCls("C" & Title.Substring(0, 8), "").SysCode)
        Assert.False(New GoodCls With {.Title = Title, .SysCode = Code}.IsGoodExist())
        Assert.True(New GoodCls With {.Title = Title}.IsGoodExist())

        Loaded.SalePrice1 = 1500D
        Loaded.IgnorIfDuplicate = True
        Loaded.Edit()
        Assert.Equal(1500D, New GoodCls(Code).SalePrice1)

        Loaded.Delete()
        Assert.Throws(Of GoodCls.EXCGoodNotFound)(Function() New GoodCls(Code))
        Assert.Equal(1, CInt(Scalar("select count(*) from StockDeletedTbl where GoodSysCode = @Code", "Code", Code)))
    End Sub

    ''' <summary>
    ''' A warehouse transfer (TransferWareHoseCls) takes the quantity out of one warehouse and into
    ''' the other; the transfer being edited is left out of the remain, and a good with stock lines
    ''' cannot be deleted.
    ''' </summary>
    <Fact>
    Public Sub TransferMovesStockBetweenWarehouses()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim ToHouse As Integer = CInt(Scalar("insert into WareHouseTbl (Title) values ('second') returning SysCode"))
        Dim Tr As New TransferWareHoseCls
        Try
            Tr.TransferDate = "1403/05/01" : Tr.DateAndTime = Date.Now
            Dim R As DataRow = Tr.TransferBody.NewRow
            R("GoodSysCode") = Good.SysCode : R("Quantity") = 2 : R("UnitRate") = 3 : R("Unit") = "box"
            R("WareHouseFrom") = 1 : R("WareHouseTo") = ToHouse
            Tr.TransferBody.Rows.Add(R)
            Tr.Save()
            Assert.True(Tr.TransferSerial > 0)

            Assert.Equal(-6.0, Good.GetRemainDetail(1, "", "", 0, 0))
            Assert.Equal(6.0, Good.GetRemainDetail(ToHouse, "", "", 0, 0))
            Assert.Equal(0.0, Good.GetRemainDetail(ToHouse, "", "", 0, 0, 0, Tr.TransferSerial))
            Dim Back As New TransferWareHoseCls(Tr.TransferSerial)
            Assert.Equal(6.0, Back.TotalItems())
            Assert.Throws(Of CustomException)(Sub() Good.Delete())
        Finally
            Run("delete from TransferWareHoseTbl where SysCode = @S", "S", Tr.TransferSerial)
            Run("delete from StockTbl where GoodSysCode = @G", "G", Good.SysCode)
            Run("delete from WareHouseTbl where SysCode = @W", "W", ToHouse)
        End Try
    End Sub

    ''' <summary>
    ''' A warehouse count (WarehouseCountingCls) books the difference between the counted and the
    ''' booked quantity, so the remain becomes the counted one; a final count blocks changes dated
    ''' before it.
    ''' </summary>
    <Fact>
    Public Sub WarehouseCountSetsTheRemainToTheCountedQuantity()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Count As New WarehouseCountingCls
        Count.ShamsiDate = "1403/06/01" : Count.MiladiDate = New Date(2099, 1, 1) : Count.Comment = ""
        Dim R As DataRow = Count.Body.NewRow
        R("GoodSysCode") = Good.SysCode : R("RealQty") = 5 : R("RemainQty") = 0 : R("Quantity") = 5
        R("InvQuantity") = 0 : R("RemainInvQty") = 0 : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouse") = 1
        R("Fee") = 100 : R("Size") = 0 : R("Color") = 0 : R("SerialNo") = "" : R("DateExpire") = "" : R("RowNo") = 1
        Count.Body.Rows.Add(R)
        Using Cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)
            Cmd.BeginTrans()
            Count.Save(Cmd)
            Cmd.Commit()
        End Using
        Try
            Assert.Equal(5.0, Good.GetRemainDetail(1, "", "", 0, 0))
            Dim Back As New WarehouseCountingCls(Count.Id)
            Assert.Equal(1, Back.Body.Rows.Count)
            Assert.Equal(500D, Back.Amount)
            Assert.True(WarehouseCountingCls.IsExistsAfterDate(New Date(2098, 12, 31)))
        Finally
            Run("delete from WarehouseCounting where Id = @I", "I", Count.Id)
            Run("delete from StockTbl where GoodSysCode = @G", "G", Good.SysCode)
        End Try
        Assert.Equal(0.0, Good.GetRemainDetail(1, "", "", 0, 0))
    End Sub

    Private Shared Function NewSlip(ByVal Type As InventoryCls.InventoryTypeCST, ByVal Good As Integer, ByVal Quantity As Decimal) As InventoryCls
        Dim Slip As New InventoryCls(Type) With {.InventoryDate = "1403/07/01", .InventoryMiladiDate = New Date(2024, 9, 22), .Comment = "goods test"}
        Dim R As DataRow = Slip.InventoryBody.NewRow
        R("GoodSysCode") = Good : R("Quantity") = Quantity : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouse") = 1 : R("RowNo") = 1
        Slip.InventoryBody.Rows.Add(R)
        Return Slip
    End Function

    ''' <summary>
    ''' A stock receipt and a stock issue (InventoryForm through InventoryCls): the receipt puts the
    ''' quantity into the slips' remain of the warehouse, the issue takes it out, each slip reads
    ''' back with its type and lines, and a deleted slip no longer counts.
    ''' </summary>
    <Fact>
    Public Sub ReceiptAndIssueMoveTheSlipsRemain()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Receipt As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferIn, Good.SysCode, 5)
        Dim Issue As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferOut, Good.SysCode, 2)
        Try
            Receipt.Save()
            Assert.Equal(5.0, Good.GetInventoryDetailRemain("", 1, 0, 0, ""))
            Issue.Save()
            Assert.Equal(3.0, Good.GetInventoryDetailRemain("", 1, 0, 0, ""))

            Dim Back As New InventoryCls(Issue.InventorySerial)
            Assert.Equal(InventoryCls.InventoryTypeCST.TransferOut, Back.Type)
            Assert.Equal("1403/07/01", Back.InventoryDate)
            Assert.Equal(2.0, Back.TotalItems())

            Back.Delete()
            Assert.Equal(5.0, Good.GetInventoryDetailRemain("", 1, 0, 0, ""))
        Finally
            Run("delete from InventoryDetailTbl where GoodSysCode = @G", "G", Good.SysCode)
            Run("delete from InventoryTBL where InventorySerial in (@R, @I)", "R", Receipt.InventorySerial, "I", Issue.InventorySerial)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' An issue of more than the slips hold is refused: the line is marked, nothing of the slip is
    ''' kept, and the slip stays new so that saving again inserts it again.
    ''' </summary>
    <Fact>
    Public Sub IssueBeyondTheRemainIsRefusedAndNothingIsKept()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Dim Issue As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferOut, Good.SysCode, 1)
            Assert.Throws(Of CustomException)(Sub() Issue.Save())
            Assert.Equal(0, Issue.InventorySerial)
            Assert.NotEqual("", CStr(Issue.InventoryBody.Rows(0)("Error")))
            Assert.Equal(0, CInt(Scalar("select count(*) from InventoryDetailTbl where GoodSysCode = @G", "G", Good.SysCode)))
        Finally
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Saving a stored slip again (an edit) replaces its lines and header rather than adding to them.
    ''' </summary>
    <Fact>
    Public Sub SavingAStoredSlipAgainReplacesItsLines()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Receipt As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferIn, Good.SysCode, 5)
        Try
            Receipt.Save()
            Dim Serial As Integer = Receipt.InventorySerial
            Receipt.InventoryBody.Rows(0)("Quantity") = 7
            Receipt.Comment = "changed"
            Receipt.Save()
            Assert.Equal(Serial, Receipt.InventorySerial)
            Assert.Equal(7.0, Good.GetInventoryDetailRemain("", 1, 0, 0, ""))
            Dim Back As New InventoryCls(Serial)
            Assert.Equal(1, Back.InventoryBody.Rows.Count)
            Assert.Equal("changed", Back.Comment)
        Finally
            Run("delete from InventoryDetailTbl where GoodSysCode = @G", "G", Good.SysCode)
            Run("delete from InventoryTBL where InventorySerial = @R", "R", Receipt.InventorySerial)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A stored receipt that came from a warehouse transfer, opened again (InventoryForm), takes that
    ''' transfer back in its transfer box: the box is accepted (green), not refused as taken by
    ''' another slip.
    ''' </summary>
    <Fact>
    Public Sub AStoredReceiptTakesBackItsOwnTransfer()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Receipt As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferIn, Good.SysCode, 2)
        Dim Transfers As New List(Of Integer)
        ' A refusal shows its error in a message box: closed, so that the test fails instead of waiting.
        Dim CloseBoxes As New Threading.Timer(Sub()
                                                  For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                      Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                  Next
                                              End Sub, Nothing, 5000, 2000)
        Try
            Receipt.Save()
            ' The transfer's serial differs from the slip's, as it does once either list has grown.
            Do
                Transfers.Add(CInt(Scalar("insert into TransferWareHoseTbl (TransferDate, DateAndTime) values ('1403/07/01', LOCALTIMESTAMP) returning SysCode")))
            Loop While Transfers.Last() = Receipt.InventorySerial
            Dim Transfer As Integer = Transfers.Last()
            Run("update InventoryTBL set Fk_TransferSerial = @T where InventorySerial = @R", "T", Transfer, "R", Receipt.InventorySerial)
            Dim Flags = BindingFlags.NonPublic Or BindingFlags.Instance
            Using Frm As New InventoryForm
                GetType(InventoryForm).GetProperty("Inventory", Flags).SetValue(Frm, New InventoryCls(Receipt.InventorySerial))
                Dim Box = CType(GetType(InventoryForm).GetProperty("TransferSerialBox", Flags).GetValue(Frm), DevExpress.XtraEditors.ButtonEdit)
                Box.EditValue = CStr(Transfer)
                GetType(InventoryForm).GetMethod("TransferSerialBox_ButtonClick", Flags).Invoke(Frm, {Nothing, Nothing})
                Assert.Equal(Drawing.Color.FromArgb(192, 255, 192).ToArgb(), Box.BackColor.ToArgb())
            End Using
        Finally
            CloseBoxes.Dispose()
            Run("delete from InventoryDetailTbl where GoodSysCode = @G", "G", Good.SysCode)
            Run("delete from InventoryTBL where InventorySerial = @R", "R", Receipt.InventorySerial)
            For Each T In Transfers
                Run("delete from TransferWareHoseTbl where SysCode = @T", "T", T)
            Next
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Barcode labels from a stock slip (BarcodeFrm.CustomShowINV): one row a line of the slip, with
    ''' the good's code and as many labels as base units, listed for the label grid.
    ''' </summary>
    <Fact>
    Public Sub LabelsOfAStockReceiptAreListedForPrinting()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Receipt As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferIn, Good.SysCode, 4)
        Try
            Receipt.Save()
            Using Cmd As New CustomCommand("[STPCreateBarcodeForInventory]")
                Cmd.Parameters("@InventorySerialNo", Receipt.InventorySerial)
                Cmd.Execute()
            End Using
            Dim AU As New AutoUpdateTable
            AU.SelectCMd = AU.MakeCommand(New GridInfosManager("Barcode").DefaultGridInfo.StpName)
            Dim Label As DataRow = AU.FilledDT.Select("GoodCode=" & Good.SysCode).Single()
            Assert.Equal(4, CInt(Label("Quantity")))
            Assert.Equal(Good.Code, CStr(Label("PartNoCode")))
        Finally
            Run("delete from BarcodeTbl where GoodCode = @G", "G", Good.SysCode)
            Run("delete from InventoryDetailTbl where GoodSysCode = @G", "G", Good.SysCode)
            Run("delete from InventoryTBL where InventorySerial = @R", "R", Receipt.InventorySerial)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Goods quotas (GoodsQuotaForm): a row added to the list is saved through AutoUpdateTable into
    ''' its table and read back by the list procedure.
    ''' </summary>
    <Fact>
    Public Sub GoodsQuotaRowIsSavedFromTheList()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Dim AU As New AutoUpdateTable
            AU.SelectCMd = AU.MakeCommand("[STPListGoodsQuota]")
            Dim DT As DataTable = AU.FilledDT()
            AU.AutoUpdate = True
            Dim R As DataRow = DT.NewRow
            R("GoodCode") = Good.SysCode : R("WareHouseID") = 1 : R("Quantity") = 12
            R("SartDateShamsi") = "1403/01/01" : R("EndDateShamsi") = "1403/12/29"
            DT.Rows.Add(R)
            AU.SetDatatable(DT)
            AU.Save()
            Assert.Equal("", R.RowError)
            AU.SelectCMd = AU.MakeCommand("[STPListGoodsQuota]")
            Dim Back As DataRow = AU.FilledDT().Select("GoodCode=" & Good.SysCode).Single()
            Assert.Equal(12D, CDec(Back("Quantity")))
        Finally
            Run("delete from GoodsQuotaTBL where GoodCode = @G", "G", Good.SysCode)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The goods category tree (CategoryGoodsForm through GoodsCatCLS): a category with no picture
    ''' is saved, one saved under another gets its new id and the next level, and is listed; a
    ''' category with no child and no goods is deleted.
    ''' </summary>
    <Fact>
    Public Sub CategoryIsCreatedUnderItsParentAndDeleted()
        ' As the form sets it: a category may have no picture.
        Dim Parent As New GoodsCatCLS With {.Title = "P" & Guid.NewGuid().ToString("N"), .PID = 0, .Img = Nothing}
        Parent.Save()
        Assert.True(Parent.ID > 0)
        Dim Child As New GoodsCatCLS With {.Title = "C" & Guid.NewGuid().ToString("N"), .PID = Parent.ID}
        Child.Save()
        Try
            Assert.True(Child.ID > Parent.ID)
            Assert.Equal(2, GoodsCatCLS.GetLevel(Child.ID))
            Assert.Equal(Parent.ID, CInt(GoodsCatCLS.CategoryList.Select("ID=" & Child.ID).Single()("PID")))
            Child.Delete()
            Assert.Empty(GoodsCatCLS.CategoryList.Select("ID=" & Child.ID))
        Finally
            Run("delete from GoodsCategoryTBL where ID in (@P, @C)", "P", Parent.ID, "C", Child.ID)
        End Try
    End Sub

    ''' <summary>
    ''' The category window (CategoryGoodsForm): a category moved under its own child is not saved,
    ''' so the tree keeps its root and no loop of parents is stored.
    ''' </summary>
    <Fact>
    Public Sub CategoryIsNotMovedUnderItsOwnChild()
        Dim Parent As New GoodsCatCLS With {.Title = "P" & Guid.NewGuid().ToString("N"), .PID = 0, .Img = Nothing}
        Parent.Save()
        Dim Child As New GoodsCatCLS With {.Title = "C" & Guid.NewGuid().ToString("N"), .PID = Parent.ID}
        Child.Save()
        Dim Flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Try
            Using Window As New CategoryGoodsForm
                Window.Show()
                ' As picking the parent in the tree and its own child in the parent box.
                GetType(CategoryGoodsForm).GetField("CurrentID", Flags).SetValue(Window, Parent.ID)
                CType(GetType(CategoryGoodsForm).GetProperty("TitleTXT", Flags).GetValue(Window), DevExpress.XtraEditors.BaseEdit).EditValue = Parent.Title
                Window.ParentID = Child.ID
                GetType(CategoryGoodsForm).GetMethod("EditBTN_Click", Flags).Invoke(Window, {Nothing, EventArgs.Empty})
            End Using
            Assert.Equal(0, New GoodsCatCLS(Parent.ID).PID)
            Assert.Equal(Parent.ID, New GoodsCatCLS(Child.ID).PID)
        Finally
            Run("delete from GoodsCategoryTBL where ID in (@P, @C)", "P", Parent.ID, "C", Child.ID)
        End Try
    End Sub

    ''' <summary>
    ''' The goods stock card (GoodCardForm through GoodCardService): a final warehouse count of the
    ''' good shows in the card's count totals and in its remains per warehouse.
    ''' </summary>
    <Fact>
    Public Sub StockCardShowsTheGoodsCountAndRemain()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Count As New WarehouseCountingCls
        Count.ShamsiDate = "1403/06/02" : Count.MiladiDate = New Date(2024, 8, 23) : Count.Comment = ""
        Dim R As DataRow = Count.Body.NewRow
        R("GoodSysCode") = Good.SysCode : R("RealQty") = 4 : R("RemainQty") = 0 : R("Quantity") = 4
        R("InvQuantity") = 0 : R("RemainInvQty") = 0 : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouse") = 1
        R("Fee") = 10 : R("Size") = 0 : R("Color") = 0 : R("SerialNo") = "" : R("DateExpire") = "" : R("RowNo") = 1
        Count.Body.Rows.Add(R)
        Using Cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)
            Cmd.BeginTrans()
            Count.Save(Cmd)
            Cmd.Commit()
        End Using
        Try
            Dim Card As New GoodCardService(Good.SysCode)
            Assert.Equal(4.0, Card.WarehouseCountingQty)
            Assert.Equal(4D, Card.GetInvoiceDetailRemain().Rows.Cast(Of DataRow).Sum(Function(X) CDec(X("Remain"))))
        Finally
            Run("delete from WarehouseCounting where Id = @I", "I", Count.Id)
            Good.Delete()
        End Try
    End Sub

    Private Shared Function AddListRow(ByVal Stp As String, ByVal Column As String, ByVal Value As String, ByVal ParamArray Params As SqlClient.SqlParameter()) As DataRow
        Dim AU As New AutoUpdateTable
        AU.SelectCMd = AU.MakeCommand("[" & Stp & "]", Params)
        Dim DT As DataTable = AU.FilledDT
        AU.SetDatatable(DT)
        AU.AutoUpdate = True
        Dim R As DataRow = DT.NewRow
        R(Column) = Value
        DT.Rows.Add(R)
        AU.Save()
        Return R
    End Function

    ''' <summary>
    ''' Goods groups (GroupsForm.KalaGroupCustomShow): a group added by its name alone in the list is
    ''' saved and offered to the goods form; a group a good uses cannot be deleted.
    ''' </summary>
    <Fact>
    Public Sub GoodsGroupAddedByNameIsOfferedAndKeptWhileUsed()
        Dim Name As String = "G" & Guid.NewGuid().ToString("N")
        Dim R As DataRow = AddListRow("STPListGoodGroup1", "GroupName", Name)
        Assert.Equal("", R.RowError)
        Dim Id As Integer = CInt(Scalar("select GroupId from stockGroup1Tbl where GroupName = @N", "N", Name))
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Good.GroupId1 = Id : Good.IgnorIfDuplicate = True
            Good.Edit()
            Assert.Equal(Id, New GoodCls(Good.SysCode).GroupId1)
            Assert.ThrowsAny(Of Exception)(Sub() Run("delete from stockGroup1Tbl where GroupId = @I", "I", Id))
        Finally
            Good.Delete()
            Run("delete from stockGroup1Tbl where GroupId = @I", "I", Id)
        End Try
    End Sub

    ''' <summary>
    ''' Warehouses (WareHouseListForm): a warehouse added by its name in the list is saved and is
    ''' one of the warehouses the stock forms offer.
    ''' </summary>
    <Fact>
    Public Sub WarehouseAddedInTheListIsOffered()
        Dim Name As String = "W" & Guid.NewGuid().ToString("N")
        Dim R As DataRow = AddListRow("STPListWareHouse", "Title", Name, New SqlClient.SqlParameter("@GoodSysCode", 0))
        Try
            Assert.Equal("", R.RowError)
            Assert.Single(GoodCls.WareHouseList(0, True).Select("Title='" & Name & "'"))
        Finally
            Run("delete from WareHouseTbl where Title = @N", "N", Name)
        End Try
    End Sub

    ''' <summary>
    ''' The visitors' tab of a good (AddKalaForm): a row with the sale percent alone is saved, and
    ''' the invoice reads that percent for a sale and nothing for a return from sale.
    ''' </summary>
    <Fact>
    Public Sub VisitorRowWithOnlyASalePercentIsSavedAndRead()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Dim AU As New AutoUpdateTable
            AU.SelectCMd = AU.MakeCommand("STPListGoodVisitor", New SqlClient.SqlParameter("@GoodSysCode", Good.SysCode))
            Dim DT As DataTable = AU.FilledDT
            AU.SetDatatable(DT)
            AU.AutoUpdate = True
            Dim R As DataRow = DT.NewRow
            R("GoodSysCode") = Good.SysCode : R("Title") = 77 : R("SalePer") = 0.05D
            DT.Rows.Add(R)
            AU.Save()
            Assert.Equal("", R.RowError)

            Good.GetPerAndFeeVisitorRow(1, 77)
            Assert.Equal(0.05D, CDec(Good.VisitorRowPer))
            Good.GetPerAndFeeVisitorRow(3, 77)
            Assert.Equal(0D, CDec(Good.VisitorRowPer))
        Finally
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The goods list (AnbarSubItem's grid info) and its menu's check list (KallaMenus through
    ''' GoodCls.ChangeCheck): a good put on the check list shows so in the list, with no stock.
    ''' </summary>
    <Fact>
    Public Sub GoodsListShowsTheCheckMarkOfAGood()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Good.ChangeCheck(True)
            Dim Row As DataRow
            Using Cmd As New CustomCommand(New GridInfosManager("GoodList", Nothing).DefaultGridInfo.StpName, Nothing, CommandType.StoredProcedure)
                Row = Cmd.Fill.Select("GoodSysCode=" & Good.SysCode).Single()
            End Using
            Assert.True(CBool(Row("CheckList")))
            Assert.Equal(0D, CDec(Row("Remain")))
        Finally
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A temporary transfer is made final from the transfers list (TransferWareHouseContextMenu,
    ''' SabtGhatee): it reads back final with its lines unchanged.
    ''' </summary>
    <Fact>
    Public Sub TemporaryTransferIsMadeFinal()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim ToHouse As Integer = CInt(Scalar("insert into WareHouseTbl (Title) values ('other') returning SysCode"))
        Dim Tr As New TransferWareHoseCls With {.TransferDate = "1403/05/02", .DateAndTime = New Date(2024, 7, 23), .ISMovaghat = True}
        Try
            Dim R As DataRow = Tr.TransferBody.NewRow
            R("GoodSysCode") = Good.SysCode : R("Quantity") = 1 : R("UnitRate") = 1 : R("Unit") = "pc"
            R("WareHouseFrom") = 1 : R("WareHouseTo") = ToHouse
            Tr.TransferBody.Rows.Add(R)
            Tr.Save()
            Assert.True(New TransferWareHoseCls(Tr.TransferSerial).ISMovaghat)

            Dim Final As New TransferWareHoseCls(Tr.TransferSerial) With {.ISMovaghat = False}
            Final.SaveGhatee()
            Dim Back As New TransferWareHoseCls(Tr.TransferSerial)
            Assert.False(Back.ISMovaghat)
            Assert.Equal(1.0, Back.TotalItems())
        Finally
            Run("delete from TransferWareHoseTbl where SysCode = @S", "S", Tr.TransferSerial)
            Run("delete from WareHouseTbl where SysCode = @W", "W", ToHouse)
            Good.Delete()
        End Try
    End Sub

    Private Shared Function DesignerMember(Owner As Object, Name As String) As Object
        Return Owner.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Owner)
    End Function

    ''' <summary>
    ''' The group filter (GroupFilterForm): choosing "like" while "list" is chosen leaves only "like"
    ''' chosen with only its panel enabled, and "list" can be chosen back.
    ''' </summary>
    <Fact>
    Public Sub GroupFilterTakesOneOptionAtATime()
        Using F As New GroupFilterForm
            F.Show()
            Dim ListOpt As Windows.Forms.RadioButton = DesignerMember(F, "GroupListOpt")
            Dim LikeOpt As Windows.Forms.RadioButton = DesignerMember(F, "GroupLikeOpt")
            LikeOpt.PerformClick()
            Assert.True(LikeOpt.Checked)
            Assert.False(ListOpt.Checked)
            Assert.False(DesignerMember(F, "GroupListPNL").Enabled)
            ListOpt.PerformClick()
            Assert.False(LikeOpt.Checked)
            Assert.False(DesignerMember(F, "GroupLikePNL").Enabled)
            Assert.True(LikeOpt.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Serial numbers of a good's rows (SerialNoForm, as its CustomShow prepares it): the form
    ''' counts up to the last filled row and hands back only the filled serials, in order.
    ''' </summary>
    <Fact>
    Public Sub SerialNoFormKeepsOnlyEnteredSerialsInOrder()
        Using F As New SerialNoForm
            Dim View As Object = DesignerMember(F, "GridView1")
            Dim Serials As New DataTable
            Serials.Columns.Add("Serial", GetType(String))
            View.Columns(0).FieldName = "Serial"
            DesignerMember(F, "GridControl1").DataSource = Serials
            F.MakeGridRows(5)
            Assert.True(F.IsGridEmpty())

            View.SetRowCellValue(0, "Serial", "SN-1")
            View.SetRowCellValue(2, "Serial", "SN-3")
            Assert.False(F.IsGridEmpty())
            Assert.Equal(3, F.NoOfNotEmptyRow())

            F.RemoveAllEmptyRow()
            Assert.Equal({"SN-1", "SN-3"}, Serials.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Serial"))).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Stock slips (InventoryForm's number box through InventoryCls): a receipt and an issue are
    ''' numbered in the slips' own series of their type, whatever the invoices' numbers, and a slip
    ''' is found again by its number and type.
    ''' </summary>
    <Fact>
    Public Sub SlipsAreNumberedInTheirOwnSeriesAndFoundByNumber()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Invoice As Integer = CInt(Scalar("insert into InvoiceTbl (Type, InvoiceDate, InvoiceNo) values (2, '1403/07/01', 900000) returning InvoiceSerialNo"))
        Dim Receipt As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferIn, Good.SysCode, 5)
        Dim Issue As InventoryCls = NewSlip(InventoryCls.InventoryTypeCST.TransferOut, Good.SysCode, 2)
        Try
            Dim LastIssue As Integer = CInt(Scalar("select coalesce(max(InventoryNo), 0) from InventoryTBL where Type = 1"))
            Receipt.InventoryNo = Receipt.NewInventoryNo
            Assert.Equal(CInt(Scalar("select coalesce(max(InventoryNo), 0) + 1 from InventoryTBL where Type = 2")), Receipt.InventoryNo)
            Receipt.Save()
            Issue.InventoryNo = Issue.NewInventoryNo
            Assert.Equal(LastIssue + 1, Issue.InventoryNo)
            Issue.Save()
            Assert.Equal(Receipt.InventoryNo + 1, New InventoryCls(InventoryCls.InventoryTypeCST.TransferIn).NewInventoryNo)

            Dim Found As DataTable = InventoryCls.InventoryListByInventoryNo(Receipt.InventoryNo, InventoryCls.InventoryTypeCST.TransferIn)
            Assert.Equal(Receipt.InventorySerial, CInt(Found.Rows(Found.Rows.Count - 1)("InventorySerial")))
        Finally
            Run("delete from InventoryTBL where InventorySerial in (@R, @I)", "R", Receipt.InventorySerial, "I", Issue.InventorySerial)
            Run("delete from InvoiceTbl where InvoiceSerialNo = @V", "V", Invoice)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Barcode labels typed in the list (BarcodeFrm through AutoUpdateTable): a label of a good with
    ''' no colour, size or barcode is kept with its good's code in both code columns.
    ''' </summary>
    <Fact>
    Public Sub LabelOfAGoodWithoutColourOrSizeIsKept()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Try
            Dim AU As New AutoUpdateTable
            AU.SelectCMd = AU.MakeCommand("[StpListBarcodeForAutoEdit]")
            AU.AutoUpdate = True
            AU.ContinueWithError = True
            Dim DT As DataTable = AU.FilledDT
            AU.SetDatatable(DT)
            Dim R As DataRow = DT.NewRow
            R("GoodCode") = Good.SysCode : R("SysCode") = Good.SysCode : R("PartNoCode") = Good.Code : R("Quantity") = 2
            DT.Rows.Add(R)
            AU.Save()
            Assert.False(DT.HasErrors)
            Assert.Equal(2, CInt(Scalar("select Quantity from BarcodeTbl where GoodCode = @G and SysCode = @G", "G", Good.SysCode)))
        Finally
            Run("delete from BarcodeTbl where GoodCode = @G", "G", Good.SysCode)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Saving the labels (BarcodeFrm's Save button) while the server refuses a row, here one whose
    ''' good was deleted meanwhile: the error is shown and no success message follows it.
    ''' </summary>
    <Fact>
    Public Sub LabelsSaveRefusedByTheServerIsNotReportedAsSaved()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Gone As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Boxes As New List(Of String)
        Try
            Using F As New BarcodeFrm
                DesignerMember(F, "GridLayoutManagerCTRL1").GridInfoObject = New GridInfosManager("Barcode").DefaultGridInfo
                F.Show()
                DesignerMember(F, "GridLayoutManagerCTRL1").RestoreDataSource()
                Dim DT As DataTable = DesignerMember(F, "MainGrid").DataSource
                DT.Rows(0)("GoodCode") = Good.SysCode : DT.Rows(0)("SysCode") = Good.SysCode : DT.Rows(0)("Quantity") = 1
                DT.Rows(1)("GoodCode") = Gone.SysCode : DT.Rows(1)("SysCode") = Gone.SysCode : DT.Rows(1)("Quantity") = 1
                Gone.Delete()
                ' Each box is closed by its No or OK button, and its text kept.
                Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
                AddHandler Tick.Tick, Sub()
                                          For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(B) B.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing).ToList
                                              Boxes.Add(CStr(Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
                                              Box.Controls.OfType(Of Windows.Forms.Button).OrderBy(Function(B) B.Text.Replace("&", "") <> "No").First.PerformClick()
                                          Next
                                      End Sub
                Tick.Start()
                F.GetType.GetMethod("SaveBtn_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, {Nothing, EventArgs.Empty})
                Tick.Dispose()
                DT.RejectChanges()
            End Using
            Assert.Equal(1, Boxes.Count)
            Assert.Equal(1, CInt(Scalar("select count(*) from BarcodeTbl where GoodCode = @G", "G", Good.SysCode)))
        Finally
            Run("delete from BarcodeTbl where GoodCode = @G", "G", Good.SysCode)
            Good.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A warehouse count (WarehouseCountingFrm through WarehouseCountingCls): a count of 6 against a
    ''' booked remain of 5 keeps a row of 1 valued at the good's last purchase fee, the amount its
    ''' adjustment voucher row takes.
    ''' </summary>
    <Fact>
    Public Sub CountOfSixAgainstARemainOfFiveKeepsOneAtItsPurchaseFee()
        Dim Good As GoodCls = NewGood(Guid.NewGuid().ToString("N"))
        Dim Invoice As Integer = CInt(Scalar("insert into InvoiceTbl (Type, InvoiceDate, Amani) values (2, '1403/06/01', true) returning InvoiceSerialNo"))
        Run("insert into invoiceDetailTbl (FK_InvoiceSysCode, GoodSysCode, Quantity, UnitRate, Fee, WareHouse) values (@V, @G, 5, 1, 1000, 1)", "V", Invoice, "G", Good.SysCode)
        Dim Count As New WarehouseCountingCls
        Try
            Count.ShamsiDate = "1403/06/02" : Count.MiladiDate = New Date(2099, 1, 1) : Count.Comment = ""
            Dim R As DataRow = Count.Body.NewRow
            R("GoodSysCode") = Good.SysCode : R("RealQty") = 6 : R("Quantity") = 1 : R("UnitRate") = 1 : R("Unit") = "pc" : R("WareHouse") = 1 : R("RowNo") = 1
            Count.Body.Rows.Add(R)
            Count.SetDifferences()
            Assert.Equal(1000D, Count.Amount)
            Assert.Equal(1000D, New WarehouseCountingDocRow(Count).AmountIn)
            Using Cmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)
                Cmd.BeginTrans()
                Count.Save(Cmd)
                Cmd.Commit()
            End Using
            Dim Back As DataRow = New WarehouseCountingCls(Count.Id).Body.Rows(0)
            Assert.Equal(5D, CDec(Back("RemainQty")))
            Assert.Equal(1D, CDec(Back("Quantity")))
            Assert.Equal(6.0, Good.GetRemainDetail(1, "", "", 0, 0))
        Finally
            Run("delete from WarehouseCounting where Id = @I", "I", Count.Id)
            Run("delete from InvoiceTbl where InvoiceSerialNo = @V", "V", Invoice)
            Run("delete from StockTbl where GoodSysCode = @G", "G", Good.SysCode)
        End Try
    End Sub

    ''' <summary>
    ''' A count is reopened by its number (WarehouseCountingFrm's number box), which is not its id.
    ''' </summary>
    <Fact>
    Public Sub ACountIsReopenedByItsNumber()
        Dim Id = CInt(Scalar("insert into WarehouseCounting (Code, ShamsiDate, MiladiDate) values (0, '1403/06/03', '2099-01-01') returning Id"))
        Run("update WarehouseCounting set Code = Id + 1000 where Id = @I", "I", Id)
        ' A count not found shows its error in a message box: closed, so that the test fails instead of waiting.
        Dim CloseBoxes As New Threading.Timer(Sub()
                                                  For Each Box In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(F) F.GetType().Name.Contains("MessageBox")).ToList()
                                                      Box.BeginInvoke(New Action(AddressOf Box.Close))
                                                  Next
                                              End Sub, Nothing, 5000, 2000)
        Try
            Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Using Frm As New WarehouseCountingFrm
                CType(GetType(WarehouseCountingFrm).GetProperty("NumberBox", Flags).GetValue(Frm), DevExpress.XtraEditors.BaseEdit).EditValue = Id + 1000
                GetType(WarehouseCountingFrm).GetMethod("NumberBox_ButtonClick", Flags).Invoke(Frm, {Nothing, Nothing})
            End Using
            Dim Opened = Windows.Forms.Application.OpenForms.OfType(Of WarehouseCountingFrm).Single()
            Assert.Equal(Id, Opened.Instance.Id)
            Opened.Close()
        Finally
            CloseBoxes.Dispose()
            Run("delete from WarehouseCounting where Id = @I", "I", Id)
        End Try
    End Sub

    ''' <summary>
    ''' The goods add window (AddKalaForm, add mode) stays open after a save: the next good has an
    ''' empty name and keeps the unit, group and seller of the first, and is saved with them.
    ''' </summary>
    <Fact>
    Public Sub AddWindowKeepsUnitGroupAndSellerForTheNextGood()
        Dim Tag As String = Guid.NewGuid().ToString("N")
        Dim Group As Integer = CInt(Scalar("insert into stockGroup1Tbl (GroupName) values (@N) returning GroupId", "N", Tag))
        Dim Seller As New PersonAccount With {.Title = "S" & Tag, .PersonKind = 3}
        Seller.Create()
        Dim Flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Using Window As AddKalaForm = CType(Activator.CreateInstance(GetType(AddKalaForm), True), AddKalaForm)
            Dim Box = Function(Name As String) CType(GetType(AddKalaForm).GetProperty(Name, Flags).GetValue(Window), DevExpress.XtraEditors.BaseEdit)
            Dim Save = Sub() GetType(AddKalaForm).GetMethod("SabtBtn_Click", Flags).Invoke(Window, {Nothing, EventArgs.Empty})
            ' As CustomShow opens it for a new good.
            GetType(AddKalaForm).GetProperty("CurrentGood", Flags).SetValue(Window, New GoodCls)
            For Each Fill In {"FillTypeCmb", "SetAccountCmb", "SetGroups"}
                GetType(AddKalaForm).GetMethod(Fill, Flags).Invoke(Window, Nothing)
            Next
            Box("NameBox").EditValue = "F" & Tag : Box("FstUnitBox").EditValue = "kg"
            Box("Group1CMB").EditValue = Group : Box("SellerCmb").EditValue = Seller.AccountCode
            Save()
            Assert.Equal("", CStr(Box("NameBox").EditValue))
            Box("NameBox").EditValue = "G" & Tag
            Save()
        End Using
        Dim G As New GoodCls(CInt(Scalar("select GoodSysCode from StockTbl where Title = @T", "T", "G" & Tag)))
        Assert.Equal({"kg", CStr(Group), CStr(Seller.AccountCode)}, {G.FstUnit, CStr(G.GroupId1), CStr(G.SellerId)})
    End Sub
End Class
