Partial Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents TaskListBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TelBookBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarcodePrintBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrinterBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents InvoiceViewBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DocViewBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DocLockBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents InvoiceViewNoBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditGoodBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditPersonBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrinterSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents AboutBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents HelpBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup16 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents MaximumWindowsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CloseWindowsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents WebSiteBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MSG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup17 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BankDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ChequesDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CostDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GhestDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CashToBankBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonToBankDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BankToCostDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BankToCashDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OtherDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OtherDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GhestDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UserDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MergDocBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ManagerDashboardBSV As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents CostBackStageVC As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BankCashBackStageVC As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents SaleBackStageVC As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents ChecksBackStageVC As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents CostBST As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BankAndCashBST As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents SalesBST As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents ChecksBST As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
End Class
