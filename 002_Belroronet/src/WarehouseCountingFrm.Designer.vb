Partial Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WarehouseCountingFrm))
        Me.DefaultWareHouseCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.TimeTXT = New DevExpress.XtraEditors.TimeEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.LastInventoryMsgLbl = New DevExpress.XtraBars.BarStaticItem()
        Me.BeHesabRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CalculateCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.IncrimentalCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CustomeRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.TempSaveRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AmaniRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PosRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.FirstBankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.SecondBankRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.SaveRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewRowRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RepriceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DiscountRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DiscountPerRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostCurRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ImportExelRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RestoreInventoryRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintLastInvRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintPreviewLastInvRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.LastInventoryPreviewRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditLastInventoryRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditSpecInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteSpecInvoiceRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshRowDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditGoodsRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsReportRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsPersonReportRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AutoGoodsReportRbCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.InsertLastDataRbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InventoryPrintRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.ShowSaveBtnRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.DocPrintRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.GoodInfoRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.CashRemainRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.CustomerDisplayRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.AutoEditGoodRbTS = New DevExpress.XtraBars.BarCheckItem()
        Me.PrintSettingRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.LayoutManagerRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.FieldSettingRbTS = New DevExpress.XtraBars.BarButtonItem()
        Me.TotalItemsTXT = New DevExpress.XtraBars.BarStaticItem()
        Me.TotalWeightTXT = New DevExpress.XtraBars.BarStaticItem()
        Me.SMSCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.PrintInvoiceBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarcodePrintCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.SetZeroRemainBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.InventoryRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.AdditionalAmountTXT = New DevExpress.XtraEditors.TextEdit()
        Me.DeficitAmountTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.NumberBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GoodInfo = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.GoodInfoSummary = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoRemain = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastDate = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoInfoTitle = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoComment = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoTerm = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoUserPrice = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoWeight = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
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
        Me.HeaderInventoryInfoGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLayoutManagerCTRL1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.GoodsInfoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DefaultWareHouseLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DeficitAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AdditionalAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.calIncrimentalCostBTN = New System.Windows.Forms.Button()
        Me.امکاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.بازکردناتوماتیکصندوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازکردنصندوقپولToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        CType(Me.DefaultWareHouseCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.TimeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalAmountTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitAmountTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.HeaderInventoryInfoGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerCTRL1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultWareHouseLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultWareHouseCMB
        '
        Me.DefaultWareHouseCMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.DefaultWareHouseCMB, "DefaultWareHouseCMB")
        Me.DefaultWareHouseCMB.Name = "DefaultWareHouseCMB"
        Me.DefaultWareHouseCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DefaultWareHouseCMB.Properties.AutoHeight = CType(resources.GetObject("DefaultWareHouseCMB.Properties.AutoHeight"), Boolean)
        Me.DefaultWareHouseCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DefaultWareHouseCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DefaultWareHouseCMB.Properties.DisplayMember = "Title"
        Me.DefaultWareHouseCMB.Properties.ShowHeader = False
        Me.DefaultWareHouseCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DefaultWareHouseCMB.Properties.UseCtrlScroll = True
        Me.DefaultWareHouseCMB.Properties.ValueMember = "SysCode"
        Me.DefaultWareHouseCMB.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.TimeTXT)
        Me.MainLayout.Controls.Add(Me.AdditionalAmountTXT)
        Me.MainLayout.Controls.Add(Me.DeficitAmountTXT)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.DefaultWareHouseCMB)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.NumberBox)
        Me.MainLayout.Controls.Add(Me.GroupControl1)
        Me.MainLayout.Controls.Add(Me.MainGrid)
        Me.MainLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.HeaderInventoryInfoGL})
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DefaultPage = DevExpress.XtraLayout.CustomizationPage.LayoutTreeView
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1034, 264, 800, 521))
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'TimeTXT
        '
        resources.ApplyResources(Me.TimeTXT, "TimeTXT")
        Me.TimeTXT.MenuManager = Me.RibbonControl1
        Me.TimeTXT.Name = "TimeTXT"
        Me.TimeTXT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("TimeTXT.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.TimeTXT.Properties.Mask.EditMask = resources.GetString("TimeTXT.Properties.Mask.EditMask")
        Me.TimeTXT.StyleController = Me.MainLayout
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.LastInventoryMsgLbl, Me.BeHesabRbBTN, Me.CalculateCostBTN, Me.IncrimentalCostBTN, Me.CustomeRbBTN, Me.BankRbBTN, Me.TempSaveRbBTN, Me.AmaniRbBTN, Me.PosRbBTN, Me.FirstBankRbBTN, Me.SecondBankRbBTN, Me.SaveRbBTN, Me.NewRowRbBTN, Me.RepriceRbBTN, Me.DiscountRbBTN, Me.DiscountPerRbBTN, Me.CostRbBTN, Me.CostCurRbBTN, Me.ImportExelRbBTN, Me.RestoreInventoryRbBTN, Me.RefreshDataRbBTN, Me.PrintLastInvRbBTN, Me.PrintPreviewLastInvRbBTN, Me.LastInventoryPreviewRbBTN, Me.EditLastInventoryRbBTN, Me.EditSpecInvoiceRbBTN, Me.DeleteSpecInvoiceRbBTN, Me.RefreshRowDataRbBTN, Me.EditGoodsRbBTN, Me.GoodsReportRbBTN, Me.GoodsPersonReportRbBTN, Me.AutoGoodsReportRbCHK, Me.InsertLastDataRbBTN, Me.InventoryPrintRbTS, Me.ShowSaveBtnRbTS, Me.DocPrintRbTS, Me.GoodInfoRbTS, Me.CashRemainRbTS, Me.CustomerDisplayRbTS, Me.AutoEditGoodRbTS, Me.PrintSettingRbTS, Me.LayoutManagerRbTS, Me.FieldSettingRbTS, Me.TotalItemsTXT, Me.TotalWeightTXT, Me.SMSCHK, Me.PrintInvoiceBTN, Me.BarcodePrintCHK, Me.SetZeroRemainBtn})
        resources.ApplyResources(Me.RibbonControl1, "RibbonControl1")
        Me.RibbonControl1.MaxItemId = 52
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.InventoryRP})
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        '
        'LastInventoryMsgLbl
        '
        Me.LastInventoryMsgLbl.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.LastInventoryMsgLbl.Id = 1
        Me.LastInventoryMsgLbl.Name = "LastInventoryMsgLbl"
        '
        'BeHesabRbBTN
        '
        resources.ApplyResources(Me.BeHesabRbBTN, "BeHesabRbBTN")
        Me.BeHesabRbBTN.Id = 2
        Me.BeHesabRbBTN.ImageOptions.Image = CType(resources.GetObject("BeHesabRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.BeHesabRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys))
        Me.BeHesabRbBTN.Name = "BeHesabRbBTN"
        '
        'CalculateCostBTN
        '
        Me.CalculateCostBTN.Id = 3
        Me.CalculateCostBTN.ImageOptions.Image = CType(resources.GetObject("CalculateCostBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.CalculateCostBTN.Name = "CalculateCostBTN"
        resources.ApplyResources(Me.CalculateCostBTN, "CalculateCostBTN")
        '
        'IncrimentalCostBTN
        '
        Me.IncrimentalCostBTN.Id = 4
        Me.IncrimentalCostBTN.ImageOptions.Image = CType(resources.GetObject("IncrimentalCostBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.IncrimentalCostBTN.Name = "IncrimentalCostBTN"
        resources.ApplyResources(Me.IncrimentalCostBTN, "IncrimentalCostBTN")
        '
        'CustomeRbBTN
        '
        resources.ApplyResources(Me.CustomeRbBTN, "CustomeRbBTN")
        Me.CustomeRbBTN.Id = 5
        Me.CustomeRbBTN.ImageOptions.Image = My.Resources.Resources.pay
        Me.CustomeRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys))
        Me.CustomeRbBTN.Name = "CustomeRbBTN"
        '
        'BankRbBTN
        '
        resources.ApplyResources(Me.BankRbBTN, "BankRbBTN")
        Me.BankRbBTN.Id = 6
        Me.BankRbBTN.ImageOptions.Image = CType(resources.GetObject("BankRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.BankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys))
        Me.BankRbBTN.Name = "BankRbBTN"
        '
        'TempSaveRbBTN
        '
        resources.ApplyResources(Me.TempSaveRbBTN, "TempSaveRbBTN")
        Me.TempSaveRbBTN.Id = 7
        Me.TempSaveRbBTN.ImageOptions.Image = CType(resources.GetObject("TempSaveRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.TempSaveRbBTN.ImageOptions.LargeImage = CType(resources.GetObject("TempSaveRbBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TempSaveRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys))
        Me.TempSaveRbBTN.Name = "TempSaveRbBTN"
        '
        'AmaniRbBTN
        '
        resources.ApplyResources(Me.AmaniRbBTN, "AmaniRbBTN")
        Me.AmaniRbBTN.Id = 8
        Me.AmaniRbBTN.ImageOptions.Image = My.Resources.Resources.trust
        Me.AmaniRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys))
        Me.AmaniRbBTN.Name = "AmaniRbBTN"
        '
        'PosRbBTN
        '
        resources.ApplyResources(Me.PosRbBTN, "PosRbBTN")
        Me.PosRbBTN.Id = 9
        Me.PosRbBTN.ImageOptions.Image = My.Resources.Resources.pos
        Me.PosRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys))
        Me.PosRbBTN.Name = "PosRbBTN"
        '
        'FirstBankRbBTN
        '
        resources.ApplyResources(Me.FirstBankRbBTN, "FirstBankRbBTN")
        Me.FirstBankRbBTN.Id = 10
        Me.FirstBankRbBTN.ImageOptions.Image = My.Resources.Resources.bankico
        Me.FirstBankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys))
        Me.FirstBankRbBTN.Name = "FirstBankRbBTN"
        '
        'SecondBankRbBTN
        '
        resources.ApplyResources(Me.SecondBankRbBTN, "SecondBankRbBTN")
        Me.SecondBankRbBTN.Id = 11
        Me.SecondBankRbBTN.ImageOptions.Image = My.Resources.Resources.bankico
        Me.SecondBankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.SecondBankRbBTN.Name = "SecondBankRbBTN"
        '
        'SaveRbBTN
        '
        resources.ApplyResources(Me.SaveRbBTN, "SaveRbBTN")
        Me.SaveRbBTN.Id = 12
        Me.SaveRbBTN.ImageOptions.Image = CType(resources.GetObject("SaveRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveRbBTN.ImageOptions.LargeImage = My.Resources.Resources.save_share
        Me.SaveRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys))
        Me.SaveRbBTN.Name = "SaveRbBTN"
        '
        'NewRowRbBTN
        '
        resources.ApplyResources(Me.NewRowRbBTN, "NewRowRbBTN")
        Me.NewRowRbBTN.Id = 13
        Me.NewRowRbBTN.ImageOptions.Image = CType(resources.GetObject("NewRowRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewRowRbBTN.Name = "NewRowRbBTN"
        '
        'RepriceRbBTN
        '
        resources.ApplyResources(Me.RepriceRbBTN, "RepriceRbBTN")
        Me.RepriceRbBTN.Id = 14
        Me.RepriceRbBTN.Name = "RepriceRbBTN"
        '
        'DiscountRbBTN
        '
        resources.ApplyResources(Me.DiscountRbBTN, "DiscountRbBTN")
        Me.DiscountRbBTN.Id = 15
        Me.DiscountRbBTN.Name = "DiscountRbBTN"
        '
        'DiscountPerRbBTN
        '
        resources.ApplyResources(Me.DiscountPerRbBTN, "DiscountPerRbBTN")
        Me.DiscountPerRbBTN.Id = 16
        Me.DiscountPerRbBTN.Name = "DiscountPerRbBTN"
        '
        'CostRbBTN
        '
        resources.ApplyResources(Me.CostRbBTN, "CostRbBTN")
        Me.CostRbBTN.Id = 17
        Me.CostRbBTN.Name = "CostRbBTN"
        '
        'CostCurRbBTN
        '
        resources.ApplyResources(Me.CostCurRbBTN, "CostCurRbBTN")
        Me.CostCurRbBTN.Id = 18
        Me.CostCurRbBTN.Name = "CostCurRbBTN"
        '
        'ImportExelRbBTN
        '
        resources.ApplyResources(Me.ImportExelRbBTN, "ImportExelRbBTN")
        Me.ImportExelRbBTN.Id = 19
        Me.ImportExelRbBTN.ImageOptions.Image = CType(resources.GetObject("ImportExelRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportExelRbBTN.Name = "ImportExelRbBTN"
        '
        'RestoreInventoryRbBTN
        '
        resources.ApplyResources(Me.RestoreInventoryRbBTN, "RestoreInventoryRbBTN")
        Me.RestoreInventoryRbBTN.Id = 20
        Me.RestoreInventoryRbBTN.ImageOptions.Image = CType(resources.GetObject("RestoreInventoryRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RestoreInventoryRbBTN.Name = "RestoreInventoryRbBTN"
        '
        'RefreshDataRbBTN
        '
        resources.ApplyResources(Me.RefreshDataRbBTN, "RefreshDataRbBTN")
        Me.RefreshDataRbBTN.Id = 21
        Me.RefreshDataRbBTN.ImageOptions.Image = CType(resources.GetObject("RefreshDataRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshDataRbBTN.Name = "RefreshDataRbBTN"
        '
        'PrintLastInvRbBTN
        '
        resources.ApplyResources(Me.PrintLastInvRbBTN, "PrintLastInvRbBTN")
        Me.PrintLastInvRbBTN.Enabled = False
        Me.PrintLastInvRbBTN.Id = 22
        Me.PrintLastInvRbBTN.ImageOptions.Image = CType(resources.GetObject("PrintLastInvRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintLastInvRbBTN.Name = "PrintLastInvRbBTN"
        '
        'PrintPreviewLastInvRbBTN
        '
        resources.ApplyResources(Me.PrintPreviewLastInvRbBTN, "PrintPreviewLastInvRbBTN")
        Me.PrintPreviewLastInvRbBTN.Enabled = False
        Me.PrintPreviewLastInvRbBTN.Id = 23
        Me.PrintPreviewLastInvRbBTN.ImageOptions.Image = CType(resources.GetObject("PrintPreviewLastInvRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintPreviewLastInvRbBTN.Name = "PrintPreviewLastInvRbBTN"
        '
        'LastInventoryPreviewRbBTN
        '
        resources.ApplyResources(Me.LastInventoryPreviewRbBTN, "LastInventoryPreviewRbBTN")
        Me.LastInventoryPreviewRbBTN.Enabled = False
        Me.LastInventoryPreviewRbBTN.Id = 24
        Me.LastInventoryPreviewRbBTN.ImageOptions.Image = CType(resources.GetObject("LastInventoryPreviewRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.LastInventoryPreviewRbBTN.Name = "LastInventoryPreviewRbBTN"
        '
        'EditLastInventoryRbBTN
        '
        resources.ApplyResources(Me.EditLastInventoryRbBTN, "EditLastInventoryRbBTN")
        Me.EditLastInventoryRbBTN.Enabled = False
        Me.EditLastInventoryRbBTN.Id = 25
        Me.EditLastInventoryRbBTN.ImageOptions.Image = CType(resources.GetObject("EditLastInventoryRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditLastInventoryRbBTN.Name = "EditLastInventoryRbBTN"
        '
        'EditSpecInvoiceRbBTN
        '
        resources.ApplyResources(Me.EditSpecInvoiceRbBTN, "EditSpecInvoiceRbBTN")
        Me.EditSpecInvoiceRbBTN.Id = 26
        Me.EditSpecInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("EditSpecInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditSpecInvoiceRbBTN.Name = "EditSpecInvoiceRbBTN"
        '
        'DeleteSpecInvoiceRbBTN
        '
        resources.ApplyResources(Me.DeleteSpecInvoiceRbBTN, "DeleteSpecInvoiceRbBTN")
        Me.DeleteSpecInvoiceRbBTN.Id = 27
        Me.DeleteSpecInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("DeleteSpecInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteSpecInvoiceRbBTN.Name = "DeleteSpecInvoiceRbBTN"
        '
        'RefreshRowDataRbBTN
        '
        resources.ApplyResources(Me.RefreshRowDataRbBTN, "RefreshRowDataRbBTN")
        Me.RefreshRowDataRbBTN.Id = 28
        Me.RefreshRowDataRbBTN.ImageOptions.Image = CType(resources.GetObject("RefreshRowDataRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshRowDataRbBTN.Name = "RefreshRowDataRbBTN"
        '
        'EditGoodsRbBTN
        '
        resources.ApplyResources(Me.EditGoodsRbBTN, "EditGoodsRbBTN")
        Me.EditGoodsRbBTN.Id = 29
        Me.EditGoodsRbBTN.ImageOptions.Image = CType(resources.GetObject("EditGoodsRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditGoodsRbBTN.Name = "EditGoodsRbBTN"
        '
        'GoodsReportRbBTN
        '
        resources.ApplyResources(Me.GoodsReportRbBTN, "GoodsReportRbBTN")
        Me.GoodsReportRbBTN.Id = 32
        Me.GoodsReportRbBTN.Name = "GoodsReportRbBTN"
        '
        'GoodsPersonReportRbBTN
        '
        resources.ApplyResources(Me.GoodsPersonReportRbBTN, "GoodsPersonReportRbBTN")
        Me.GoodsPersonReportRbBTN.Id = 33
        Me.GoodsPersonReportRbBTN.Name = "GoodsPersonReportRbBTN"
        '
        'AutoGoodsReportRbCHK
        '
        resources.ApplyResources(Me.AutoGoodsReportRbCHK, "AutoGoodsReportRbCHK")
        Me.AutoGoodsReportRbCHK.Id = 34
        Me.AutoGoodsReportRbCHK.Name = "AutoGoodsReportRbCHK"
        '
        'InsertLastDataRbBTN
        '
        resources.ApplyResources(Me.InsertLastDataRbBTN, "InsertLastDataRbBTN")
        Me.InsertLastDataRbBTN.Id = 35
        Me.InsertLastDataRbBTN.Name = "InsertLastDataRbBTN"
        '
        'InventoryPrintRbTS
        '
        resources.ApplyResources(Me.InventoryPrintRbTS, "InventoryPrintRbTS")
        Me.InventoryPrintRbTS.Id = 36
        Me.InventoryPrintRbTS.Name = "InventoryPrintRbTS"
        '
        'ShowSaveBtnRbTS
        '
        resources.ApplyResources(Me.ShowSaveBtnRbTS, "ShowSaveBtnRbTS")
        Me.ShowSaveBtnRbTS.Id = 37
        Me.ShowSaveBtnRbTS.Name = "ShowSaveBtnRbTS"
        '
        'DocPrintRbTS
        '
        resources.ApplyResources(Me.DocPrintRbTS, "DocPrintRbTS")
        Me.DocPrintRbTS.Id = 38
        Me.DocPrintRbTS.Name = "DocPrintRbTS"
        '
        'GoodInfoRbTS
        '
        resources.ApplyResources(Me.GoodInfoRbTS, "GoodInfoRbTS")
        Me.GoodInfoRbTS.Id = 39
        Me.GoodInfoRbTS.Name = "GoodInfoRbTS"
        '
        'CashRemainRbTS
        '
        resources.ApplyResources(Me.CashRemainRbTS, "CashRemainRbTS")
        Me.CashRemainRbTS.Id = 40
        Me.CashRemainRbTS.Name = "CashRemainRbTS"
        '
        'CustomerDisplayRbTS
        '
        resources.ApplyResources(Me.CustomerDisplayRbTS, "CustomerDisplayRbTS")
        Me.CustomerDisplayRbTS.Id = 41
        Me.CustomerDisplayRbTS.Name = "CustomerDisplayRbTS"
        '
        'AutoEditGoodRbTS
        '
        resources.ApplyResources(Me.AutoEditGoodRbTS, "AutoEditGoodRbTS")
        Me.AutoEditGoodRbTS.Id = 42
        Me.AutoEditGoodRbTS.Name = "AutoEditGoodRbTS"
        '
        'PrintSettingRbTS
        '
        resources.ApplyResources(Me.PrintSettingRbTS, "PrintSettingRbTS")
        Me.PrintSettingRbTS.Id = 43
        Me.PrintSettingRbTS.ImageOptions.Image = CType(resources.GetObject("PrintSettingRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintSettingRbTS.Name = "PrintSettingRbTS"
        '
        'LayoutManagerRbTS
        '
        resources.ApplyResources(Me.LayoutManagerRbTS, "LayoutManagerRbTS")
        Me.LayoutManagerRbTS.Id = 44
        Me.LayoutManagerRbTS.ImageOptions.Image = CType(resources.GetObject("LayoutManagerRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.LayoutManagerRbTS.Name = "LayoutManagerRbTS"
        '
        'FieldSettingRbTS
        '
        resources.ApplyResources(Me.FieldSettingRbTS, "FieldSettingRbTS")
        Me.FieldSettingRbTS.Id = 45
        Me.FieldSettingRbTS.ImageOptions.Image = CType(resources.GetObject("FieldSettingRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.FieldSettingRbTS.Name = "FieldSettingRbTS"
        '
        'TotalItemsTXT
        '
        resources.ApplyResources(Me.TotalItemsTXT, "TotalItemsTXT")
        Me.TotalItemsTXT.Id = 46
        Me.TotalItemsTXT.Name = "TotalItemsTXT"
        '
        'TotalWeightTXT
        '
        resources.ApplyResources(Me.TotalWeightTXT, "TotalWeightTXT")
        Me.TotalWeightTXT.Id = 47
        Me.TotalWeightTXT.Name = "TotalWeightTXT"
        '
        'SMSCHK
        '
        resources.ApplyResources(Me.SMSCHK, "SMSCHK")
        Me.SMSCHK.Id = 48
        Me.SMSCHK.Name = "SMSCHK"
        '
        'PrintInvoiceBTN
        '
        resources.ApplyResources(Me.PrintInvoiceBTN, "PrintInvoiceBTN")
        Me.PrintInvoiceBTN.Id = 49
        Me.PrintInvoiceBTN.ImageOptions.Image = CType(resources.GetObject("PrintInvoiceBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintInvoiceBTN.Name = "PrintInvoiceBTN"
        '
        'BarcodePrintCHK
        '
        resources.ApplyResources(Me.BarcodePrintCHK, "BarcodePrintCHK")
        Me.BarcodePrintCHK.Id = 50
        Me.BarcodePrintCHK.Name = "BarcodePrintCHK"
        '
        'SetZeroRemainBtn
        '
        resources.ApplyResources(Me.SetZeroRemainBtn, "SetZeroRemainBtn")
        Me.SetZeroRemainBtn.Id = 51
        Me.SetZeroRemainBtn.Name = "SetZeroRemainBtn"
        '
        'InventoryRP
        '
        Me.InventoryRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup4})
        Me.InventoryRP.Name = "InventoryRP"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.SaveRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.TempSaveRbBTN)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.NewRowRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RefreshDataRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.PrintLastInvRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RefreshRowDataRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.SetZeroRemainBtn)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        resources.ApplyResources(Me.RibbonPageGroup2, "RibbonPageGroup2")
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.GoodInfoRbTS, True)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.InventoryPrintRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.AutoGoodsReportRbCHK)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.LayoutManagerRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.PrintSettingRbTS)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        resources.ApplyResources(Me.RibbonPageGroup4, "RibbonPageGroup4")
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.LastInventoryMsgLbl)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalItemsTXT)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalWeightTXT)
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        '
        'AdditionalAmountTXT
        '
        resources.ApplyResources(Me.AdditionalAmountTXT, "AdditionalAmountTXT")
        Me.AdditionalAmountTXT.MenuManager = Me.RibbonControl1
        Me.AdditionalAmountTXT.Name = "AdditionalAmountTXT"
        Me.AdditionalAmountTXT.StyleController = Me.MainLayout
        '
        'DeficitAmountTXT
        '
        resources.ApplyResources(Me.DeficitAmountTXT, "DeficitAmountTXT")
        Me.DeficitAmountTXT.MenuManager = Me.RibbonControl1
        Me.DeficitAmountTXT.Name = "DeficitAmountTXT"
        Me.DeficitAmountTXT.StyleController = Me.MainLayout
        '
        'CommentBox
        '
        Me.CommentBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AutoHeight = CType(resources.GetObject("CommentBox.Properties.AutoHeight"), Boolean)
        Me.CommentBox.Properties.Mask.EditMask = resources.GetString("CommentBox.Properties.Mask.EditMask")
        Me.CommentBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CommentBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CommentBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CommentBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CommentBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CommentBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CommentBox.StyleController = Me.MainLayout
        '
        'DateBox
        '
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1389/11/18"
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.MiladiDate = New Date(2011, 2, 7, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1389/11/18"
        '
        'NumberBox
        '
        Me.NumberBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.AutoHeight = CType(resources.GetObject("NumberBox.Properties.AutoHeight"), Boolean)
        Me.NumberBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("NumberBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.NumberBox.Properties.Mask.EditMask = resources.GetString("NumberBox.Properties.Mask.EditMask")
        Me.NumberBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumberBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumberBox.Properties.Mask.MaskType = CType(resources.GetObject("NumberBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumberBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumberBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumberBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumberBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumberBox.StyleController = Me.MainLayout
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GoodInfo)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        '
        'GoodInfo
        '
        Me.GoodInfo.Cursor = System.Windows.Forms.Cursors.SizeNS
        resources.ApplyResources(Me.GoodInfo, "GoodInfo")
        Me.GoodInfo.Name = "GoodInfo"
        Me.GoodInfo.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GoodInfo.OptionsBehavior.Editable = False
        Me.GoodInfo.OptionsBehavior.SmartExpand = False
        Me.GoodInfo.OptionsView.AutoScaleBands = True
        Me.GoodInfo.OptionsView.FixedLineWidth = 1
        Me.GoodInfo.OptionsView.MinRowAutoHeight = 12
        Me.GoodInfo.OptionsView.ShowFocusedFrame = False
        Me.GoodInfo.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoSummary, Me.GoodInfoInfoTitle})
        Me.GoodInfo.TabStop = False
        '
        'GoodInfoSummary
        '
        Me.GoodInfoSummary.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoRemain, Me.GoodInfoLastDate, Me.EditorRow1})
        resources.ApplyResources(Me.GoodInfoSummary, "GoodInfoSummary")
        Me.GoodInfoSummary.Name = "GoodInfoSummary"
        Me.GoodInfoSummary.Properties.Caption = resources.GetString("GoodInfoSummary.Properties.Caption")
        '
        'GoodInfoRemain
        '
        resources.ApplyResources(Me.GoodInfoRemain, "GoodInfoRemain")
        Me.GoodInfoRemain.Name = "GoodInfoRemain"
        Me.GoodInfoRemain.Properties.Caption = resources.GetString("GoodInfoRemain.Properties.Caption")
        Me.GoodInfoRemain.Properties.FieldName = "MixRemain"
        '
        'GoodInfoLastDate
        '
        Me.GoodInfoLastDate.Name = "GoodInfoLastDate"
        Me.GoodInfoLastDate.Properties.Caption = resources.GetString("GoodInfoLastDate.Properties.Caption")
        Me.GoodInfoLastDate.Properties.FieldName = "LastDate"
        '
        'EditorRow1
        '
        Me.EditorRow1.Name = "EditorRow1"
        '
        'GoodInfoInfoTitle
        '
        Me.GoodInfoInfoTitle.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoComment, Me.GoodInfoTerm, Me.GoodInfoGroup1, Me.GoodInfoGroup2, Me.GoodInfoUserPrice, Me.GoodInfoWeight})
        resources.ApplyResources(Me.GoodInfoInfoTitle, "GoodInfoInfoTitle")
        Me.GoodInfoInfoTitle.Name = "GoodInfoInfoTitle"
        Me.GoodInfoInfoTitle.Properties.Caption = resources.GetString("GoodInfoInfoTitle.Properties.Caption")
        '
        'GoodInfoComment
        '
        Me.GoodInfoComment.Name = "GoodInfoComment"
        Me.GoodInfoComment.Properties.Caption = resources.GetString("GoodInfoComment.Properties.Caption")
        Me.GoodInfoComment.Properties.FieldName = "Comment"
        '
        'GoodInfoTerm
        '
        Me.GoodInfoTerm.Name = "GoodInfoTerm"
        Me.GoodInfoTerm.Properties.Caption = resources.GetString("GoodInfoTerm.Properties.Caption")
        Me.GoodInfoTerm.Properties.FieldName = "Term"
        '
        'GoodInfoGroup1
        '
        Me.GoodInfoGroup1.Name = "GoodInfoGroup1"
        Me.GoodInfoGroup1.Properties.Caption = resources.GetString("GoodInfoGroup1.Properties.Caption")
        Me.GoodInfoGroup1.Properties.FieldName = "GroupName1"
        '
        'GoodInfoGroup2
        '
        resources.ApplyResources(Me.GoodInfoGroup2, "GoodInfoGroup2")
        Me.GoodInfoGroup2.Name = "GoodInfoGroup2"
        Me.GoodInfoGroup2.Properties.Caption = resources.GetString("GoodInfoGroup2.Properties.Caption")
        Me.GoodInfoGroup2.Properties.FieldName = "GroupName2"
        '
        'GoodInfoUserPrice
        '
        resources.ApplyResources(Me.GoodInfoUserPrice, "GoodInfoUserPrice")
        Me.GoodInfoUserPrice.Name = "GoodInfoUserPrice"
        Me.GoodInfoUserPrice.Properties.Caption = resources.GetString("GoodInfoUserPrice.Properties.Caption")
        Me.GoodInfoUserPrice.Properties.FieldName = "UserPrice"
        Me.GoodInfoUserPrice.Properties.Format.FormatString = "c"
        Me.GoodInfoUserPrice.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoWeight
        '
        Me.GoodInfoWeight.Name = "GoodInfoWeight"
        Me.GoodInfoWeight.Properties.Caption = resources.GetString("GoodInfoWeight.Properties.Caption")
        Me.GoodInfoWeight.Properties.FieldName = "Weight"
        Me.GoodInfoWeight.Properties.Format.FormatString = "f3"
        Me.GoodInfoWeight.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'MainGrid
        '
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.UnitCmbEditor, Me.ColorCmbEditor, Me.SizeCmbEditor, Me.VisitorRowCmbEditor, Me.SerialCmbEditor, Me.codecmbeditor, Me.DefaultTextEditor, Me.PriceCmbEditor, Me.WareHouseCmbEditor, Me.PriceTXtEditor, Me.QuantityTextEditor, Me.WeightCarTextEditor, Me.WeighCarwithBarTextEditor, Me.DisPerTextEditor, Me.GoodCmbEditor, Me.DateExpireEditor, Me.DefaultDateexpireTextEditor})
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.MainGridView.DetailHeight = 330
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsNavigation.AutoMoveRowFocus = False
        Me.MainGridView.OptionsNavigation.UseTabKey = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'UnitCmbEditor
        '
        Me.UnitCmbEditor.Appearance.BackColor = CType(resources.GetObject("UnitCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.UnitCmbEditor.Appearance.Options.UseBackColor = True
        Me.UnitCmbEditor.Appearance.Options.UseTextOptions = True
        Me.UnitCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.UnitCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.UnitCmbEditor, "UnitCmbEditor")
        Me.UnitCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UnitCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UnitCmbEditor.DropDownRows = 2
        Me.UnitCmbEditor.Name = "UnitCmbEditor"
        Me.UnitCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'ColorCmbEditor
        '
        Me.ColorCmbEditor.Appearance.BackColor = CType(resources.GetObject("ColorCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.ColorCmbEditor.Appearance.Options.UseBackColor = True
        Me.ColorCmbEditor.Appearance.Options.UseTextOptions = True
        Me.ColorCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.ColorCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ColorCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ColorCmbEditor.Name = "ColorCmbEditor"
        '
        'SizeCmbEditor
        '
        Me.SizeCmbEditor.Appearance.BackColor = CType(resources.GetObject("SizeCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SizeCmbEditor.Appearance.Options.UseBackColor = True
        Me.SizeCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SizeCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SizeCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SizeCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SizeCmbEditor.Name = "SizeCmbEditor"
        '
        'VisitorRowCmbEditor
        '
        Me.VisitorRowCmbEditor.Appearance.BackColor = CType(resources.GetObject("VisitorRowCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.VisitorRowCmbEditor.Appearance.Options.UseBackColor = True
        Me.VisitorRowCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorRowCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorRowCmbEditor.Name = "VisitorRowCmbEditor"
        '
        'SerialCmbEditor
        '
        Me.SerialCmbEditor.Appearance.BackColor = CType(resources.GetObject("SerialCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SerialCmbEditor.Appearance.Options.UseBackColor = True
        Me.SerialCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SerialCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SerialCmbEditor.Name = "SerialCmbEditor"
        '
        'codecmbeditor
        '
        Me.codecmbeditor.Appearance.BackColor = CType(resources.GetObject("codecmbeditor.Appearance.BackColor"), System.Drawing.Color)
        Me.codecmbeditor.Appearance.Options.UseBackColor = True
        Me.codecmbeditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("codecmbeditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.codecmbeditor.DisplayMember = "Code"
        Me.codecmbeditor.Name = "codecmbeditor"
        Me.codecmbeditor.ShowHeader = False
        Me.codecmbeditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.codecmbeditor.ValueMember = "Code"
        '
        'DefaultTextEditor
        '
        Me.DefaultTextEditor.Appearance.BackColor = CType(resources.GetObject("DefaultTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DefaultTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.DefaultTextEditor, "DefaultTextEditor")
        Me.DefaultTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DefaultTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DefaultTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DefaultTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DefaultTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DefaultTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DefaultTextEditor.Name = "DefaultTextEditor"
        '
        'PriceCmbEditor
        '
        Me.PriceCmbEditor.Appearance.BackColor = CType(resources.GetObject("PriceCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.PriceCmbEditor, "PriceCmbEditor")
        Me.PriceCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PriceCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PriceCmbEditor.EditFormat.FormatString = "c"
        Me.PriceCmbEditor.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceCmbEditor.Name = "PriceCmbEditor"
        '
        'WareHouseCmbEditor
        '
        Me.WareHouseCmbEditor.Appearance.BackColor = CType(resources.GetObject("WareHouseCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WareHouseCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.WareHouseCmbEditor, "WareHouseCmbEditor")
        Me.WareHouseCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WareHouseCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WareHouseCmbEditor.Name = "WareHouseCmbEditor"
        '
        'PriceTXtEditor
        '
        Me.PriceTXtEditor.Appearance.BackColor = CType(resources.GetObject("PriceTXtEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceTXtEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.PriceTXtEditor, "PriceTXtEditor")
        Me.PriceTXtEditor.Mask.EditMask = resources.GetString("PriceTXtEditor.Mask.EditMask")
        Me.PriceTXtEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("PriceTXtEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.PriceTXtEditor.Mask.MaskType = CType(resources.GetObject("PriceTXtEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PriceTXtEditor.Mask.SaveLiteral = CType(resources.GetObject("PriceTXtEditor.Mask.SaveLiteral"), Boolean)
        Me.PriceTXtEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("PriceTXtEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.PriceTXtEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PriceTXtEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PriceTXtEditor.Name = "PriceTXtEditor"
        '
        'QuantityTextEditor
        '
        Me.QuantityTextEditor.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.QuantityTextEditor.Appearance.BackColor = CType(resources.GetObject("QuantityTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.QuantityTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.QuantityTextEditor, "QuantityTextEditor")
        Me.QuantityTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("QuantityTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.QuantityTextEditor.Mask.SaveLiteral = CType(resources.GetObject("QuantityTextEditor.Mask.SaveLiteral"), Boolean)
        Me.QuantityTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("QuantityTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.QuantityTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("QuantityTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.QuantityTextEditor.Name = "QuantityTextEditor"
        '
        'WeightCarTextEditor
        '
        Me.WeightCarTextEditor.Appearance.BackColor = CType(resources.GetObject("WeightCarTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WeightCarTextEditor.Appearance.Options.UseBackColor = True
        Me.WeightCarTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("WeightCarTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.WeightCarTextEditor.Mask.SaveLiteral = CType(resources.GetObject("WeightCarTextEditor.Mask.SaveLiteral"), Boolean)
        Me.WeightCarTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("WeightCarTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.WeightCarTextEditor.Name = "WeightCarTextEditor"
        '
        'WeighCarwithBarTextEditor
        '
        Me.WeighCarwithBarTextEditor.Appearance.BackColor = CType(resources.GetObject("WeighCarwithBarTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WeighCarwithBarTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.WeighCarwithBarTextEditor, "WeighCarwithBarTextEditor")
        Me.WeighCarwithBarTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.WeighCarwithBarTextEditor.Mask.SaveLiteral = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.SaveLiteral"), Boolean)
        Me.WeighCarwithBarTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.WeighCarwithBarTextEditor.Name = "WeighCarwithBarTextEditor"
        '
        'DisPerTextEditor
        '
        Me.DisPerTextEditor.Appearance.BackColor = CType(resources.GetObject("DisPerTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DisPerTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.DisPerTextEditor, "DisPerTextEditor")
        Me.DisPerTextEditor.Mask.EditMask = resources.GetString("DisPerTextEditor.Mask.EditMask")
        Me.DisPerTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DisPerTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DisPerTextEditor.Mask.MaskType = CType(resources.GetObject("DisPerTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DisPerTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DisPerTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DisPerTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DisPerTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DisPerTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DisPerTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DisPerTextEditor.Name = "DisPerTextEditor"
        '
        'GoodCmbEditor
        '
        Me.GoodCmbEditor.Appearance.BackColor = CType(resources.GetObject("GoodCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.GoodCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.GoodCmbEditor, "GoodCmbEditor")
        Me.GoodCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodCmbEditor.DisplayMember = "Title"
        Me.GoodCmbEditor.Name = "GoodCmbEditor"
        Me.GoodCmbEditor.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.GoodCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.GoodCmbEditor.ValueMember = "GoodSyscode"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'DateExpireEditor
        '
        Me.DateExpireEditor.Appearance.BackColor = CType(resources.GetObject("DateExpireEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DateExpireEditor.Appearance.Options.UseBackColor = True
        Me.DateExpireEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateExpireEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateExpireEditor.Name = "DateExpireEditor"
        '
        'DefaultDateexpireTextEditor
        '
        Me.DefaultDateexpireTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DefaultDateexpireTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DefaultDateexpireTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DefaultDateexpireTextEditor.Name = "DefaultDateexpireTextEditor"
        '
        'GridLayoutManagerCTRL1
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.MainGridView
        Me.GridLayoutManagerCTRL1.HelpMenuVisible = False
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = True
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        Me.GridLayoutManagerCTRL1.TabStop = False
        '
        'HeaderInventoryInfoGL
        '
        resources.ApplyResources(Me.HeaderInventoryInfoGL, "HeaderInventoryInfoGL")
        Me.HeaderInventoryInfoGL.Location = New System.Drawing.Point(0, 0)
        Me.HeaderInventoryInfoGL.Name = "HeaderInventoryInfoGL"
        Me.HeaderInventoryInfoGL.Size = New System.Drawing.Size(1168, 114)
        Me.HeaderInventoryInfoGL.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridGC, Me.SplitterItem1, Me.GoodsInfoLay, Me.NumberLay, Me.DateLay, Me.DefaultWareHouseLay, Me.CommentLay, Me.DeficitAmountLay, Me.AdditionalAmountLay, Me.TimeLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1358, 527)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'MainGridGC
        '
        Me.MainGridGC.AppearanceGroup.Options.UseTextOptions = True
        Me.MainGridGC.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainGridGC.AppearanceItemCaption.Options.UseTextOptions = True
        Me.MainGridGC.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainGridGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.GridLayoutManagerCTRL1Lay})
        Me.MainGridGC.Location = New System.Drawing.Point(334, 0)
        Me.MainGridGC.Name = "MainGridGC"
        Me.MainGridGC.Size = New System.Drawing.Size(1004, 507)
        resources.ApplyResources(Me.MainGridGC, "MainGridGC")
        Me.MainGridGC.TextLocation = DevExpress.Utils.Locations.Top
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 33)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(955, 451)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'GridLayoutManagerCTRL1Lay
        '
        Me.GridLayoutManagerCTRL1Lay.Control = Me.GridLayoutManagerCTRL1
        Me.GridLayoutManagerCTRL1Lay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerCTRL1Lay.MaxSize = New System.Drawing.Size(0, 33)
        Me.GridLayoutManagerCTRL1Lay.MinSize = New System.Drawing.Size(119, 33)
        Me.GridLayoutManagerCTRL1Lay.Name = "GridLayoutManagerCTRL1Lay"
        Me.GridLayoutManagerCTRL1Lay.Size = New System.Drawing.Size(955, 33)
        Me.GridLayoutManagerCTRL1Lay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.GridLayoutManagerCTRL1Lay, "GridLayoutManagerCTRL1Lay")
        Me.GridLayoutManagerCTRL1Lay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerCTRL1Lay.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(319, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 507)
        '
        'GoodsInfoLay
        '
        Me.GoodsInfoLay.Control = Me.GroupControl1
        Me.GoodsInfoLay.Location = New System.Drawing.Point(0, 197)
        Me.GoodsInfoLay.Name = "GoodsInfoLay"
        Me.GoodsInfoLay.Size = New System.Drawing.Size(319, 310)
        resources.ApplyResources(Me.GoodsInfoLay, "GoodsInfoLay")
        Me.GoodsInfoLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodsInfoLay.TextVisible = False
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(0, 0)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(319, 30)
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(0, 30)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(319, 30)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'DefaultWareHouseLay
        '
        Me.DefaultWareHouseLay.Control = Me.DefaultWareHouseCMB
        Me.DefaultWareHouseLay.Location = New System.Drawing.Point(0, 86)
        Me.DefaultWareHouseLay.Name = "DefaultWareHouseLay"
        Me.DefaultWareHouseLay.Size = New System.Drawing.Size(319, 29)
        resources.ApplyResources(Me.DefaultWareHouseLay, "DefaultWareHouseLay")
        Me.DefaultWareHouseLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 115)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(319, 30)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'DeficitAmountLay
        '
        Me.DeficitAmountLay.Control = Me.DeficitAmountTXT
        Me.DeficitAmountLay.Location = New System.Drawing.Point(0, 145)
        Me.DeficitAmountLay.Name = "DeficitAmountLay"
        Me.DeficitAmountLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.DeficitAmountLay, "DeficitAmountLay")
        Me.DeficitAmountLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'AdditionalAmountLay
        '
        Me.AdditionalAmountLay.Control = Me.AdditionalAmountTXT
        Me.AdditionalAmountLay.Location = New System.Drawing.Point(0, 171)
        Me.AdditionalAmountLay.Name = "AdditionalAmountLay"
        Me.AdditionalAmountLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.AdditionalAmountLay, "AdditionalAmountLay")
        Me.AdditionalAmountLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeTXT
        Me.TimeLay.Location = New System.Drawing.Point(0, 60)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(71, 17)
        '
        'calIncrimentalCostBTN
        '
        resources.ApplyResources(Me.calIncrimentalCostBTN, "calIncrimentalCostBTN")
        Me.calIncrimentalCostBTN.BackColor = System.Drawing.Color.Black
        Me.calIncrimentalCostBTN.ForeColor = System.Drawing.Color.White
        Me.calIncrimentalCostBTN.Name = "calIncrimentalCostBTN"
        Me.ToolTip1.SetToolTip(Me.calIncrimentalCostBTN, resources.GetString("calIncrimentalCostBTN.ToolTip"))
        Me.calIncrimentalCostBTN.UseVisualStyleBackColor = False
        '
        'امکاناتToolStripMenuItem
        '
        Me.امکاناتToolStripMenuItem.Name = "امکاناتToolStripMenuItem"
        resources.ApplyResources(Me.امکاناتToolStripMenuItem, "امکاناتToolStripMenuItem")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'بازکردناتوماتیکصندوقToolStripMenuItem
        '
        Me.بازکردناتوماتیکصندوقToolStripMenuItem.Name = "بازکردناتوماتیکصندوقToolStripMenuItem"
        resources.ApplyResources(Me.بازکردناتوماتیکصندوقToolStripMenuItem, "بازکردناتوماتیکصندوقToolStripMenuItem")
        '
        'بازکردنصندوقپولToolStripMenuItem
        '
        Me.بازکردنصندوقپولToolStripMenuItem.Name = "بازکردنصندوقپولToolStripMenuItem"
        resources.ApplyResources(Me.بازکردنصندوقپولToolStripMenuItem, "بازکردنصندوقپولToolStripMenuItem")
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Name = "RibbonPage2"
        resources.ApplyResources(Me.RibbonPage2, "RibbonPage2")
        '
        'WarehouseCountingFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.calIncrimentalCostBTN)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "WarehouseCountingFrm"
        Me.Ribbon = Me.RibbonControl1
        Me.StatusBar = Me.RibbonStatusBar1
        CType(Me.DefaultWareHouseCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.TimeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalAmountTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitAmountTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRowCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTXtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightCarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeighCarwithBarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderInventoryInfoGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerCTRL1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultWareHouseLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
