Partial Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm


    Friend WithEvents SerialChkLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ExpireCHKLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AlarmBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NotReturnCHKLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MaliatArzeshAfzoodehBOXLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AvarezBOXLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ColorAndSizeTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ColorGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SizeGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PriceTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Price2BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents Price3BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Price4BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Price5BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserPriceBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UnderSalePriceCHBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DiscountCardCHBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PictureTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents PictureBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MSGAndroidLBLLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PicBrowserBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CleanImageBTNLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AndroidServerCHKLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TechnicalTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodsGridTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents VisitorGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TechnicalBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WareHouseGridTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents WareHouseGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MoreBarcodeTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BarcodeGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents Feild3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Feild2Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Feild1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Feild1BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Feild2BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Feild3BoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PromotionGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PromotionView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemGridLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit16 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemTextEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit17 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit18 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents HasPromotionCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PromotionLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PromotionGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents VisitorLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents RepositoryItemTextEdit19 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents Group3CMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Group3Lay As DevExpress.XtraLayout.LayoutControlGroup


End Class
