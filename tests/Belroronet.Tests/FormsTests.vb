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
End Class
