Partial Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents CashToPersonBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonToCashBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PayChequsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReceiveChequsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonToBankBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BankToPersonBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonToPersonBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReceiveChequesToPersonBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonGroupVoucher As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReceiveChequesBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents KharjCheckBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PayChequesBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CashToCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PayChequeToCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BankToCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents KharjCheckToCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonToCostBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinRibbonGalleryBarItem
    Friend WithEvents SkinPaletteRibbonGalleryBarItem1 As DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem
    Friend WithEvents UserDocSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ShowInfoBox As DevExpress.XtraBars.BarCheckItem
    Private WithEvents AutoHideContainer1 As DevExpress.XtraBars.Docking.AutoHideContainer
    Friend WithEvents InventoryOutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents InventoryInBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents InventoryRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents InventoryReportSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents InventoryStockListSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ShortCutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Infobox As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonListSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents VisitScaduleBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FHavalehBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FResidBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CheckResiveAlaramBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GhestAlarmBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CheckOutAlarmBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
End Class
