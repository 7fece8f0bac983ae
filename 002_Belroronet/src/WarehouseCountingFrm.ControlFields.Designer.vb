Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraVerticalGrid
Imports PelvaVel

Partial Class WarehouseCountingFrm

    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents CommentBox As TextEdit
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents MainGrid As GridControl
    Friend WithEvents MainGridView As GridView
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents NumberBox As ButtonEdit
    Private WithEvents FormCustomiser1 As FormCustomiser
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents بازکردناتوماتیکصندوقToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefaultWareHouseCMB As LookUpEdit
    Friend WithEvents بازکردنصندوقپولToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GoodInfo As VGridControl
    Friend WithEvents GoodInfoSummary As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents GoodInfoRemain As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoLastDate As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoInfoTitle As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents GoodInfoComment As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoTerm As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoGroup1 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoGroup2 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoUserPrice As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents GoodInfoWeight As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents امکاناتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents EditorRow1 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents DateBox As DateBoxPro
    Friend WithEvents calIncrimentalCostBTN As Button
    Friend WithEvents MainLayout As LayoutControl
    Friend WithEvents GroupControl1 As GroupControl
    Friend WithEvents LayoutControlGroup1 As LayoutControlGroup
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents InventoryRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents LastInventoryMsgLbl As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BeHesabRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CalculateCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents IncrimentalCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CustomeRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BankRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TempSaveRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AmaniRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PosRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FirstBankRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SecondBankRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SaveRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents NewRowRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepriceRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DiscountRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DiscountPerRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CostRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CostCurRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImportExelRbBTN As DevExpress.XtraBars.BarButtonItem
End Class
