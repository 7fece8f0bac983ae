' Declares the designer-managed fields of MainForm, a partial class deriving from the DevExpress
' RibbonForm. The fields cover a notify icon, a custom menu, a custom ribbon, a status bar, ribbon
' pages, page groups, and button, static, list and sub-menu bar items. Three public DataTable
' fields and a private group of GridInfosManager fields sit alongside them. None of these fields
' is given a value in this part of the class, so each stays Nothing until other code assigns it.
Imports System.Threading
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Belroro.Cls
Imports Belroro.Shop
Imports Belroro.Shop.eShopEntity
Imports BelroroSetting
Imports PosInterface
Imports SmsIrRestful

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field below is Friend WithEvents. Friend lets code anywhere in the same
    ''' assembly reach it. WithEvents means that handlers bound with Handles clauses are moved to
    ''' the new object whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents ScaduleNotify As NotifyIcon
    Friend WithEvents MaliatM As CustomMenu
    Friend WithEvents MainRibbon As CustomRibbonControl
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents BackUpBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LogOutBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ExitBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CurrrentUserLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TodayLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TimeLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents MessageLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DemoVersionLbl As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents FForoshBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FKharidBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FMarjoBeBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FMarjoAzBBI As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' OptionRB is a RibbonPage, not a page group, despite its suffix. Fields ending in RPG are
    ''' RibbonPageGroup instances and belong inside a page.
    ''' </summary>
    Friend WithEvents OptionRB As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents FactorRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents TransferWarehoseBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AnbarTransferRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents AnbarRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' AnbarListItem is a BarListItem, which differs from the BarSubItem fields that follow it,
    ''' such as AnbarSubItem and BankSubItem.
    ''' </summary>
    Friend WithEvents AnbarListItem As DevExpress.XtraBars.BarListItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents AnbarSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BankSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents PersonRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BankRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CheckOutRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CheckInRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GhestInRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CostRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents CashRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents DocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RooznameRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents AccountListBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CashRemainBtn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CashListSumItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CheckOutSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CheckInSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents GhestSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CostSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents DocSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RooznamehSubItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents DocumentRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PersonDocRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PersonAddBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PersonGroupAddBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ZoneAddBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ActivityAddBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CostAddBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ValsaZoBTN As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' These three DataTables are Public, so they can be read or replaced from outside the form.
    ''' Code that uses them must first check that they have been assigned, because they start as
    ''' Nothing.
    ''' </summary>
    Public CheckInDT As DataTable
    Public CheckOutDT As DataTable
    Public GhestDT As DataTable
    ''' <summary>
    ''' At class level, Dim makes these fields Private. One WithEvents statement gives every name in
    ''' the list the GridInfosManager type, so each field can be the target of its own Handles-bound
    ''' event handlers.
    ''' </summary>
    Dim WithEvents PersonGIM, MapGIM, CashGIM, CheckinGIM, CheckOutGIM, GhestinGIM, BankGIM, RoozNamGim, GoodsGim, MaliatGim,
        FactorListGim, CostListGim, GoodReportsGim, SalesReportsGim, VisitorsReportsGim, DocumentsReportsGim, DocumentsListGim,
        OtherReportGim, PrintReportGim, DistributionListGim, TransferWareHouseListGim, WareHouseCountingListGim, PricingListGim,
        PricingReportGoodGim, InventoryListGim, InventoryGoodListGim As GridInfosManager

End Class
