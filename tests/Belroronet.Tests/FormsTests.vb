Imports System.Windows.Forms
Imports Belroro.net

''' <summary>
''' Forms whose designer reads a list group from their .resx: each list item of theirs goes into
''' Groups(0), so the group must come back whole.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub ListManagersTakeItemsIntoTheirResourceGroup()
        For Each Name In {"UserDefineDocManagerFrm", "FiltersManagerForm", "DashboardLayoutManagerForm"}
            ' The forms are Friend to the program.
            Dim Manager = CType(Activator.CreateInstance(GetType(MainForm).Assembly.GetType("Belroro.net." & Name), True), Form)
            Dim List = FindList(Manager)
            Dim Item As New ListViewItem("x") With {.Group = List.Groups(0)}
            List.Items.Add(Item)
            Assert.Same(List.Groups(0), Item.Group)
            Manager.Dispose()
        Next
    End Sub

    Private Shared Function FindList(Parent As Control) As ListView
        For Each C As Control In Parent.Controls
            If TypeOf C Is ListView Then Return C
            Dim Inner = FindList(C)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function

    ' Definition, stock and sales windows take their places, grid columns and header buttons from
    ' their .resx: each window built by its designer shows what the designer meant to show.

    Private Shared Function Make(Name As String) As Form
        ' Lists that the forms make at construction read through the program's connection.
        PelvaVel.MySqlServer.CustomCommand.R_DefaultConnection = PelvaVel.BelroroSqlSetting.GetDefaultConnection(False)
        AppVar.DefaultConnection = PelvaVel.MySqlServer.CustomCommand.R_DefaultConnection
        AppVar.CurrentUser = UsermanagerCls.Users.SystemStartUpUser
        ' The forms are Friend to the program.
        Return CType(Activator.CreateInstance(GetType(MainForm).Assembly.GetType("Belroro.net." & Name), True), Form)
    End Function

    Private Shared Function Field(Owner As Object, Name As String) As Object
        Return Owner.GetType().GetProperty(Name, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic).GetValue(Owner)
    End Function

    <Fact>
    Public Sub MainLayoutsFillTheirWindows()
        For Each Pair In {({"AddKalaForm", "MainLayout"}), ({"AddPersonForm", "AddPersonLayout"}), ({"AddContactForm", "ContactLayout"}),
                          ({"TransferWareHoseForm", "TransferLayout"}), ({"InventoryForm", "MainLayout"}), ({"WarehouseCountingFrm", "MainLayout"}), ({"FactorForm", "MainLayout"})}
            Using Window = Make(Pair(0))
                Dim Layout = CType(Field(Window, Pair(1)), Control)
                Assert.True(Layout.Dock = DockStyle.Fill, Pair(0) & "." & Pair(1) & " is " & Layout.Size.ToString)
                Assert.True(Window.ClientSize.Width >= 400 AndAlso Window.ClientSize.Height >= 300, Pair(0) & " opens at " & Window.ClientSize.ToString)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub GridColumnsShowAfterTheFormIsMade()
        For Each Name In {"ZoneForm", "AddPersonActivity", "BranchContactForm", "AccountsFrm", "SubAccountsFrm", "InvoiceCostListForm", "GoodsQuotaForm", "VisitScaduleForm"}
            Using Window = Make(Name)
                Dim Columns = Window.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic).
                    Where(Function(P) GetType(DevExpress.XtraGrid.Columns.GridColumn).IsAssignableFrom(P.PropertyType)).
                    Select(Function(P) CType(P.GetValue(Window), DevExpress.XtraGrid.Columns.GridColumn)).ToList()
                Assert.NotEmpty(Columns)
                For Each Column In Columns
                    Assert.True(Column.Visible, Name & "." & Column.Name & " is hidden")
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub PersonActivityGridsDoNotCoverEachOther()
        Using Window = Make("AddPersonActivity")
            Dim Grids = {"ActivityGrid", "CostMountlyGrid", "CustomerKindGrid", "CommercialGrid"}.Select(Function(N) CType(Field(Window, N), Control).Bounds).ToList()
            For I = 0 To Grids.Count - 1
                For J = I + 1 To Grids.Count - 1
                    Assert.False(Grids(I).IntersectsWith(Grids(J)), Grids(I).ToString & " covers " & Grids(J).ToString)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub InvoicePersonGroupHasTheQuickCustomerButton()
        Using Window = Make("FactorForm")
            Dim Group = CType(Field(Window, "PersonGroup"), DevExpress.XtraEditors.GroupControl)
            Assert.Equal(1, Group.CustomHeaderButtons.Count)
            Dim Button = Group.CustomHeaderButtons(0)
            Assert.True(Button.Properties.Visible AndAlso Button.Properties.Enabled)
            Assert.NotEqual("", Button.Properties.Caption)
        End Using
    End Sub

    ' The right-click menu of a list row that is not a person's account is UpAccountDocMenus, whose
    ' designer reads its .resx.
    <Fact>
    Public Sub AccountRowMenuLoadsItsResources()
        ' The class is Friend to the program.
        Dim Menu As SpecialMenuInterface = Activator.CreateInstance(GetType(MainForm).Assembly.GetType("Belroro.net.AccountContextMenu"), 0)
        Assert.True(Menu.MenuList.Count > 0)
    End Sub

    ' A voucher row reads index 0 of its debit/credit combo as debit: both directions must be
    ' offered and kept.
    <Fact>
    Public Sub VoucherRowKeepsDebitAndCredit()
        PelvaVel.MySqlServer.CustomCommand.R_DefaultConnection = PelvaVel.BelroroSqlSetting.GetDefaultConnection(False)
        AccountingTests.StartAccounting()
        AppVar.LockInfo = New LockCls
        For Each Row As DocControl In {New DocRowCTRL, New BankDocRowCTRL}
            Row.RowAmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            Assert.Equal(DocRowCls.AmountStatusEnum.AmountIn, Row.RowAmountStatus)
            Row.RowAmountStatus = DocRowCls.AmountStatusEnum.AmountOut
            Assert.Equal(DocRowCls.AmountStatusEnum.AmountOut, Row.RowAmountStatus)
        Next
    End Sub
    Private Shared Sub Run(Owner As Object, Name As String)
        Owner.GetType().GetMethod(Name, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Owner, Nothing)
    End Sub

    ' A new good has the seller chosen in its list, and none while nothing is chosen.
    <Fact>
    Public Sub NewGoodHasTheChosenSellerOrNone()
        Using Window = Make("AddKalaForm")
            ' A new good, as the goods window opens for one (its parts follow the licence).
            AppVar.LockInfo = New LockCls
            Window.GetType().GetProperty("CurrentGood", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(Window, New GoodCls)
            Run(Window, "SetAccountCmb")
            Dim Seller = CType(Field(Window, "SellerCmb"), DevExpress.XtraEditors.GridLookUpEdit)
            Assert.Equal(0, CInt(Field(Window, "AccountCode")))
            Dim Rows = CType(Seller.Properties.DataSource, DataTable).Rows
            Dim Chosen = CInt(Rows(Rows.Count - 1)("AccountSysCode"))
            Seller.EditValue = Chosen
            Assert.Equal(Chosen, CInt(Field(Window, "AccountCode")))
            Seller.EditValue = Nothing
            Assert.Equal(0, CInt(Field(Window, "AccountCode")))
        End Using
    End Sub

    ' A good's warehouse row keeps the chosen warehouse's code (GoodWareHouseTbl.Title) and shows its name.
    <Fact>
    Public Sub GoodWarehouseRowTakesTheWarehouseCode()
        Using Window = Make("AddKalaForm")
            Run(Window, "SetWareHouseCMB")
            Dim Lookup = CType(Field(Window, "WareHouseLookUpCMB"), DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
            Dim First As DataRow = CType(Lookup.DataSource, DataTable).Rows(0)
            Assert.Equal(CInt(First("SysCode")), CInt(Lookup.GetKeyValue(0)))
            Assert.Equal(CStr(First("Title")), Lookup.GetDisplayText(First("SysCode")))
        End Using
    End Sub

    ' The appearance window's "remove background" button clears the saved background, so the main
    ' window's own look comes back.
    <Fact>
    Public Sub RemovingTheBackgroundClearsTheSavedOne()
        Using Window = Make("LayoutSettingsForm")
            Dim Before = CStr(PelvaVel.MySetting.SqlGetSetting("Interface.BackGround", "", PelvaVel.MySetting.SettingType.General))
            Try
                PelvaVel.MySetting.SqlSaveSetting("Interface.BackGround", "background.jpg", PelvaVel.MySetting.SettingType.General)
                Window.GetType().GetMethod("RemoveBackGroundBTN_Click", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Window, {Nothing, EventArgs.Empty})
                Using Cmd As New PelvaVel.MySqlServer.CustomCommand("select KeyValue from DataBaseSetting where UserId = 0 and KeyName = 'interface.background'", Nothing, CommandType.Text)
                    Assert.Equal("", CStr(Cmd.ExecuteScalar()))
                End Using
            Finally
                PelvaVel.MySetting.SqlSaveSetting("Interface.BackGround", Before, PelvaVel.MySetting.SettingType.General)
            End Try
        End Using
    End Sub

    ' The partners' row for a new item, entered and left empty, is not added when the window saves.
    <Fact>
    Public Sub PartnersUntouchedNewRowIsNotAdded()
        Using Window = Make("PartnersFrm")
            Run(Window, "SetPersonCMB")
            Window.Show()
            Application.DoEvents()
            Dim View = CType(Field(Window, "PartnersView"), DevExpress.XtraGrid.Views.Grid.GridView)
            Dim Table = CType(View.DataSource, DataView).Table
            Dim Before = Table.Rows.Count
            View.AddNewRow()
            View.CloseEditor()
            View.UpdateCurrentRow()
            Assert.Equal(Before, Table.Rows.Count)
        End Using
    End Sub

    ' The shortcut manager lists a menu's items with their sub items; a separator among them is left out.
    <Fact>
    Public Sub ShortcutManagerListsAMenuWithASeparator()
        Using Window = Make("MenuShortCutsManagerFrm")
            Dim Menu As New ToolStripMenuItem("File")
            Menu.DropDownItems.Add(New ToolStripMenuItem("Open"))
            Menu.DropDownItems.Add(New ToolStripSeparator)
            Menu.DropDownItems.Add(New ToolStripMenuItem("Close"))
            Dim Nodes = CType(Window.GetType().GetMethod("FillNode", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Window, {Menu}), TreeNode())
            Assert.Equal({"Open", "Close"}, Nodes.Select(Function(N) N.Text).ToArray)
        End Using
    End Sub

    ' A series of issued cheques made in the simple cheque-issue window while its cheque grid is
    ' empty: every cheque of the series becomes a row and goes into the voucher.
    <Fact>
    Public Sub ChequeSeriesOnAnEmptyGridGoesWholeIntoTheVoucher()
        PelvaVel.MySqlServer.CustomCommand.R_DefaultConnection = PelvaVel.BelroroSqlSetting.GetDefaultConnection(False)
        AppVar.DefaultConnection = PelvaVel.MySqlServer.CustomCommand.R_DefaultConnection
        AccountingTests.StartAccounting()
        AppVar.LockInfo = New LockCls
        ' The window takes the first bank account for its cheques.
        Dim Bank As New BankAccount With {.Title = "bank " & Guid.NewGuid().ToString("N"), .AccountNo = "1"}
        Bank.Create()
        Try
            Using Window As New DocSimpleCheckOUTForm
                Dim Doc As New DocumentCls(New DocRowCls(New AccountCls(AccountCls.CSTAcountCode0.Person, "", False)))
                Window.GetType().GetMethod("IniTialize", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Window, New Object() {Doc})
                CType(Field(Window, "FirstCheckDate"), PelvaVel.DateBoxPro).ShamsiDate = "1405/02/05"
                CType(Field(Window, "NumbersBox"), DevExpress.XtraEditors.TextEdit).EditValue = 3
                CType(Field(Window, "AmountBox"), DevExpress.XtraEditors.CalcEdit).EditValue = 1000D
                CType(Field(Window, "FirstCheckSerial"), DevExpress.XtraEditors.TextEdit).EditValue = 100
                Window.GetType().GetMethod("SabtCheckBtn_Click", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Window, New Object() {Nothing, EventArgs.Empty})
                Run(Window, "SaveDocumentData")
                Dim Cheques As New Collection
                Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, Cheques)
                Assert.Equal({100L, 101L, 102L}, Cheques.Cast(Of CheckOUTDocRow)().Select(Function(c) c.SerialNo).OrderBy(Function(n) n).ToArray())
                Assert.Equal(3000D, Cheques.Cast(Of CheckOUTDocRow)().Sum(Function(c) c.Amount))
            End Using
        Finally
            Bank.Delete()
        End Try
    End Sub
End Class
