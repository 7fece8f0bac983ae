' Creates one GridInfosManager per grid key, has each build its menu entries into a form sub item
' (or into the single map button), and sends each manager's MenuClicked event to the form that
' shows the chosen grid info. CreateMenus must run before any menu can be clicked, because the
' Handles handlers below attach only once the WithEvents manager fields hold instances. Most
' handlers pass the GridInfosCLS straight to one form's CustomShow. The report groups choose
' between GeneralEditableReportForm and GeneralReportForm by the Updatable flag, and the cash and
' RoozNamGim handlers add date arguments.
Imports PelvaVel.LocalSets
Imports PelvaVel.MySharedFunctions
Imports PelvaVel.SharedDB.GridInfoDB
Imports PelvaVel.GridProfiler.GridProfileCLS
Imports DevExpress.XtraGrid.Columns
Imports BelroroSetting.BelroroSet
Imports BelroroSetting.Messages

Imports PelvaVel.BelroroCLS
Imports BelroroSetting
Imports DevExpress.Dashboard
Imports System.Security.Permissions
Imports BelroroSetting.BelroroSet.MemberShips
Imports System.Data.SqlClient
Imports CommonTools.StaticFunctions
Imports DevExpress.XtraVerticalGrid.Rows
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel.FormMinimizer
Imports BelroroSetting.BelroroSet.BelroroLicenses
Imports QuaneRel
Imports DevExpress.XtraEditors.Controls
Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Must run before the user can click any generated menu. Handles only connects handlers to a
    ''' WithEvents field once an instance is assigned to it, so a manager not built here never
    ''' raises MenuClicked into this form.
    ''' </summary>
    Private Sub CreateMenus()
#Region " Create GridInfoMenus"
        ' gim and subItem are scratch variables, reused for every manager/sub item pair below so
        ' each pair follows the same call shape.
        Dim gim As GridInfosManager
        Dim subItem As DevExpress.XtraBars.BarSubItem

        ' Each manager is built from a key string and Nothing. Assigning the new instance to the
        ' WithEvents field attaches its MenuClicked handler below. Calling CreateMenus again would
        ' swap in fresh managers and detach the old ones.
        PersonGIM = New GridInfosManager("PersonList", Nothing)
        MapGIM = New GridInfosManager("MapForm", Nothing)
        CashGIM = New GridInfosManager("CashList", Nothing)
        CheckinGIM = New GridInfosManager("CheckInList", Nothing)
        CheckOutGIM = New GridInfosManager("CheckOutList", Nothing)
        GhestinGIM = New GridInfosManager("GhestInList", Nothing)
        BankGIM = New GridInfosManager("BankList", Nothing)
        RoozNamGim = New GridInfosManager("RoozNameh", Nothing)
        GoodsGim = New GridInfosManager("GoodList", Nothing)
        MaliatGim = New GridInfosManager("MaliatList", Nothing)
        FactorListGim = New GridInfosManager("FactorList", Nothing)
        CostListGim = New GridInfosManager("CostList", Nothing)
        GoodReportsGim = New GridInfosManager("GoodReports", Nothing)
        SalesReportsGim = New GridInfosManager("SalesReports", Nothing)
        VisitorsReportsGim = New GridInfosManager("VisitorReports", Nothing)
        DocumentsReportsGim = New GridInfosManager("DocumentsReports", Nothing)
        DocumentsListGim = New GridInfosManager("DocumentsList", Nothing)
        OtherReportGim = New GridInfosManager("OtherReport", Nothing)
        PrintReportGim = New GridInfosManager("PrintReport", Nothing)
        TransferWareHouseListGim = New GridInfosManager("TransferWareHouseList", Nothing)
        WareHouseCountingListGim = New GridInfosManager("WareHouseCountingList", Nothing)
        PricingListGim = New GridInfosManager("PricingList", Nothing)
        ' This key contains a hyphen, unlike the others. It is passed as written, so any change
        ' alters the key this manager is built with.
        PricingReportGoodGim = New GridInfosManager("PricingReport-GoodPerson", Nothing)
        InventoryListGim = New GridInfosManager("InventoryList", Nothing)
        InventoryGoodListGim = New GridInfosManager("InventoryGoodList", Nothing)
        DistributionListGim = New GridInfosManager("DistributionList", Nothing)

        ' The sub item is copied into a local, handed to CreateBarButtonItem with its group
        ' object, then written back to the field. If the call replaces the item it receives, the
        ' write-back keeps the form field pointing at the result; otherwise it reassigns the same
        ' object.
        gim = PersonGIM : subItem = PersonListSubItem
        gim.CreateBarButtonItem(subItem, PersonRPG) : PersonListSubItem = subItem

        ' The map manager fills a single existing button through CreateOneButtonItem rather than a
        ' sub item, so it has no write-back step.
        gim = MapGIM : gim.CreateOneButtonItem(MapBTN)

        gim = BankGIM : subItem = BankSubItem
        gim.CreateBarButtonItem(subItem, BankRPG) : BankSubItem = subItem

        gim = RoozNamGim : subItem = RooznamehSubItem
        gim.CreateBarButtonItem(subItem, RooznameRPG) : RooznamehSubItem = subItem

        gim = GoodsGim : subItem = AnbarSubItem
        gim.CreateBarButtonItem(subItem, AnbarRPG) : AnbarSubItem = subItem

        gim = TransferWareHouseListGim : subItem = TransferReportSubItem
        gim.CreateBarButtonItem(subItem, AnbarTransferRPG) : TransferReportSubItem = subItem

        gim = WareHouseCountingListGim : subItem = WarehouseCountingSubItem
        gim.CreateBarButtonItem(subItem, WarehouseCountingRPG) : WarehouseCountingSubItem = subItem

        gim = PricingListGim : subItem = PricingReportSubItem
        gim.CreateBarButtonItem(subItem, PricingRPG) : PricingReportSubItem = subItem

        gim = DistributionListGim : subItem = DistributionReportSubItem
        gim.CreateBarButtonItem(subItem, DistributionRPG) : DistributionReportSubItem = subItem

        ' PricingRPG is passed here as well as for PricingListGim, so two managers build their sub
        ' items against the same group object.
        gim = PricingReportGoodGim : subItem = PricingReportGoodSubItem
        gim.CreateBarButtonItem(subItem, PricingRPG) : PricingReportGoodSubItem = subItem

        ' InventoryListGim and InventoryGoodListGim both use InventoryRPG, each with its own sub
        ' item.
        gim = InventoryListGim : subItem = InventoryReportSubItem
        gim.CreateBarButtonItem(subItem, InventoryRPG) : InventoryReportSubItem = subItem
        gim = InventoryGoodListGim : subItem = InventoryStockListSubItem
        gim.CreateBarButtonItem(subItem, InventoryRPG) : InventoryStockListSubItem = subItem

        gim = FactorListGim : subItem = InvoiceReportSubItem
        gim.CreateBarButtonItem(subItem, InvoiceReportRPG) : InvoiceReportSubItem = subItem

        gim = CheckinGIM : subItem = CheckInSubItem
        gim.CreateBarButtonItem(subItem, CheckInRPG) : CheckInSubItem = subItem

        gim = GhestinGIM : subItem = GhestSubItem
        gim.CreateBarButtonItem(subItem, GhestInRPG) : GhestSubItem = subItem

        gim = CheckOutGIM : subItem = CheckOutSubItem
        gim.CreateBarButtonItem(subItem, CheckOutRPG) : CheckOutSubItem = subItem

        gim = CashGIM : subItem = CashListSumItem
        gim.CreateBarButtonItem(subItem, CashRPG) : CashListSumItem = subItem

        gim = CostListGim : subItem = CostSubItem
        gim.CreateBarButtonItem(subItem, CostRPG) : CostSubItem = subItem

        gim = GoodReportsGim : subItem = GoodsReportSubItem
        gim.CreateBarButtonItem(subItem, GoodsReportRPG) : GoodsReportSubItem = subItem

        ' Sales reports reuse GoodsReportRPG, the group object already given to the goods reports
        ' manager above.
        gim = SalesReportsGim : subItem = SalesReportSubItem
        gim.CreateBarButtonItem(subItem, GoodsReportRPG) : SalesReportSubItem = subItem

        gim = VisitorsReportsGim : subItem = VisitorReportSubItem
        gim.CreateBarButtonItem(subItem, VisitorReportRPG) : VisitorReportSubItem = subItem

        gim = MaliatGim : subItem = TaxReportSubItem
        gim.CreateBarButtonItem(subItem, TaxReportRPG) : TaxReportSubItem = subItem

        ' DocRPG serves both the document reports and the document list managers.
        gim = DocumentsReportsGim : subItem = DocReportSubItem
        gim.CreateBarButtonItem(subItem, DocRPG) : DocReportSubItem = subItem

        gim = DocumentsListGim : subItem = DocSubItem
        gim.CreateBarButtonItem(subItem, DocRPG) : DocSubItem = subItem

        gim = OtherReportGim : subItem = OtherReportSubItem
        gim.CreateBarButtonItem(subItem, OtherReportRPG) : OtherReportSubItem = subItem

        gim = PrintReportGim : subItem = PrintReportSubItem
        gim.CreateBarButtonItem(subItem, PrintReportRPG) : PrintReportSubItem = subItem

        ' This sub item is filled by CheckInBeHesabPrint.CreateBanksMenu instead of a
        ' GridInfosManager, so no MenuClicked handler in this file covers it.
        CheckInBeHesabPrint.CreateBanksMenu(PrintChequeSubItem)
#End Region
    End Sub
    ''' <summary>
    ''' The clicked grid info's Updatable flag picks the form. When it is True the grid opens in
    ''' GeneralEditableReportForm, otherwise in GeneralReportForm, and Nothing fills the second
    ''' argument in both cases. The same branch is repeated in the other report handlers.
    ''' </summary>
    Private Sub OtherReportGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles OtherReportGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same Updatable dispatch as the other report handlers, here for entries built by
    ''' PrintReportGim.
    ''' </summary>
    Private Sub PrintReportGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles PrintReportGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Document list entries always go to DocumentListForm, whatever the Updatable flag says,
    ''' because no branch is taken here.
    ''' </summary>
    Private Sub DocumentsListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles DocumentsListGim.MenuClicked
        DocumentListForm.CustomShow(GridInfoObj)

    End Sub
    ''' <summary>
    ''' Document report entries are split by Updatable, unlike the document list entries above,
    ''' which ignore it.
    ''' </summary>
    Private Sub DocumentsReportsGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles DocumentsReportsGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Visitor report entries follow the same editable or plain report split.
    ''' </summary>
    Private Sub VisitorsReportsGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles VisitorsReportsGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Goods report entries use the Updatable split. Sales reports below share both this logic and
    ''' the ribbon group object.
    ''' </summary>
    Private Sub GoodReportsGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles GoodReportsGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    Private Sub SalesReportsGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles SalesReportsGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    Private Sub PersonGIM_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles PersonGIM.MenuClicked
        PersonListForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub MapGIM_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles MapGIM.MenuClicked
        MapForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub GoodsGIM_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles GoodsGim.MenuClicked
        AnbarListForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub InventoryGoodListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles InventoryGoodListGim.MenuClicked
        InventoryGoodListForm.CustomShow(GridInfoObj)
    End Sub
    ''' <summary>
    ''' MaliatReportForm receives Nothing as its second argument, matching the report forms, but
    ''' without any Updatable check.
    ''' </summary>
    Private Sub MaliatGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles MaliatGim.MenuClicked
        MaliatReportForm.CustomShow(GridInfoObj, Nothing)

    End Sub
    Private Sub TransferWareHouseListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles TransferWareHouseListGim.MenuClicked
        TransferWareHouseList.CustomShow(GridInfoObj)
    End Sub
    Private Sub WareHouseCountingListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles WareHouseCountingListGim.MenuClicked
        WareHouseCountingList.CustomShow(GridInfoObj)
    End Sub
    Private Sub PricingListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles PricingListGim.MenuClicked
        PricingList.CustomShow(GridInfoObj)
    End Sub
    Private Sub DistributionListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles DistributionListGim.MenuClicked
        DistributionList.CustomShow(GridInfoObj)
    End Sub
    ''' <summary>
    ''' Pricing report entries branch on Updatable, while PricingListGim above always opens
    ''' PricingList.
    ''' </summary>
    Private Sub PricingReportGoodGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles PricingReportGoodGim.MenuClicked
        If GridInfoObj.Updatable Then
            GeneralEditableReportForm.CustomShow(GridInfoObj, Nothing)
        Else
            GeneralReportForm.CustomShow(GridInfoObj, Nothing)
        End If
    End Sub
    Private Sub InventoryListGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles InventoryListGim.MenuClicked
        InventoryListForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub FactorsGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles FactorListGim.MenuClicked
        FactorListForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub BankGIM_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles BankGIM.MenuClicked
        BankListForm.CustomShow(GridInfoObj)
    End Sub
    ''' <summary>
    ''' AppVar.TodayDate is passed for both date arguments, so both start from the same value.
    ''' </summary>
    Private Sub CashGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles CashGIM.MenuClicked
        SandooghDocDetailForm.CustomShow(GridInfoObj, AppVar.TodayDate, AppVar.TodayDate)
    End Sub
    Private Sub CostGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles CostListGim.MenuClicked
        CostListForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub GhestInGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles GhestinGIM.MenuClicked
        GhestInDetailForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub CheckInGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles CheckinGIM.MenuClicked
        CheckInDetailForm.CustomShow(GridInfoObj)
    End Sub
    Private Sub CheckOutGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles CheckOutGIM.MenuClicked
        CheckOutDetailForm.CustomShow(GridInfoObj)
    End Sub
    ''' <summary>
    ''' The form receives the grid info plus two date values, whose form depends on
    ''' MYDate.MiladiDate.
    ''' </summary>
    Private Sub RoozNamGim_MenuClicked(GridInfoObj As GridInfosManager.GridInfosCLS) Handles RoozNamGim.MenuClicked
        ' Select Case over a Boolean works as an If/Else. Exactly one of the two branches runs.
        Select Case MYDate.MiladiDate
            Case True
                ' When MiladiDate is True, AppVar.TodayMiladiDate is converted with the standard
                ' "d" short date pattern, so the text follows the current culture's settings. The
                ' same string goes into both date arguments.
                RooznamehListForm.CustomShow(GridInfoObj, AppVar.TodayMiladiDate.ToString("d"), AppVar.TodayMiladiDate.ToString("d"))
            Case False
                ' When MiladiDate is False, AppVar.TodayDate is passed as it is, with no
                ' formatting, in both date arguments, as in the cash handler.
                RooznamehListForm.CustomShow(GridInfoObj, AppVar.TodayDate, AppVar.TodayDate)
        End Select

    End Sub


End Class
