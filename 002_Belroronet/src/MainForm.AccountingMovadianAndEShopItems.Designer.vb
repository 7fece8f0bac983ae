Partial Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents btnTarazReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBrowseAccount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnOpeningBalance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PrintInfoBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WarehouseCountingRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents WarehouseCountingListBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WarehouseCountingSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents MovadianSettingBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MovadianRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents MovadianSettingRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents TaxInvoiceBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MovadianInvoiceRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents eShopSettingBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents eShopSettingRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LogsReportBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopInvoiceRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents eShopReportRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents EshopNotSendListBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopSentDataBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopInvoiceNoDownloadBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopInvoiceListBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopNewUsersListBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents eShopUserRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents eShopPersonListBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SalesReportSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents eShopHelpBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MovadianHelpBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bgwEshopAutoSync As System.ComponentModel.BackgroundWorker
    Friend WithEvents FiscalListCMB As DevExpress.XtraBars.BarEditItem
    Friend WithEvents FiscalYearRepoCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarLinkContainerItem1 As DevExpress.XtraBars.BarLinkContainerItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents CloseFiscalYearBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ClearCacheBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DefaultAccSettingBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
