Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars


Partial Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FactorForm))
        Me.ExpandedHeaderPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.VisitorNamePNL = New System.Windows.Forms.Panel()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.VisitorCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.VisitorRatePNL = New System.Windows.Forms.Panel()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.VisitorPerBox = New DevExpress.XtraEditors.TextEdit()
        Me.SarresidPNL = New System.Windows.Forms.Panel()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.DayPaymentBOX = New DevExpress.XtraEditors.TextEdit()
        Me.PaymentDate = New PelvaVel.DateBoxPro()
        Me.WarehousePNL = New System.Windows.Forms.Panel()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.DefaultWareHouseCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.CommentPNL = New System.Windows.Forms.Panel()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.PersonCommentPNL = New System.Windows.Forms.Panel()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.PersonCommentTXT = New DevExpress.XtraEditors.TextEdit()
        Me.PersonRemainPNL = New System.Windows.Forms.Panel()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.AccountRemainTXT = New System.Windows.Forms.Label()
        Me.RemainWithInvoicePNL = New System.Windows.Forms.Panel()
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl()
        Me.RemainWithThisFactorTXT = New System.Windows.Forms.Label()
        Me.ChequeRemainPNL = New System.Windows.Forms.Panel()
        Me.GroupControl18 = New DevExpress.XtraEditors.GroupControl()
        Me.AccountCheckRemainTxt = New System.Windows.Forms.Label()
        Me.VisitorName2PNL = New System.Windows.Forms.Panel()
        Me.GroupControl19 = New DevExpress.XtraEditors.GroupControl()
        Me.Visitor2CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.VisitorRate2PNL = New System.Windows.Forms.Panel()
        Me.GroupControl20 = New DevExpress.XtraEditors.GroupControl()
        Me.Visitor2PerBox = New DevExpress.XtraEditors.TextEdit()
        Me.DistributorPNL = New System.Windows.Forms.Panel()
        Me.GroupControl21 = New DevExpress.XtraEditors.GroupControl()
        Me.DistributorCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.DriverPNL = New System.Windows.Forms.Panel()
        Me.GroupControl22 = New DevExpress.XtraEditors.GroupControl()
        Me.DriverCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.SettlementTypePNL = New System.Windows.Forms.Panel()
        Me.GroupControl23 = New DevExpress.XtraEditors.GroupControl()
        Me.SettlementTypeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.ShippCommentPNL = New System.Windows.Forms.Panel()
        Me.GroupControl24 = New DevExpress.XtraEditors.GroupControl()
        Me.ShippCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyPNL = New System.Windows.Forms.Panel()
        Me.GroupControl29 = New DevExpress.XtraEditors.GroupControl()
        Me.CurrencyCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.CurLBL = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BaseRateBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainRateBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainCurLBL = New System.Windows.Forms.Label()
        Me.FollowDatePLN = New System.Windows.Forms.Panel()
        Me.GroupControl25 = New DevExpress.XtraEditors.GroupControl()
        Me.DayFollowBOX = New DevExpress.XtraEditors.TextEdit()
        Me.FollowDate = New PelvaVel.DateBoxPro()
        Me.CommercialPNL = New System.Windows.Forms.Panel()
        Me.GroupControl26 = New DevExpress.XtraEditors.GroupControl()
        Me.CommercialBox = New DevExpress.XtraEditors.TextEdit()
        Me.BranchPNL = New System.Windows.Forms.Panel()
        Me.GroupControl27 = New DevExpress.XtraEditors.GroupControl()
        Me.BranchCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.CRMDiscountCardPNL = New System.Windows.Forms.Panel()
        Me.GroupControl28 = New DevExpress.XtraEditors.GroupControl()
        Me.CardSerialBox = New DevExpress.XtraEditors.TextEdit()
        Me.UseCreditCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.CardCreditBox = New DevExpress.XtraEditors.TextEdit()
        Me.calIncrimentalCostBTN = New System.Windows.Forms.Button()
        Me.SMSCHK = New System.Windows.Forms.CheckBox()
        Me.GoodInfo = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.GoodInfoSummary = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoRemain = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastFee = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastDate = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastSeller = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastNetFee = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoInfoTitle = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoComment = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoTerm = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoUserPrice = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoWeight = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.Bank2BTN = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoiceRibbon = New CustomRibbonControl()
        Me.LastInvoiceMsgLbl = New DevExpress.XtraBars.BarStaticItem()
        Me.BeHesabRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CalculateCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.IncrimentalCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CustomeRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MovaghatRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AmaniRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PosRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.FirstBankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.SecondBankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NaghdiRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewRowRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RepriceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DiscountRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DiscountPerRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostCurRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ImportExelRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RestoreInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintLastInvRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintPreviewLastInvRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.LastInvoicePreviewRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditLastInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditSpecInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteSpecInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshRowDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditGoodsRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsReportRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsPersonReportRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AutoGoodsReportRbCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.InsertLastDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InvoicePrintRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.ShowSaveBtnRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.DocPrintRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.GoodInfoRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.CashRemainRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.CustomerDisplayRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.AutoEditGoodRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.PrintSettingRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.LayoutManagerRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.FieldSettingRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.ShortCutKey = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCodePrintRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.ProfitLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.ImportFromExelCodeBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodImageChk = New DevExpress.XtraBars.BarCheckItem()
        Me.FastPrintActiveCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.btnSeprateWarehouse = New DevExpress.XtraBars.BarButtonItem()
        Me.InvoiceRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.GoodPic = New DevExpress.XtraEditors.PictureEdit()
        Me.txtDeliverName = New DevExpress.XtraEditors.TextEdit()
        Me.txtZipCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtField4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtField3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtField2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtField1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.OtherGrid = New DevExpress.XtraGrid.GridControl()
        Me.OtherGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.OtherPriceTxtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CostPercentEditor = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.GridLayoutManagerCTRLOther = New GridLayoutManagerCTRL()
        Me.BehesabBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NaghdiBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.Bank1BTN = New DevExpress.XtraEditors.SimpleButton()
        Me.AdvanceBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.POSBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AmaniBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MovaghatBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AddvanceFlowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.NameCmbPNL = New System.Windows.Forms.Panel()
        Me.PersonGroup = New DevExpress.XtraEditors.GroupControl()
        Me.AccountsCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PricePNL = New System.Windows.Forms.Panel()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.GheimatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.NamePNL = New System.Windows.Forms.Panel()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumberPNL = New System.Windows.Forms.Panel()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.NumberBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.DatePNL = New System.Windows.Forms.Panel()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.InventoryInSerialPNL = New System.Windows.Forms.Panel()
        Me.InventoryIN = New DevExpress.XtraEditors.GroupControl()
        Me.InventoryInfoTXT = New DevExpress.XtraEditors.TextEdit()
        Me.InventorySerialBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.MaliatAmountTXT = New DevExpress.XtraEditors.TextEdit()
        Me.KalaTotalTXT = New DevExpress.XtraEditors.TextEdit()
        Me.OtherTotalTXT = New DevExpress.XtraEditors.TextEdit()
        Me.FactorTotalTXT = New DevExpress.XtraEditors.TextEdit()
        Me.TotalWeightTXT = New DevExpress.XtraEditors.TextEdit()
        Me.TotalItemsTXT = New DevExpress.XtraEditors.TextEdit()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.UnitCmbEditor = New RepositoryComboBox()
        Me.ColorCmbEditor = New RepositoryComboBox()
        Me.SizeCmbEditor = New RepositoryComboBox()
        Me.VisitorRowCmbEditor = New RepositoryComboBox()
        Me.SerialCmbEditor = New RepositoryComboBox()
        Me.codecmbeditor = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.DefaultTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.PriceCmbEditor = New RepositoryComboBox()
        Me.WareHouseCmbEditor = New RepositoryComboBox()
        Me.PriceTXtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.QuantityTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.WeightCarTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.WeighCarwithBarTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DisPerTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GoodCmbEditor = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DateExpireEditor = New RepositoryComboBox()
        Me.DefaultDateexpireTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MobileLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ZipCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AddresLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field4Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DeliverNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProjectCmbLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem5 = New DevExpress.XtraLayout.SplitterItem()
        Me.SaveBTNLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AmaniBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Bank2BTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Bank1BTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.POSBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AdvanceBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NaghdiBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ToPersonBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SMSCHKLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintActivateChkLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MovaghatBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLayoutManagerCTRL1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.HeaderPanelLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodsInfoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem()
        Me.PriceGcLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OtherTotalLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalWeightLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OtherGridLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridLayoutManagerCTRLOtherLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OtherGridLc = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ExpandedHeaderPanelLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.امکاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.بازکردناتوماتیکصندوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازکردنصندوقپولToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ExpandedHeaderPanel.SuspendLayout()
        Me.VisitorNamePNL.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VisitorRatePNL.SuspendLayout()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SarresidPNL.SuspendLayout()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.DayPaymentBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WarehousePNL.SuspendLayout()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        CType(Me.DefaultWareHouseCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommentPNL.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PersonCommentPNL.SuspendLayout()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        CType(Me.PersonCommentTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PersonRemainPNL.SuspendLayout()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl16.SuspendLayout()
        Me.RemainWithInvoicePNL.SuspendLayout()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl17.SuspendLayout()
        Me.ChequeRemainPNL.SuspendLayout()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl18.SuspendLayout()
        Me.VisitorName2PNL.SuspendLayout()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl19.SuspendLayout()
        CType(Me.Visitor2CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VisitorRate2PNL.SuspendLayout()
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl20.SuspendLayout()
        CType(Me.Visitor2PerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DistributorPNL.SuspendLayout()
        CType(Me.GroupControl21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl21.SuspendLayout()
        CType(Me.DistributorCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DriverPNL.SuspendLayout()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl22.SuspendLayout()
        CType(Me.DriverCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SettlementTypePNL.SuspendLayout()
        CType(Me.GroupControl23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl23.SuspendLayout()
        CType(Me.SettlementTypeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShippCommentPNL.SuspendLayout()
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl24.SuspendLayout()
        CType(Me.ShippCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CurrencyPNL.SuspendLayout()
        CType(Me.GroupControl29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl29.SuspendLayout()
        CType(Me.CurrencyCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FollowDatePLN.SuspendLayout()
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl25.SuspendLayout()
        CType(Me.DayFollowBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CommercialPNL.SuspendLayout()
        CType(Me.GroupControl26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl26.SuspendLayout()
        CType(Me.CommercialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BranchPNL.SuspendLayout()
        CType(Me.GroupControl27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl27.SuspendLayout()
        CType(Me.BranchCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CRMDiscountCardPNL.SuspendLayout()
        CType(Me.GroupControl28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl28.SuspendLayout()
        CType(Me.CardSerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UseCreditCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardCreditBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodPic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeliverName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZipCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherPriceTxtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostPercentEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddvanceFlowPanel.SuspendLayout()
        Me.NameCmbPNL.SuspendLayout()
        CType(Me.PersonGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PersonGroup.SuspendLayout()
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PricePNL.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NamePNL.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NumberPNL.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DatePNL.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.InventoryInSerialPNL.SuspendLayout()
        CType(Me.InventoryIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InventoryIN.SuspendLayout()
        CType(Me.InventoryInfoTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventorySerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MaliatAmountTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KalaTotalTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherTotalTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FactorTotalTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalWeightTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalItemsTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorRowCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceTXtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightCarTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeighCarwithBarTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MobileLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddresLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeliverNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectCmbLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmaniBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bank2BTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bank1BTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.POSBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdvanceBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NaghdiBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToPersonBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMSCHKLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintActivateChkLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MovaghatBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerCTRL1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPanelLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceGcLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherTotalLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerCTRLOtherLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherGridLc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpandedHeaderPanelLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExpandedHeaderPanel
        '
        Me.ExpandedHeaderPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpandedHeaderPanel.Controls.Add(Me.VisitorNamePNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.VisitorRatePNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.SarresidPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.WarehousePNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.CommentPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.PersonCommentPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.PersonRemainPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.RemainWithInvoicePNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.ChequeRemainPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.VisitorName2PNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.VisitorRate2PNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.DistributorPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.DriverPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.SettlementTypePNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.ShippCommentPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.CurrencyPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.FollowDatePLN)
        Me.ExpandedHeaderPanel.Controls.Add(Me.CommercialPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.BranchPNL)
        Me.ExpandedHeaderPanel.Controls.Add(Me.CRMDiscountCardPNL)
        resources.ApplyResources(Me.ExpandedHeaderPanel, "ExpandedHeaderPanel")
        Me.ExpandedHeaderPanel.Name = "ExpandedHeaderPanel"
        Me.ExpandedHeaderPanel.TabStop = True
        '
        'VisitorNamePNL
        '
        resources.ApplyResources(Me.VisitorNamePNL, "VisitorNamePNL")
        Me.VisitorNamePNL.Controls.Add(Me.GroupControl10)
        Me.VisitorNamePNL.Name = "VisitorNamePNL"
        Me.VisitorNamePNL.Tag = "Visitor 1 Name"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.VisitorCMB)
        resources.ApplyResources(Me.GroupControl10, "GroupControl10")
        Me.GroupControl10.Name = "GroupControl10"
        '
        'VisitorCMB
        '
        resources.ApplyResources(Me.VisitorCMB, "VisitorCMB")
        Me.VisitorCMB.EnterMoveNextControl = True
        Me.VisitorCMB.Name = "VisitorCMB"
        Me.VisitorCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.VisitorCMB.Properties.AutoHeight = CType(resources.GetObject("VisitorCMB.Properties.AutoHeight"), Boolean)
        Me.VisitorCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorCMB.Properties.DisplayMember = "Title"
        Me.VisitorCMB.Properties.NullText = resources.GetString("VisitorCMB.Properties.NullText")
        Me.VisitorCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.VisitorCMB.Properties.UseCtrlScroll = True
        Me.VisitorCMB.Properties.ValueMember = "AccountSysCode"
        '
        'VisitorRatePNL
        '
        Me.VisitorRatePNL.Controls.Add(Me.GroupControl11)
        resources.ApplyResources(Me.VisitorRatePNL, "VisitorRatePNL")
        Me.VisitorRatePNL.Name = "VisitorRatePNL"
        Me.VisitorRatePNL.Tag = "Visitor 1 Percent"
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.VisitorPerBox)
        resources.ApplyResources(Me.GroupControl11, "GroupControl11")
        Me.GroupControl11.Name = "GroupControl11"
        '
        'VisitorPerBox
        '
        resources.ApplyResources(Me.VisitorPerBox, "VisitorPerBox")
        Me.VisitorPerBox.EnterMoveNextControl = True
        Me.VisitorPerBox.Name = "VisitorPerBox"
        Me.VisitorPerBox.Properties.AutoHeight = CType(resources.GetObject("VisitorPerBox.Properties.AutoHeight"), Boolean)
        Me.VisitorPerBox.Properties.Mask.EditMask = resources.GetString("VisitorPerBox.Properties.Mask.EditMask")
        Me.VisitorPerBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("VisitorPerBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.VisitorPerBox.Properties.Mask.MaskType = CType(resources.GetObject("VisitorPerBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.VisitorPerBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("VisitorPerBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.VisitorPerBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("VisitorPerBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.VisitorPerBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("VisitorPerBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        '
        'SarresidPNL
        '
        Me.SarresidPNL.Controls.Add(Me.GroupControl12)
        resources.ApplyResources(Me.SarresidPNL, "SarresidPNL")
        Me.SarresidPNL.Name = "SarresidPNL"
        Me.SarresidPNL.Tag = "Payment Date"
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.DayPaymentBOX)
        Me.GroupControl12.Controls.Add(Me.PaymentDate)
        resources.ApplyResources(Me.GroupControl12, "GroupControl12")
        Me.GroupControl12.Name = "GroupControl12"
        '
        'DayPaymentBOX
        '
        resources.ApplyResources(Me.DayPaymentBOX, "DayPaymentBOX")
        Me.DayPaymentBOX.EnterMoveNextControl = True
        Me.DayPaymentBOX.Name = "DayPaymentBOX"
        Me.DayPaymentBOX.Properties.AutoHeight = CType(resources.GetObject("DayPaymentBOX.Properties.AutoHeight"), Boolean)
        '
        'PaymentDate
        '
        Me.PaymentDate.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiAndMiladi
        resources.ApplyResources(Me.PaymentDate, "PaymentDate")
        Me.PaymentDate.Editable = True
        Me.PaymentDate.EditValue = "1388/10/14"
        Me.PaymentDate.MiladiDate = New Date(2010, 1, 4, 0, 0, 0, 0)
        Me.PaymentDate.Name = "PaymentDate"
        Me.PaymentDate.ShamsiDate = "1388/10/14"
        '
        'WarehousePNL
        '
        Me.WarehousePNL.Controls.Add(Me.GroupControl13)
        resources.ApplyResources(Me.WarehousePNL, "WarehousePNL")
        Me.WarehousePNL.Name = "WarehousePNL"
        Me.WarehousePNL.Tag = "Default Warehouse"
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.DefaultWareHouseCMB)
        resources.ApplyResources(Me.GroupControl13, "GroupControl13")
        Me.GroupControl13.Name = "GroupControl13"
        '
        'DefaultWareHouseCMB
        '
        resources.ApplyResources(Me.DefaultWareHouseCMB, "DefaultWareHouseCMB")
        Me.DefaultWareHouseCMB.EnterMoveNextControl = True
        Me.DefaultWareHouseCMB.Name = "DefaultWareHouseCMB"
        Me.DefaultWareHouseCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DefaultWareHouseCMB.Properties.AutoHeight = CType(resources.GetObject("DefaultWareHouseCMB.Properties.AutoHeight"), Boolean)
        Me.DefaultWareHouseCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DefaultWareHouseCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DefaultWareHouseCMB.Properties.DisplayMember = "Title"
        Me.DefaultWareHouseCMB.Properties.ShowHeader = False
        Me.DefaultWareHouseCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DefaultWareHouseCMB.Properties.UseCtrlScroll = True
        Me.DefaultWareHouseCMB.Properties.ValueMember = "SysCode"
        '
        'CommentPNL
        '
        Me.CommentPNL.Controls.Add(Me.GroupControl14)
        resources.ApplyResources(Me.CommentPNL, "CommentPNL")
        Me.CommentPNL.Name = "CommentPNL"
        Me.CommentPNL.Tag = "Comment"
        '
        'GroupControl14
        '
        Me.GroupControl14.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.GroupControl14, "GroupControl14")
        Me.GroupControl14.Name = "GroupControl14"
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AutoHeight = CType(resources.GetObject("CommentBox.Properties.AutoHeight"), Boolean)
        Me.CommentBox.Properties.Mask.EditMask = resources.GetString("CommentBox.Properties.Mask.EditMask")
        Me.CommentBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CommentBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CommentBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CommentBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CommentBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CommentBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        '
        'PersonCommentPNL
        '
        Me.PersonCommentPNL.Controls.Add(Me.GroupControl15)
        resources.ApplyResources(Me.PersonCommentPNL, "PersonCommentPNL")
        Me.PersonCommentPNL.Name = "PersonCommentPNL"
        Me.PersonCommentPNL.Tag = "Person Comment"
        '
        'GroupControl15
        '
        Me.GroupControl15.Controls.Add(Me.PersonCommentTXT)
        resources.ApplyResources(Me.GroupControl15, "GroupControl15")
        Me.GroupControl15.Name = "GroupControl15"
        '
        'PersonCommentTXT
        '
        resources.ApplyResources(Me.PersonCommentTXT, "PersonCommentTXT")
        Me.PersonCommentTXT.EnterMoveNextControl = True
        Me.PersonCommentTXT.Name = "PersonCommentTXT"
        InitializeComponentPart2()
        InitializeComponentPart3()
    End Sub
End Class
