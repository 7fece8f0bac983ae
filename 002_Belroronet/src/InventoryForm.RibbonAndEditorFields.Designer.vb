Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls

Partial Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents DiscountPerRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CostRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CostCurRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImportExelRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RestoreInventoryRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefreshDataRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintLastInvRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintPreviewLastInvRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LastInventoryPreviewRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditLastInventoryRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditSpecInvoiceRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteSpecInvoiceRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefreshRowDataRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditGoodsRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GoodsReportRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GoodsPersonReportRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AutoGoodsReportRbCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents InsertLastDataRbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents InventoryPrintRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ShowSaveBtnRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents DocPrintRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GoodInfoRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CashRemainRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents CustomerDisplayRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents AutoEditGoodRbTS As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PrintSettingRbTS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LayoutManagerRbTS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FieldSettingRbTS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MainGridGC As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLayoutManagerCTRL1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UnitCmbEditor As RepositoryComboBox
    Friend WithEvents ColorCmbEditor As RepositoryComboBox
    Friend WithEvents SizeCmbEditor As RepositoryComboBox
    Friend WithEvents VisitorRowCmbEditor As RepositoryComboBox
    Friend WithEvents SerialCmbEditor As RepositoryComboBox
    Friend WithEvents codecmbeditor As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents DefaultTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PriceCmbEditor As RepositoryComboBox
    Friend WithEvents WareHouseCmbEditor As RepositoryComboBox
    Friend WithEvents PriceTXtEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents QuantityTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents WeightCarTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents WeighCarwithBarTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents DisPerTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GoodCmbEditor As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DateExpireEditor As RepositoryComboBox
    Friend WithEvents DefaultDateexpireTextEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents HeaderInventoryInfoGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DriverLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DistributorLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DefaultWareHouseLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalItemsTXT As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TotalWeightTXT As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SMSCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Field1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field2Box As DevExpress.XtraEditors.TextEdit
End Class
