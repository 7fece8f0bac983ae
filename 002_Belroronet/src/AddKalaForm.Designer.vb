Partial Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddKalaForm))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.IdTaxGovTXT = New DevExpress.XtraEditors.TextEdit()
        Me.SellerCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LocatedTXT = New DevExpress.XtraEditors.TextEdit()
        Me.Field5Txt = New DevExpress.XtraEditors.TextEdit()
        Me.Field4Txt = New DevExpress.XtraEditors.TextEdit()
        Me.CategoryCMB = New DevExpress.XtraEditors.TreeListLookUpEdit()
        Me.TreeListLookUpEdit1TreeList = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Group3CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.PromotionGrid = New DevExpress.XtraGrid.GridControl()
        Me.PromotionView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit16 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit19 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemTextEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit17 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit18 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.HasPromotionCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.Feild3Box = New DevExpress.XtraEditors.TextEdit()
        Me.Feild2Box = New DevExpress.XtraEditors.TextEdit()
        Me.Feild1Box = New DevExpress.XtraEditors.TextEdit()
        Me.WareHouseGrid = New DevExpress.XtraGrid.GridControl()
        Me.WareHouseView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.WareHouseLookUpCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.StatusLbl = New DevExpress.XtraEditors.LabelControl()
        Me.BarcodeGrid = New DevExpress.XtraGrid.GridControl()
        Me.BarcodeView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GoodsGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.VisitorGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColVisitorCMB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VisitorLookUpCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColSalePer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColSaleFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColMarjoPer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColMarjoFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.TechnicalBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MSGAndroidLBL = New System.Windows.Forms.Label()
        Me.CleanImageBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.UnderSalePriceCHBox = New DevExpress.XtraEditors.CheckEdit()
        Me.PicBrowserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AndroidServerCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.SizeGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DiscountCardCHBox = New DevExpress.XtraEditors.CheckEdit()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Price3Box = New DevExpress.XtraEditors.TextEdit()
        Me.ColorGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UserPriceBox = New DevExpress.XtraEditors.TextEdit()
        Me.Price5Box = New DevExpress.XtraEditors.TextEdit()
        Me.AvarezBOX = New DevExpress.XtraEditors.TextEdit()
        Me.NotReturnCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.MaxBOX = New DevExpress.XtraEditors.TextEdit()
        Me.AlarmBox = New DevExpress.XtraEditors.SpinEdit()
        Me.MaliatArzeshAfzoodehBOX = New DevExpress.XtraEditors.TextEdit()
        Me.Price4Box = New DevExpress.XtraEditors.TextEdit()
        Me.Price1Box = New DevExpress.XtraEditors.TextEdit()
        Me.ExpireCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.DiscountPerBox = New DevExpress.XtraEditors.TextEdit()
        Me.Price2Box = New DevExpress.XtraEditors.TextEdit()
        Me.Group1CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.WeightBox = New DevExpress.XtraEditors.CalcEdit()
        Me.SerialChk = New DevExpress.XtraEditors.CheckEdit()
        Me.Group2CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.BarcodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.OrderPointBox = New DevExpress.XtraEditors.TextEdit()
        Me.UnitRateBox = New DevExpress.XtraEditors.CalcEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.SecUnitBox = New DevExpress.XtraEditors.TextEdit()
        Me.VisitorPerBox = New DevExpress.XtraEditors.TextEdit()
        Me.TermBox = New DevExpress.XtraEditors.TextEdit()
        Me.TypeCMb = New DevExpress.XtraEditors.LookUpEdit()
        Me.CodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.FstUnitBox = New DevExpress.XtraEditors.TextEdit()
        Me.TaxUnitCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.NameBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FstUnitBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Price1BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MoreInformationTab = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.InformationTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.UnitRateBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SecUnitBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodeBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BarcodeBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OrderPointBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TypeCMbLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TermBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MaxBOXLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WeightBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DiscountPerBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.VisitorPerBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ExpireCHKLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NotReturnCHKLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MaliatArzeshAfzoodehBOXLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Feild1BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Feild3BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SerialChkLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AlarmBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AvarezBOXLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group3Lay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CategoryLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Feild2BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field4BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field5BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LocatedBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IdTaxGovLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TaxUnitLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SellerBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ColorAndSizeTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ColorGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SizeGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PriceTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Price2BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.Price3BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Price4BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Price5BoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserPriceBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UnderSalePriceCHBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DiscountCardCHBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PictureTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.PictureBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MSGAndroidLBLLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PicBrowserBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CleanImageBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AndroidServerCHKLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TechnicalTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TechnicalBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodsGridTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodsGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MoreBarcodeTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BarcodeGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WareHouseGridTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.WareHouseGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PromotionLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PromotionGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.VisitorLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.VisitorGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.Group1CMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group2CMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColPercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColMarjo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.IdTaxGovTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellerCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocatedTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5Txt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4Txt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeListLookUpEdit1TreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group3CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromotionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromotionView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasPromotionCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseLookUpCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarcodeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarcodeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorLookUpCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnderSalePriceCHBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AndroidServerCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiscountCardCHBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserPriceBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price5Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotReturnCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlarmBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatArzeshAfzoodehBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price4Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpireCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiscountPerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarcodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrderPointBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecUnitBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TermBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCMb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FstUnitBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxUnitCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FstUnitBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price1BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoreInformationTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitRateBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecUnitBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarcodeBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrderPointBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCMbLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TermBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxBOXLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiscountPerBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorPerBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExpireCHKLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotReturnCHKLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatArzeshAfzoodehBOXLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild1BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild3BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialChkLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlarmBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezBOXLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Feild2BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocatedBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdTaxGovLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxUnitLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellerBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorAndSizeTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price2BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price3BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price4BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Price5BoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserPriceBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnderSalePriceCHBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiscountCardCHBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSGAndroidLBLLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBrowserBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CleanImageBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AndroidServerCHKLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TechnicalTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TechnicalBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGridTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoreBarcodeTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarcodeGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseGridTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromotionLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromotionGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1CMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2CMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.IdTaxGovTXT)
        Me.MainLayout.Controls.Add(Me.SellerCmb)
        Me.MainLayout.Controls.Add(Me.LocatedTXT)
        Me.MainLayout.Controls.Add(Me.Field5Txt)
        Me.MainLayout.Controls.Add(Me.Field4Txt)
        Me.MainLayout.Controls.Add(Me.CategoryCMB)
        Me.MainLayout.Controls.Add(Me.Group3CMB)
        Me.MainLayout.Controls.Add(Me.PromotionGrid)
        Me.MainLayout.Controls.Add(Me.HasPromotionCHK)
        Me.MainLayout.Controls.Add(Me.Feild3Box)
        Me.MainLayout.Controls.Add(Me.Feild2Box)
        Me.MainLayout.Controls.Add(Me.Feild1Box)
        Me.MainLayout.Controls.Add(Me.WareHouseGrid)
        Me.MainLayout.Controls.Add(Me.StatusLbl)
        Me.MainLayout.Controls.Add(Me.BarcodeGrid)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.Label27)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        Me.MainLayout.Controls.Add(Me.CheckBox1)
        Me.MainLayout.Controls.Add(Me.GoodsGrid)
        Me.MainLayout.Controls.Add(Me.VisitorGrid)
        Me.MainLayout.Controls.Add(Me.TechnicalBox)
        Me.MainLayout.Controls.Add(Me.Label25)
        Me.MainLayout.Controls.Add(Me.MSGAndroidLBL)
        Me.MainLayout.Controls.Add(Me.CleanImageBTN)
        Me.MainLayout.Controls.Add(Me.UnderSalePriceCHBox)
        Me.MainLayout.Controls.Add(Me.PicBrowserBtn)
        Me.MainLayout.Controls.Add(Me.AndroidServerCHK)
        Me.MainLayout.Controls.Add(Me.SizeGrid)
        Me.MainLayout.Controls.Add(Me.DiscountCardCHBox)
        Me.MainLayout.Controls.Add(Me.PictureBox1)
        Me.MainLayout.Controls.Add(Me.Price3Box)
        Me.MainLayout.Controls.Add(Me.ColorGrid)
        Me.MainLayout.Controls.Add(Me.UserPriceBox)
        Me.MainLayout.Controls.Add(Me.Price5Box)
        Me.MainLayout.Controls.Add(Me.AvarezBOX)
        Me.MainLayout.Controls.Add(Me.NotReturnCHK)
        Me.MainLayout.Controls.Add(Me.MaxBOX)
        Me.MainLayout.Controls.Add(Me.AlarmBox)
        Me.MainLayout.Controls.Add(Me.MaliatArzeshAfzoodehBOX)
        Me.MainLayout.Controls.Add(Me.Price4Box)
        Me.MainLayout.Controls.Add(Me.Price1Box)
        Me.MainLayout.Controls.Add(Me.ExpireCHK)
        Me.MainLayout.Controls.Add(Me.DiscountPerBox)
        Me.MainLayout.Controls.Add(Me.Price2Box)
        Me.MainLayout.Controls.Add(Me.Group1CMB)
        Me.MainLayout.Controls.Add(Me.WeightBox)
        Me.MainLayout.Controls.Add(Me.SerialChk)
        Me.MainLayout.Controls.Add(Me.Group2CMB)
        Me.MainLayout.Controls.Add(Me.BarcodeBox)
        Me.MainLayout.Controls.Add(Me.OrderPointBox)
        Me.MainLayout.Controls.Add(Me.UnitRateBox)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.SecUnitBox)
        Me.MainLayout.Controls.Add(Me.VisitorPerBox)
        Me.MainLayout.Controls.Add(Me.TermBox)
        Me.MainLayout.Controls.Add(Me.TypeCMb)
        Me.MainLayout.Controls.Add(Me.CodeBox)
        Me.MainLayout.Controls.Add(Me.NameBox)
        Me.MainLayout.Controls.Add(Me.FstUnitBox)
        Me.MainLayout.Controls.Add(Me.TaxUnitCmb)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(670, 231, 812, 500)
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'IdTaxGovTXT
        '
        resources.ApplyResources(Me.IdTaxGovTXT, "IdTaxGovTXT")
        Me.IdTaxGovTXT.Name = "IdTaxGovTXT"
        Me.IdTaxGovTXT.StyleController = Me.MainLayout
        '
        'SellerCmb
        '
        resources.ApplyResources(Me.SellerCmb, "SellerCmb")
        Me.SellerCmb.Name = "SellerCmb"
        Me.SellerCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SellerCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SellerCmb.Properties.PopupView = Me.GridView6
        Me.SellerCmb.StyleController = Me.MainLayout
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'LocatedTXT
        '
        resources.ApplyResources(Me.LocatedTXT, "LocatedTXT")
        Me.LocatedTXT.Name = "LocatedTXT"
        Me.LocatedTXT.StyleController = Me.MainLayout
        '
        'Field5Txt
        '
        resources.ApplyResources(Me.Field5Txt, "Field5Txt")
        Me.Field5Txt.Name = "Field5Txt"
        Me.Field5Txt.StyleController = Me.MainLayout
        '
        'Field4Txt
        '
        resources.ApplyResources(Me.Field4Txt, "Field4Txt")
        Me.Field4Txt.Name = "Field4Txt"
        Me.Field4Txt.StyleController = Me.MainLayout
        '
        'CategoryCMB
        '
        resources.ApplyResources(Me.CategoryCMB, "CategoryCMB")
        Me.CategoryCMB.Name = "CategoryCMB"
        Me.CategoryCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CategoryCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CategoryCMB.Properties.DisplayMember = "Title"
        Me.CategoryCMB.Properties.TreeList = Me.TreeListLookUpEdit1TreeList
        Me.CategoryCMB.Properties.ValueMember = "ID"
        Me.CategoryCMB.StyleController = Me.MainLayout
        '
        'TreeListLookUpEdit1TreeList
        '
        Me.TreeListLookUpEdit1TreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1})
        resources.ApplyResources(Me.TreeListLookUpEdit1TreeList, "TreeListLookUpEdit1TreeList")
        Me.TreeListLookUpEdit1TreeList.Name = "TreeListLookUpEdit1TreeList"
        Me.TreeListLookUpEdit1TreeList.OptionsView.ShowIndentAsRowStyle = True
        Me.TreeListLookUpEdit1TreeList.ParentFieldName = "PID"
        '
        'TreeListColumn1
        '
        resources.ApplyResources(Me.TreeListColumn1, "TreeListColumn1")
        Me.TreeListColumn1.FieldName = "Title"
        Me.TreeListColumn1.Name = "TreeListColumn1"
        '
        'Group3CMB
        '
        Me.Group3CMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.Group3CMB, "Group3CMB")
        Me.Group3CMB.Name = "Group3CMB"
        Me.Group3CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group3CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group3CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Group3CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group3CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Group3CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Group3CMB.Properties.NullText = resources.GetString("Group3CMB.Properties.NullText")
        Me.Group3CMB.StyleController = Me.MainLayout
        '
        'PromotionGrid
        '
        Me.PromotionGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("PromotionGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.PromotionGrid, "PromotionGrid")
        Me.PromotionGrid.MainView = Me.PromotionView
        Me.PromotionGrid.Name = "PromotionGrid"
        Me.PromotionGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit2, Me.RepositoryItemTextEdit15, Me.RepositoryItemTextEdit16, Me.RepositoryItemTextEdit17, Me.RepositoryItemTextEdit18, Me.RepositoryItemGridLookUpEdit2, Me.RepositoryItemTextEdit19, Me.RepositoryItemCheckEdit1})
        Me.PromotionGrid.TabStop = False
        Me.PromotionGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PromotionView})
        '
        'PromotionView
        '
        Me.PromotionView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn10, Me.GridColumn12, Me.GridColumn13})
        Me.PromotionView.DetailHeight = 431
        Me.PromotionView.GridControl = Me.PromotionGrid
        Me.PromotionView.Name = "PromotionView"
        Me.PromotionView.OptionsCustomization.AllowFilter = False
        Me.PromotionView.OptionsCustomization.AllowSort = False
        Me.PromotionView.OptionsMenu.EnableColumnMenu = False
        Me.PromotionView.OptionsMenu.EnableFooterMenu = False
        Me.PromotionView.OptionsMenu.EnableGroupPanelMenu = False
        Me.PromotionView.OptionsNavigation.AutoFocusNewRow = True
        Me.PromotionView.OptionsNavigation.EnterMoveNextColumn = True
        Me.PromotionView.OptionsNavigation.UseTabKey = False
        Me.PromotionView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.PromotionView.OptionsView.ShowDetailButtons = False
        Me.PromotionView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn8, "GridColumn8")
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemGridLookUpEdit2
        Me.GridColumn8.FieldName = "Title"
        Me.GridColumn8.MinWidth = 26
        Me.GridColumn8.Name = "GridColumn8"
        '
        'RepositoryItemGridLookUpEdit2
        '
        resources.ApplyResources(Me.RepositoryItemGridLookUpEdit2, "RepositoryItemGridLookUpEdit2")
        Me.RepositoryItemGridLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemGridLookUpEdit2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemGridLookUpEdit2.Name = "RepositoryItemGridLookUpEdit2"
        Me.RepositoryItemGridLookUpEdit2.PopupView = Me.GridView5
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn10, "GridColumn10")
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemTextEdit16
        Me.GridColumn10.DisplayFormat.FormatString = "f"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn10.FieldName = "BuyQuantity"
        Me.GridColumn10.MinWidth = 26
        Me.GridColumn10.Name = "GridColumn10"
        '
        'RepositoryItemTextEdit16
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit16, "RepositoryItemTextEdit16")
        Me.RepositoryItemTextEdit16.DisplayFormat.FormatString = "f2"
        Me.RepositoryItemTextEdit16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit16.EditFormat.FormatString = "f"
        Me.RepositoryItemTextEdit16.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit16.Mask.EditMask = resources.GetString("RepositoryItemTextEdit16.Mask.EditMask")
        Me.RepositoryItemTextEdit16.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit16.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit16.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit16.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit16.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit16.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit16.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit16.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit16.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit16.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit16.Name = "RepositoryItemTextEdit16"
        '
        'GridColumn12
        '
        Me.GridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn12, "GridColumn12")
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemTextEdit19
        Me.GridColumn12.FieldName = "PromotionQuantity"
        Me.GridColumn12.MinWidth = 29
        Me.GridColumn12.Name = "GridColumn12"
        '
        'RepositoryItemTextEdit19
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit19, "RepositoryItemTextEdit19")
        Me.RepositoryItemTextEdit19.DisplayFormat.FormatString = "f2"
        Me.RepositoryItemTextEdit19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit19.Mask.EditMask = resources.GetString("RepositoryItemTextEdit19.Mask.EditMask")
        Me.RepositoryItemTextEdit19.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit19.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit19.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit19.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit19.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit19.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit19.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit19.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit19.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit19.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit19.Name = "RepositoryItemTextEdit19"
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn13, "GridColumn13")
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn13.FieldName = "IsLoop"
        Me.GridColumn13.MinWidth = 29
        Me.GridColumn13.Name = "GridColumn13"
        '
        'RepositoryItemCheckEdit1
        '
        resources.ApplyResources(Me.RepositoryItemCheckEdit1, "RepositoryItemCheckEdit1")
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemLookUpEdit2
        '
        resources.ApplyResources(Me.RepositoryItemLookUpEdit2, "RepositoryItemLookUpEdit2")
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemLookUpEdit2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        '
        'RepositoryItemTextEdit15
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit15, "RepositoryItemTextEdit15")
        Me.RepositoryItemTextEdit15.Mask.EditMask = resources.GetString("RepositoryItemTextEdit15.Mask.EditMask")
        Me.RepositoryItemTextEdit15.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit15.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit15.Name = "RepositoryItemTextEdit15"
        '
        'RepositoryItemTextEdit17
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit17, "RepositoryItemTextEdit17")
        Me.RepositoryItemTextEdit17.Mask.EditMask = resources.GetString("RepositoryItemTextEdit17.Mask.EditMask")
        Me.RepositoryItemTextEdit17.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit17.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit17.Name = "RepositoryItemTextEdit17"
        '
        'RepositoryItemTextEdit18
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit18, "RepositoryItemTextEdit18")
        Me.RepositoryItemTextEdit18.Mask.EditMask = resources.GetString("RepositoryItemTextEdit18.Mask.EditMask")
        Me.RepositoryItemTextEdit18.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit18.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit18.Name = "RepositoryItemTextEdit18"
        '
        'HasPromotionCHK
        '
        resources.ApplyResources(Me.HasPromotionCHK, "HasPromotionCHK")
        Me.HasPromotionCHK.Name = "HasPromotionCHK"
        Me.HasPromotionCHK.Properties.Caption = resources.GetString("HasPromotionCHK.Properties.Caption")
        Me.HasPromotionCHK.StyleController = Me.MainLayout
        '
        'Feild3Box
        '
        resources.ApplyResources(Me.Feild3Box, "Feild3Box")
        Me.Feild3Box.Name = "Feild3Box"
        Me.Feild3Box.StyleController = Me.MainLayout
        '
        'Feild2Box
        '
        resources.ApplyResources(Me.Feild2Box, "Feild2Box")
        Me.Feild2Box.Name = "Feild2Box"
        Me.Feild2Box.StyleController = Me.MainLayout
        '
        'Feild1Box
        '
        resources.ApplyResources(Me.Feild1Box, "Feild1Box")
        Me.Feild1Box.Name = "Feild1Box"
        Me.Feild1Box.StyleController = Me.MainLayout
        '
        'WareHouseGrid
        '
        Me.WareHouseGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("WareHouseGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.WareHouseGrid, "WareHouseGrid")
        Me.WareHouseGrid.MainView = Me.WareHouseView
        Me.WareHouseGrid.Name = "WareHouseGrid"
        Me.WareHouseGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.WareHouseLookUpCMB, Me.RepositoryItemTextEdit11, Me.RepositoryItemTextEdit12, Me.RepositoryItemTextEdit13, Me.RepositoryItemTextEdit14})
        Me.WareHouseGrid.TabStop = False
        Me.WareHouseGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.WareHouseView})
        '
        'WareHouseView
        '
        Me.WareHouseView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn9, Me.GridColumn11})
        Me.WareHouseView.DetailHeight = 431
        Me.WareHouseView.GridControl = Me.WareHouseGrid
        Me.WareHouseView.Name = "WareHouseView"
        Me.WareHouseView.OptionsCustomization.AllowFilter = False
        Me.WareHouseView.OptionsCustomization.AllowSort = False
        Me.WareHouseView.OptionsMenu.EnableColumnMenu = False
        Me.WareHouseView.OptionsMenu.EnableFooterMenu = False
        Me.WareHouseView.OptionsMenu.EnableGroupPanelMenu = False
        Me.WareHouseView.OptionsNavigation.AutoFocusNewRow = True
        Me.WareHouseView.OptionsNavigation.EnterMoveNextColumn = True
        Me.WareHouseView.OptionsNavigation.UseTabKey = False
        Me.WareHouseView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.WareHouseView.OptionsView.ShowDetailButtons = False
        Me.WareHouseView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn7, "GridColumn7")
        Me.GridColumn7.ColumnEdit = Me.WareHouseLookUpCMB
        Me.GridColumn7.FieldName = "Title"
        Me.GridColumn7.MinWidth = 26
        Me.GridColumn7.Name = "GridColumn7"
        '
        'WareHouseLookUpCMB
        '
        resources.ApplyResources(Me.WareHouseLookUpCMB, "WareHouseLookUpCMB")
        Me.WareHouseLookUpCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WareHouseLookUpCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WareHouseLookUpCMB.Name = "WareHouseLookUpCMB"
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn9, "GridColumn9")
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEdit12
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "OrderPoint"
        Me.GridColumn9.MinWidth = 26
        Me.GridColumn9.Name = "GridColumn9"
        '
        'RepositoryItemTextEdit12
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit12, "RepositoryItemTextEdit12")
        Me.RepositoryItemTextEdit12.Mask.EditMask = resources.GetString("RepositoryItemTextEdit12.Mask.EditMask")
        Me.RepositoryItemTextEdit12.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit12.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit12.Name = "RepositoryItemTextEdit12"
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn11, "GridColumn11")
        Me.GridColumn11.ColumnEdit = Me.RepositoryItemTextEdit14
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "MaxQTY"
        Me.GridColumn11.MinWidth = 26
        Me.GridColumn11.Name = "GridColumn11"
        '
        'RepositoryItemTextEdit14
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit14, "RepositoryItemTextEdit14")
        Me.RepositoryItemTextEdit14.Mask.EditMask = resources.GetString("RepositoryItemTextEdit14.Mask.EditMask")
        Me.RepositoryItemTextEdit14.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit14.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit14.Name = "RepositoryItemTextEdit14"
        '
        'RepositoryItemTextEdit11
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit11, "RepositoryItemTextEdit11")
        Me.RepositoryItemTextEdit11.Mask.EditMask = resources.GetString("RepositoryItemTextEdit11.Mask.EditMask")
        Me.RepositoryItemTextEdit11.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit11.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit11.Name = "RepositoryItemTextEdit11"
        '
        'RepositoryItemTextEdit13
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit13, "RepositoryItemTextEdit13")
        Me.RepositoryItemTextEdit13.Mask.EditMask = resources.GetString("RepositoryItemTextEdit13.Mask.EditMask")
        Me.RepositoryItemTextEdit13.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit13.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit13.Name = "RepositoryItemTextEdit13"
        '
        'StatusLbl
        '
        resources.ApplyResources(Me.StatusLbl, "StatusLbl")
        Me.StatusLbl.Appearance.BackColor = CType(resources.GetObject("StatusLbl.Appearance.BackColor"), System.Drawing.Color)
        Me.StatusLbl.Appearance.Font = CType(resources.GetObject("StatusLbl.Appearance.Font"), System.Drawing.Font)
        Me.StatusLbl.Appearance.ForeColor = CType(resources.GetObject("StatusLbl.Appearance.ForeColor"), System.Drawing.Color)
        Me.StatusLbl.Appearance.Options.UseBackColor = True
        Me.StatusLbl.Appearance.Options.UseFont = True
        Me.StatusLbl.Appearance.Options.UseForeColor = True
        Me.StatusLbl.Appearance.Options.UseTextOptions = True
        Me.StatusLbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatusLbl.Name = "StatusLbl"
        Me.StatusLbl.StyleController = Me.MainLayout
        '
        'BarcodeGrid
        '
        Me.BarcodeGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("BarcodeGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.BarcodeGrid, "BarcodeGrid")
        Me.BarcodeGrid.MainView = Me.BarcodeView
        Me.BarcodeGrid.Name = "BarcodeGrid"
        Me.BarcodeGrid.TabStop = False
        Me.BarcodeGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BarcodeView})
        '
        'BarcodeView
        '
        Me.BarcodeView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4})
        Me.BarcodeView.DetailHeight = 431
        Me.BarcodeView.GridControl = Me.BarcodeGrid
        Me.BarcodeView.Name = "BarcodeView"
        Me.BarcodeView.OptionsCustomization.AllowFilter = False
        Me.BarcodeView.OptionsCustomization.AllowSort = False
        Me.BarcodeView.OptionsMenu.EnableColumnMenu = False
        Me.BarcodeView.OptionsMenu.EnableFooterMenu = False
        Me.BarcodeView.OptionsMenu.EnableGroupPanelMenu = False
        Me.BarcodeView.OptionsNavigation.EnterMoveNextColumn = True
        Me.BarcodeView.OptionsNavigation.UseTabKey = False
        Me.BarcodeView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.BarcodeView.OptionsView.ShowDetailButtons = False
        Me.BarcodeView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.FieldName = "Title"
        Me.GridColumn4.MinWidth = 26
        Me.GridColumn4.Name = "GridColumn4"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.MainLayout
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Properties.Caption = resources.GetString("CheckBox1.Properties.Caption")
        Me.CheckBox1.StyleController = Me.MainLayout
        '
        'GoodsGrid
        '
        Me.GoodsGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("GoodsGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.GoodsGrid, "GoodsGrid")
        Me.GoodsGrid.MainView = Me.GridView4
        Me.GoodsGrid.Name = "GoodsGrid"
        Me.GoodsGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit3, Me.RepositoryItemTextEdit7, Me.RepositoryItemTextEdit8, Me.RepositoryItemTextEdit9, Me.RepositoryItemTextEdit10, Me.RepositoryItemGridLookUpEdit1})
        Me.GoodsGrid.TabStop = False
        Me.GoodsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn5})
        Me.GridView4.DetailHeight = 431
        Me.GridView4.GridControl = Me.GoodsGrid
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowSort = False
        Me.GridView4.OptionsMenu.EnableColumnMenu = False
        Me.GridView4.OptionsMenu.EnableFooterMenu = False
        Me.GridView4.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView4.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView4.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView4.OptionsNavigation.UseTabKey = False
        Me.GridView4.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView4.OptionsView.ShowDetailButtons = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemGridLookUpEdit1
        Me.GridColumn3.FieldName = "Title"
        Me.GridColumn3.MinWidth = 26
        Me.GridColumn3.Name = "GridColumn3"
        '
        'RepositoryItemGridLookUpEdit1
        '
        resources.ApplyResources(Me.RepositoryItemGridLookUpEdit1, "RepositoryItemGridLookUpEdit1")
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemGridLookUpEdit1.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.PopupView = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemTextEdit8
        Me.GridColumn5.DisplayFormat.FormatString = "f"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "QTY"
        Me.GridColumn5.MinWidth = 26
        Me.GridColumn5.Name = "GridColumn5"
        '
        'RepositoryItemTextEdit8
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit8, "RepositoryItemTextEdit8")
        Me.RepositoryItemTextEdit8.DisplayFormat.FormatString = "f"
        Me.RepositoryItemTextEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemTextEdit8.EditFormat.FormatString = "f"
        Me.RepositoryItemTextEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit8.Mask.EditMask = resources.GetString("RepositoryItemTextEdit8.Mask.EditMask")
        Me.RepositoryItemTextEdit8.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit8.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit8.Name = "RepositoryItemTextEdit8"
        '
        'RepositoryItemLookUpEdit3
        '
        resources.ApplyResources(Me.RepositoryItemLookUpEdit3, "RepositoryItemLookUpEdit3")
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemLookUpEdit3.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        '
        'RepositoryItemTextEdit7
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit7, "RepositoryItemTextEdit7")
        Me.RepositoryItemTextEdit7.Mask.EditMask = resources.GetString("RepositoryItemTextEdit7.Mask.EditMask")
        Me.RepositoryItemTextEdit7.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit7.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit7.Name = "RepositoryItemTextEdit7"
        '
        'RepositoryItemTextEdit9
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit9, "RepositoryItemTextEdit9")
        Me.RepositoryItemTextEdit9.Mask.EditMask = resources.GetString("RepositoryItemTextEdit9.Mask.EditMask")
        Me.RepositoryItemTextEdit9.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit9.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit9.Name = "RepositoryItemTextEdit9"
        '
        'RepositoryItemTextEdit10
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit10, "RepositoryItemTextEdit10")
        Me.RepositoryItemTextEdit10.Mask.EditMask = resources.GetString("RepositoryItemTextEdit10.Mask.EditMask")
        Me.RepositoryItemTextEdit10.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit10.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit10.Name = "RepositoryItemTextEdit10"
        '
        'VisitorGrid
        '
        Me.VisitorGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("VisitorGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.VisitorGrid, "VisitorGrid")
        Me.VisitorGrid.MainView = Me.GridView3
        Me.VisitorGrid.Name = "VisitorGrid"
        Me.VisitorGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.VisitorLookUpCMB, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6})
        Me.VisitorGrid.TabStop = False
        Me.VisitorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColVisitorCMB, Me.ColSalePer, Me.ColSaleFee, Me.ColMarjoPer, Me.ColMarjoFee})
        Me.GridView3.DetailHeight = 431
        Me.GridView3.GridControl = Me.VisitorGrid
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowSort = False
        Me.GridView3.OptionsMenu.EnableColumnMenu = False
        Me.GridView3.OptionsMenu.EnableFooterMenu = False
        Me.GridView3.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView3.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView3.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView3.OptionsNavigation.UseTabKey = False
        Me.GridView3.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView3.OptionsView.ShowDetailButtons = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'ColVisitorCMB
        '
        Me.ColVisitorCMB.AppearanceCell.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColVisitorCMB.AppearanceHeader.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColVisitorCMB, "ColVisitorCMB")
        Me.ColVisitorCMB.ColumnEdit = Me.VisitorLookUpCMB
        Me.ColVisitorCMB.FieldName = "Title"
        Me.ColVisitorCMB.MinWidth = 26
        Me.ColVisitorCMB.Name = "ColVisitorCMB"
        '
        'VisitorLookUpCMB
        '
        resources.ApplyResources(Me.VisitorLookUpCMB, "VisitorLookUpCMB")
        Me.VisitorLookUpCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorLookUpCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorLookUpCMB.Name = "VisitorLookUpCMB"
        '
        'ColSalePer
        '
        Me.ColSalePer.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSalePer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSalePer, "ColSalePer")
        Me.ColSalePer.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.ColSalePer.FieldName = "SalePer"
        Me.ColSalePer.MinWidth = 26
        Me.ColSalePer.Name = "ColSalePer"
        '
        'RepositoryItemTextEdit3
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit3, "RepositoryItemTextEdit3")
        Me.RepositoryItemTextEdit3.Mask.EditMask = resources.GetString("RepositoryItemTextEdit3.Mask.EditMask")
        Me.RepositoryItemTextEdit3.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'ColSaleFee
        '
        Me.ColSaleFee.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSaleFee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSaleFee, "ColSaleFee")
        Me.ColSaleFee.ColumnEdit = Me.RepositoryItemTextEdit4
        Me.ColSaleFee.DisplayFormat.FormatString = "c"
        Me.ColSaleFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColSaleFee.FieldName = "SaleFee"
        Me.ColSaleFee.MinWidth = 26
        Me.ColSaleFee.Name = "ColSaleFee"
        '
        'RepositoryItemTextEdit4
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit4, "RepositoryItemTextEdit4")
        Me.RepositoryItemTextEdit4.Mask.EditMask = resources.GetString("RepositoryItemTextEdit4.Mask.EditMask")
        Me.RepositoryItemTextEdit4.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'ColMarjoPer
        '
        Me.ColMarjoPer.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMarjoPer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColMarjoPer, "ColMarjoPer")
        Me.ColMarjoPer.ColumnEdit = Me.RepositoryItemTextEdit5
        Me.ColMarjoPer.FieldName = "MarjoPer"
        Me.ColMarjoPer.MinWidth = 26
        Me.ColMarjoPer.Name = "ColMarjoPer"
        '
        'RepositoryItemTextEdit5
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit5, "RepositoryItemTextEdit5")
        Me.RepositoryItemTextEdit5.Mask.EditMask = resources.GetString("RepositoryItemTextEdit5.Mask.EditMask")
        Me.RepositoryItemTextEdit5.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'ColMarjoFee
        '
        Me.ColMarjoFee.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMarjoFee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColMarjoFee, "ColMarjoFee")
        Me.ColMarjoFee.ColumnEdit = Me.RepositoryItemTextEdit6
        Me.ColMarjoFee.DisplayFormat.FormatString = "c"
        Me.ColMarjoFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColMarjoFee.FieldName = "MarjoFee"
        Me.ColMarjoFee.MinWidth = 26
        Me.ColMarjoFee.Name = "ColMarjoFee"
        '
        'RepositoryItemTextEdit6
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit6, "RepositoryItemTextEdit6")
        Me.RepositoryItemTextEdit6.Mask.EditMask = resources.GetString("RepositoryItemTextEdit6.Mask.EditMask")
        Me.RepositoryItemTextEdit6.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'TechnicalBox
        '
        Me.TechnicalBox.BackColor = System.Drawing.Color.White
        Me.TechnicalBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TechnicalBox, "TechnicalBox")
        Me.TechnicalBox.Name = "TechnicalBox"
        '
        'Label25
        '
        Me.Label25.AllowDrop = True
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'MSGAndroidLBL
        '
        Me.MSGAndroidLBL.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.MSGAndroidLBL, "MSGAndroidLBL")
        Me.MSGAndroidLBL.Name = "MSGAndroidLBL"
        '
        'CleanImageBTN
        '
        resources.ApplyResources(Me.CleanImageBTN, "CleanImageBTN")
        Me.CleanImageBTN.Name = "CleanImageBTN"
        Me.CleanImageBTN.StyleController = Me.MainLayout
        '
        'UnderSalePriceCHBox
        '
        resources.ApplyResources(Me.UnderSalePriceCHBox, "UnderSalePriceCHBox")
        Me.UnderSalePriceCHBox.Name = "UnderSalePriceCHBox"
        Me.UnderSalePriceCHBox.Properties.Caption = resources.GetString("UnderSalePriceCHBox.Properties.Caption")
        Me.UnderSalePriceCHBox.StyleController = Me.MainLayout
        '
        'PicBrowserBtn
        '
        resources.ApplyResources(Me.PicBrowserBtn, "PicBrowserBtn")
        Me.PicBrowserBtn.Name = "PicBrowserBtn"
        Me.PicBrowserBtn.StyleController = Me.MainLayout
        '
        'AndroidServerCHK
        '
        resources.ApplyResources(Me.AndroidServerCHK, "AndroidServerCHK")
        Me.AndroidServerCHK.Name = "AndroidServerCHK"
        Me.AndroidServerCHK.Properties.Caption = resources.GetString("AndroidServerCHK.Properties.Caption")
        Me.AndroidServerCHK.StyleController = Me.MainLayout
        '
        'SizeGrid
        '
        Me.SizeGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("SizeGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.SizeGrid, "SizeGrid")
        Me.SizeGrid.MainView = Me.GridView2
        Me.SizeGrid.Name = "SizeGrid"
        Me.SizeGrid.TabStop = False
        Me.SizeGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn6})
        Me.GridView2.DetailHeight = 431
        Me.GridView2.GridControl = Me.SizeGrid
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsMenu.EnableColumnMenu = False
        Me.GridView2.OptionsMenu.EnableFooterMenu = False
        Me.GridView2.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView2.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView2.OptionsNavigation.UseTabKey = False
        Me.GridView2.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView2.OptionsView.ShowDetailButtons = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn2, "GridColumn2")
        Me.GridColumn2.FieldName = "Title"
        Me.GridColumn2.MinWidth = 26
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.FieldName = "Title"
        Me.GridColumn6.MinWidth = 26
        Me.GridColumn6.Name = "GridColumn6"
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        '
        'DiscountCardCHBox
        '
        resources.ApplyResources(Me.DiscountCardCHBox, "DiscountCardCHBox")
        Me.DiscountCardCHBox.Name = "DiscountCardCHBox"
        Me.DiscountCardCHBox.Properties.Caption = resources.GetString("DiscountCardCHBox.Properties.Caption")
        Me.DiscountCardCHBox.StyleController = Me.MainLayout
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Price3Box
        '
        resources.ApplyResources(Me.Price3Box, "Price3Box")
        Me.Price3Box.EnterMoveNextControl = True
        Me.Price3Box.Name = "Price3Box"
        Me.Price3Box.Properties.Mask.EditMask = resources.GetString("Price3Box.Properties.Mask.EditMask")
        Me.Price3Box.Properties.Mask.MaskType = CType(resources.GetObject("Price3Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Price3Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Price3Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Price3Box.StyleController = Me.MainLayout
        '
        'ColorGrid
        '
        Me.ColorGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("ColorGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.ColorGrid, "ColorGrid")
        Me.ColorGrid.MainView = Me.GridView1
        Me.ColorGrid.Name = "ColorGrid"
        Me.ColorGrid.TabStop = False
        Me.ColorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.GridView1.DetailHeight = 431
        Me.GridView1.GridControl = Me.ColorGrid
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsNavigation.UseTabKey = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Title"
        Me.GridColumn1.MinWidth = 26
        Me.GridColumn1.Name = "GridColumn1"
        '
        'UserPriceBox
        '
        resources.ApplyResources(Me.UserPriceBox, "UserPriceBox")
        Me.UserPriceBox.EnterMoveNextControl = True
        Me.UserPriceBox.Name = "UserPriceBox"
        Me.UserPriceBox.Properties.Mask.EditMask = resources.GetString("UserPriceBox.Properties.Mask.EditMask")
        Me.UserPriceBox.Properties.Mask.MaskType = CType(resources.GetObject("UserPriceBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UserPriceBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UserPriceBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UserPriceBox.StyleController = Me.MainLayout
        '
        'Price5Box
        '
        resources.ApplyResources(Me.Price5Box, "Price5Box")
        Me.Price5Box.EnterMoveNextControl = True
        Me.Price5Box.Name = "Price5Box"
        Me.Price5Box.Properties.Mask.EditMask = resources.GetString("Price5Box.Properties.Mask.EditMask")
        Me.Price5Box.Properties.Mask.MaskType = CType(resources.GetObject("Price5Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Price5Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Price5Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Price5Box.StyleController = Me.MainLayout
        '
        'AvarezBOX
        '
        resources.ApplyResources(Me.AvarezBOX, "AvarezBOX")
        Me.AvarezBOX.EnterMoveNextControl = True
        Me.AvarezBOX.Name = "AvarezBOX"
        Me.AvarezBOX.Properties.Mask.EditMask = resources.GetString("AvarezBOX.Properties.Mask.EditMask")
        Me.AvarezBOX.Properties.Mask.MaskType = CType(resources.GetObject("AvarezBOX.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AvarezBOX.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AvarezBOX.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.AvarezBOX.StyleController = Me.MainLayout
        '
        'NotReturnCHK
        '
        resources.ApplyResources(Me.NotReturnCHK, "NotReturnCHK")
        Me.NotReturnCHK.Name = "NotReturnCHK"
        Me.NotReturnCHK.Properties.Appearance.ForeColor = CType(resources.GetObject("NotReturnCHK.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.NotReturnCHK.Properties.Appearance.Options.UseForeColor = True
        Me.NotReturnCHK.Properties.Caption = resources.GetString("NotReturnCHK.Properties.Caption")
        Me.NotReturnCHK.StyleController = Me.MainLayout
        '
        'MaxBOX
        '
        resources.ApplyResources(Me.MaxBOX, "MaxBOX")
        Me.MaxBOX.EnterMoveNextControl = True
        Me.MaxBOX.Name = "MaxBOX"
        Me.MaxBOX.StyleController = Me.MainLayout
        '
        'AlarmBox
        '
        resources.ApplyResources(Me.AlarmBox, "AlarmBox")
        Me.AlarmBox.Name = "AlarmBox"
        Me.AlarmBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.AlarmBox.Properties.Mask.EditMask = resources.GetString("AlarmBox.Properties.Mask.EditMask")
        Me.AlarmBox.Properties.MaxValue = New Decimal(New Integer() {360, 0, 0, 0})
        Me.AlarmBox.StyleController = Me.MainLayout
        '
        'MaliatArzeshAfzoodehBOX
        '
        resources.ApplyResources(Me.MaliatArzeshAfzoodehBOX, "MaliatArzeshAfzoodehBOX")
        Me.MaliatArzeshAfzoodehBOX.EnterMoveNextControl = True
        Me.MaliatArzeshAfzoodehBOX.Name = "MaliatArzeshAfzoodehBOX"
        Me.MaliatArzeshAfzoodehBOX.Properties.Mask.EditMask = resources.GetString("MaliatArzeshAfzoodehBOX.Properties.Mask.EditMask")
        Me.MaliatArzeshAfzoodehBOX.Properties.Mask.MaskType = CType(resources.GetObject("MaliatArzeshAfzoodehBOX.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.MaliatArzeshAfzoodehBOX.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("MaliatArzeshAfzoodehBOX.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.MaliatArzeshAfzoodehBOX.StyleController = Me.MainLayout
        '
        'Price4Box
        '
        resources.ApplyResources(Me.Price4Box, "Price4Box")
        Me.Price4Box.EnterMoveNextControl = True
        Me.Price4Box.Name = "Price4Box"
        Me.Price4Box.Properties.Mask.EditMask = resources.GetString("Price4Box.Properties.Mask.EditMask")
        Me.Price4Box.Properties.Mask.MaskType = CType(resources.GetObject("Price4Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Price4Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Price4Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Price4Box.StyleController = Me.MainLayout
        '
        'Price1Box
        '
        resources.ApplyResources(Me.Price1Box, "Price1Box")
        Me.Price1Box.EnterMoveNextControl = True
        Me.Price1Box.Name = "Price1Box"
        Me.Price1Box.Properties.Mask.EditMask = resources.GetString("Price1Box.Properties.Mask.EditMask")
        Me.Price1Box.Properties.Mask.MaskType = CType(resources.GetObject("Price1Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Price1Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Price1Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Price1Box.StyleController = Me.MainLayout
        '
        'ExpireCHK
        '
        resources.ApplyResources(Me.ExpireCHK, "ExpireCHK")
        Me.ExpireCHK.Name = "ExpireCHK"
        Me.ExpireCHK.Properties.Appearance.ForeColor = CType(resources.GetObject("ExpireCHK.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.ExpireCHK.Properties.Appearance.Options.UseForeColor = True
        Me.ExpireCHK.Properties.Caption = resources.GetString("ExpireCHK.Properties.Caption")
        Me.ExpireCHK.StyleController = Me.MainLayout
        '
        'DiscountPerBox
        '
        resources.ApplyResources(Me.DiscountPerBox, "DiscountPerBox")
        Me.DiscountPerBox.EnterMoveNextControl = True
        Me.DiscountPerBox.Name = "DiscountPerBox"
        Me.DiscountPerBox.Properties.Mask.EditMask = resources.GetString("DiscountPerBox.Properties.Mask.EditMask")
        Me.DiscountPerBox.Properties.Mask.MaskType = CType(resources.GetObject("DiscountPerBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DiscountPerBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DiscountPerBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DiscountPerBox.StyleController = Me.MainLayout
        '
        'Price2Box
        '
        resources.ApplyResources(Me.Price2Box, "Price2Box")
        Me.Price2Box.EnterMoveNextControl = True
        Me.Price2Box.Name = "Price2Box"
        Me.Price2Box.Properties.Mask.EditMask = resources.GetString("Price2Box.Properties.Mask.EditMask")
        Me.Price2Box.Properties.Mask.MaskType = CType(resources.GetObject("Price2Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Price2Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Price2Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Price2Box.StyleController = Me.MainLayout
        '
        'Group1CMB
        '
        Me.Group1CMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.Group1CMB, "Group1CMB")
        Me.Group1CMB.Name = "Group1CMB"
        Me.Group1CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group1CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Group1CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Group1CMB.Properties.NullText = resources.GetString("Group1CMB.Properties.NullText")
        Me.Group1CMB.StyleController = Me.MainLayout
        '
        'WeightBox
        '
        resources.ApplyResources(Me.WeightBox, "WeightBox")
        Me.WeightBox.EnterMoveNextControl = True
        Me.WeightBox.Name = "WeightBox"
        Me.WeightBox.Properties.Appearance.Options.UseTextOptions = True
        Me.WeightBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.WeightBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.WeightBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.WeightBox.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.WeightBox.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.WeightBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.WeightBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.WeightBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WeightBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WeightBox.Properties.Mask.EditMask = resources.GetString("WeightBox.Properties.Mask.EditMask")
        Me.WeightBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("WeightBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.WeightBox.StyleController = Me.MainLayout
        '
        'SerialChk
        '
        resources.ApplyResources(Me.SerialChk, "SerialChk")
        Me.SerialChk.Name = "SerialChk"
        Me.SerialChk.Properties.Appearance.ForeColor = CType(resources.GetObject("SerialChk.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.SerialChk.Properties.Appearance.Options.UseForeColor = True
        Me.SerialChk.Properties.Caption = resources.GetString("SerialChk.Properties.Caption")
        Me.SerialChk.StyleController = Me.MainLayout
        '
        'Group2CMB
        '
        Me.Group2CMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.Group2CMB, "Group2CMB")
        Me.Group2CMB.Name = "Group2CMB"
        Me.Group2CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group2CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group2CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Group2CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group2CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Group2CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Group2CMB.Properties.NullText = resources.GetString("Group2CMB.Properties.NullText")
        Me.Group2CMB.StyleController = Me.MainLayout
        '
        'BarcodeBox
        '
        resources.ApplyResources(Me.BarcodeBox, "BarcodeBox")
        Me.BarcodeBox.EnterMoveNextControl = True
        Me.BarcodeBox.Name = "BarcodeBox"
        Me.BarcodeBox.StyleController = Me.MainLayout
        '
        'OrderPointBox
        '
        resources.ApplyResources(Me.OrderPointBox, "OrderPointBox")
        Me.OrderPointBox.EnterMoveNextControl = True
        Me.OrderPointBox.Name = "OrderPointBox"
        Me.OrderPointBox.StyleController = Me.MainLayout
        '
        'UnitRateBox
        '
        resources.ApplyResources(Me.UnitRateBox, "UnitRateBox")
        Me.UnitRateBox.EnterMoveNextControl = True
        Me.UnitRateBox.Name = "UnitRateBox"
        Me.UnitRateBox.Properties.Appearance.Options.UseTextOptions = True
        Me.UnitRateBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitRateBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.UnitRateBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitRateBox.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.UnitRateBox.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitRateBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.UnitRateBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitRateBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UnitRateBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UnitRateBox.Properties.Mask.EditMask = resources.GetString("UnitRateBox.Properties.Mask.EditMask")
        Me.UnitRateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UnitRateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UnitRateBox.StyleController = Me.MainLayout
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.StyleController = Me.MainLayout
        '
        'SecUnitBox
        '
        resources.ApplyResources(Me.SecUnitBox, "SecUnitBox")
        Me.SecUnitBox.EnterMoveNextControl = True
        Me.SecUnitBox.Name = "SecUnitBox"
        Me.SecUnitBox.StyleController = Me.MainLayout
        '
        'VisitorPerBox
        '
        resources.ApplyResources(Me.VisitorPerBox, "VisitorPerBox")
        Me.VisitorPerBox.EnterMoveNextControl = True
        Me.VisitorPerBox.Name = "VisitorPerBox"
        Me.VisitorPerBox.Properties.Mask.EditMask = resources.GetString("VisitorPerBox.Properties.Mask.EditMask")
        Me.VisitorPerBox.Properties.Mask.MaskType = CType(resources.GetObject("VisitorPerBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.VisitorPerBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("VisitorPerBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.VisitorPerBox.StyleController = Me.MainLayout
        '
        'TermBox
        '
        resources.ApplyResources(Me.TermBox, "TermBox")
        Me.TermBox.EnterMoveNextControl = True
        Me.TermBox.Name = "TermBox"
        Me.TermBox.StyleController = Me.MainLayout
        '
        'TypeCMb
        '
        resources.ApplyResources(Me.TypeCMb, "TypeCMb")
        Me.TypeCMb.EnterMoveNextControl = True
        Me.TypeCMb.Name = "TypeCMb"
        Me.TypeCMb.Properties.Appearance.Options.UseTextOptions = True
        Me.TypeCMb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TypeCMb.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.TypeCMb.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TypeCMb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("TypeCMb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.TypeCMb.Properties.NullText = resources.GetString("TypeCMb.Properties.NullText")
        Me.TypeCMb.StyleController = Me.MainLayout
        '
        'CodeBox
        '
        resources.ApplyResources(Me.CodeBox, "CodeBox")
        Me.CodeBox.EnterMoveNextControl = True
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.StyleController = Me.MainLayout
        '
        'NameBox
        '
        resources.ApplyResources(Me.NameBox, "NameBox")
        Me.NameBox.EnterMoveNextControl = True
        Me.NameBox.Name = "NameBox"
        Me.NameBox.StyleController = Me.MainLayout
        '
        'FstUnitBox
        '
        resources.ApplyResources(Me.FstUnitBox, "FstUnitBox")
        Me.FstUnitBox.EnterMoveNextControl = True
        Me.FstUnitBox.Name = "FstUnitBox"
        Me.FstUnitBox.StyleController = Me.MainLayout
        '
        'TaxUnitCmb
        '
        Me.TaxUnitCmb.EnterMoveNextControl = True
        resources.ApplyResources(Me.TaxUnitCmb, "TaxUnitCmb")
        Me.TaxUnitCmb.Name = "TaxUnitCmb"
        Me.TaxUnitCmb.Properties.Appearance.Options.UseTextOptions = True
        Me.TaxUnitCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxUnitCmb.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.TaxUnitCmb.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxUnitCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("TaxUnitCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.TaxUnitCmb.Properties.NullText = resources.GetString("TaxUnitCmb.Properties.NullText")
        Me.TaxUnitCmb.StyleController = Me.MainLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NameBoxLay, Me.FstUnitBoxLay, Me.Price1BoxLay, Me.MoreInformationTab, Me.LayoutControlItem5, Me.EmptySpaceItem3, Me.Group1CMBLay, Me.Group2CMBLay, Me.LayoutControlItem4, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(785, 725)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'NameBoxLay
        '
        Me.NameBoxLay.Control = Me.NameBox
        Me.NameBoxLay.Location = New System.Drawing.Point(0, 0)
        Me.NameBoxLay.Name = "NameBoxLay"
        Me.NameBoxLay.Size = New System.Drawing.Size(765, 26)
        resources.ApplyResources(Me.NameBoxLay, "NameBoxLay")
        Me.NameBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'FstUnitBoxLay
        '
        Me.FstUnitBoxLay.Control = Me.FstUnitBox
        Me.FstUnitBoxLay.Location = New System.Drawing.Point(0, 26)
        Me.FstUnitBoxLay.Name = "FstUnitBoxLay"
        Me.FstUnitBoxLay.Size = New System.Drawing.Size(241, 26)
        resources.ApplyResources(Me.FstUnitBoxLay, "FstUnitBoxLay")
        Me.FstUnitBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Price1BoxLay
        '
        Me.Price1BoxLay.Control = Me.Price1Box
        Me.Price1BoxLay.Location = New System.Drawing.Point(0, 52)
        Me.Price1BoxLay.Name = "Price1BoxLay"
        Me.Price1BoxLay.Size = New System.Drawing.Size(241, 26)
        resources.ApplyResources(Me.Price1BoxLay, "Price1BoxLay")
        Me.Price1BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'MoreInformationTab
        '
        resources.ApplyResources(Me.MoreInformationTab, "MoreInformationTab")
        Me.MoreInformationTab.Location = New System.Drawing.Point(0, 78)
        Me.MoreInformationTab.Name = "MoreInformationTab"
        Me.MoreInformationTab.SelectedTabPage = Me.PromotionLay
        Me.MoreInformationTab.SelectedTabPageIndex = 8
        Me.MoreInformationTab.Size = New System.Drawing.Size(765, 524)
        Me.MoreInformationTab.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InformationTab, Me.ColorAndSizeTab, Me.PriceTab, Me.PictureTab, Me.TechnicalTab, Me.GoodsGridTab, Me.MoreBarcodeTab, Me.WareHouseGridTab, Me.PromotionLay, Me.VisitorLay})
        '
        'InformationTab
        '
        Me.InformationTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UnitRateBoxLay, Me.SecUnitBoxLay, Me.CodeBoxLay, Me.BarcodeBoxLay, Me.OrderPointBoxLay, Me.TypeCMbLay, Me.TermBoxLay, Me.MaxBOXLay, Me.CommentBoxLay, Me.WeightBoxLay, Me.DiscountPerBoxLay, Me.VisitorPerBoxLay, Me.ExpireCHKLay, Me.NotReturnCHKLay, Me.MaliatArzeshAfzoodehBOXLay, Me.Feild1BoxLay, Me.Feild3BoxLay, Me.SerialChkLay, Me.AlarmBoxLay, Me.AvarezBOXLay, Me.Group3Lay, Me.CategoryLay, Me.Feild2BoxLay, Me.Field4BoxLay, Me.Field5BoxLay, Me.LocatedBoxLay, Me.IdTaxGovLay, Me.TaxUnitLay, Me.SellerBoxLay})
        Me.InformationTab.Location = New System.Drawing.Point(0, 0)
        Me.InformationTab.Name = "InformationTab"
        Me.InformationTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.InformationTab, "InformationTab")
        '
        'UnitRateBoxLay
        '
        Me.UnitRateBoxLay.Control = Me.UnitRateBox
        Me.UnitRateBoxLay.Location = New System.Drawing.Point(0, 0)
        Me.UnitRateBoxLay.Name = "UnitRateBoxLay"
        Me.UnitRateBoxLay.Size = New System.Drawing.Size(339, 26)
        resources.ApplyResources(Me.UnitRateBoxLay, "UnitRateBoxLay")
        Me.UnitRateBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'SecUnitBoxLay
        '
        Me.SecUnitBoxLay.Control = Me.SecUnitBox
        Me.SecUnitBoxLay.Location = New System.Drawing.Point(339, 0)
        Me.SecUnitBoxLay.Name = "SecUnitBoxLay"
        Me.SecUnitBoxLay.Size = New System.Drawing.Size(402, 26)
        resources.ApplyResources(Me.SecUnitBoxLay, "SecUnitBoxLay")
        Me.SecUnitBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'CodeBoxLay
        '
        Me.CodeBoxLay.Control = Me.CodeBox
        Me.CodeBoxLay.Location = New System.Drawing.Point(0, 26)
        Me.CodeBoxLay.Name = "CodeBoxLay"
        Me.CodeBoxLay.Size = New System.Drawing.Size(339, 26)
        resources.ApplyResources(Me.CodeBoxLay, "CodeBoxLay")
        Me.CodeBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'BarcodeBoxLay
        '
        Me.BarcodeBoxLay.Control = Me.BarcodeBox
        Me.BarcodeBoxLay.Location = New System.Drawing.Point(339, 26)
        Me.BarcodeBoxLay.Name = "BarcodeBoxLay"
        Me.BarcodeBoxLay.Size = New System.Drawing.Size(402, 26)
        resources.ApplyResources(Me.BarcodeBoxLay, "BarcodeBoxLay")
        Me.BarcodeBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'OrderPointBoxLay
        '
        Me.OrderPointBoxLay.Control = Me.OrderPointBox
        Me.OrderPointBoxLay.Location = New System.Drawing.Point(0, 52)
        Me.OrderPointBoxLay.Name = "OrderPointBoxLay"
        Me.OrderPointBoxLay.Size = New System.Drawing.Size(339, 26)
        resources.ApplyResources(Me.OrderPointBoxLay, "OrderPointBoxLay")
        Me.OrderPointBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'TypeCMbLay
        '
        Me.TypeCMbLay.Control = Me.TypeCMb
        Me.TypeCMbLay.Location = New System.Drawing.Point(339, 52)
        Me.TypeCMbLay.Name = "TypeCMbLay"
        Me.TypeCMbLay.Size = New System.Drawing.Size(402, 26)
        resources.ApplyResources(Me.TypeCMbLay, "TypeCMbLay")
        Me.TypeCMbLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'TermBoxLay
        '
        Me.TermBoxLay.Control = Me.TermBox
        Me.TermBoxLay.Location = New System.Drawing.Point(0, 78)
        Me.TermBoxLay.Name = "TermBoxLay"
        Me.TermBoxLay.Size = New System.Drawing.Size(339, 26)
        resources.ApplyResources(Me.TermBoxLay, "TermBoxLay")
        Me.TermBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'MaxBOXLay
        '
        Me.MaxBOXLay.Control = Me.MaxBOX
        Me.MaxBOXLay.Location = New System.Drawing.Point(339, 78)
        Me.MaxBOXLay.Name = "MaxBOXLay"
        Me.MaxBOXLay.Size = New System.Drawing.Size(402, 26)
        resources.ApplyResources(Me.MaxBOXLay, "MaxBOXLay")
        Me.MaxBOXLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'CommentBoxLay
        '
        Me.CommentBoxLay.Control = Me.CommentBox
        Me.CommentBoxLay.Location = New System.Drawing.Point(0, 104)
        Me.CommentBoxLay.Name = "CommentBoxLay"
        Me.CommentBoxLay.Size = New System.Drawing.Size(741, 26)
        resources.ApplyResources(Me.CommentBoxLay, "CommentBoxLay")
        Me.CommentBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'WeightBoxLay
        '
        Me.WeightBoxLay.Control = Me.WeightBox
        Me.WeightBoxLay.Location = New System.Drawing.Point(0, 130)
        Me.WeightBoxLay.Name = "WeightBoxLay"
        Me.WeightBoxLay.Size = New System.Drawing.Size(246, 26)
        resources.ApplyResources(Me.WeightBoxLay, "WeightBoxLay")
        Me.WeightBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'DiscountPerBoxLay
        '
        Me.DiscountPerBoxLay.Control = Me.DiscountPerBox
        Me.DiscountPerBoxLay.Location = New System.Drawing.Point(246, 130)
        Me.DiscountPerBoxLay.Name = "DiscountPerBoxLay"
        Me.DiscountPerBoxLay.Size = New System.Drawing.Size(245, 26)
        resources.ApplyResources(Me.DiscountPerBoxLay, "DiscountPerBoxLay")
        Me.DiscountPerBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'VisitorPerBoxLay
        '
        Me.VisitorPerBoxLay.Control = Me.VisitorPerBox
        Me.VisitorPerBoxLay.Location = New System.Drawing.Point(491, 130)
        Me.VisitorPerBoxLay.Name = "VisitorPerBoxLay"
        Me.VisitorPerBoxLay.Size = New System.Drawing.Size(250, 26)
        resources.ApplyResources(Me.VisitorPerBoxLay, "VisitorPerBoxLay")
        Me.VisitorPerBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'ExpireCHKLay
        '
        Me.ExpireCHKLay.Control = Me.ExpireCHK
        Me.ExpireCHKLay.Location = New System.Drawing.Point(243, 156)
        Me.ExpireCHKLay.Name = "ExpireCHKLay"
        Me.ExpireCHKLay.Size = New System.Drawing.Size(201, 26)
        Me.ExpireCHKLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ExpireCHKLay.TextVisible = False
        '
        'NotReturnCHKLay
        '
        Me.NotReturnCHKLay.Control = Me.NotReturnCHK
        Me.NotReturnCHKLay.Location = New System.Drawing.Point(0, 182)
        Me.NotReturnCHKLay.Name = "NotReturnCHKLay"
        Me.NotReturnCHKLay.Size = New System.Drawing.Size(741, 25)
        Me.NotReturnCHKLay.TextSize = New System.Drawing.Size(0, 0)
        Me.NotReturnCHKLay.TextVisible = False
        '
        'MaliatArzeshAfzoodehBOXLay
        '
        Me.MaliatArzeshAfzoodehBOXLay.Control = Me.MaliatArzeshAfzoodehBOX
        Me.MaliatArzeshAfzoodehBOXLay.Location = New System.Drawing.Point(0, 207)
        Me.MaliatArzeshAfzoodehBOXLay.Name = "MaliatArzeshAfzoodehBOXLay"
        Me.MaliatArzeshAfzoodehBOXLay.Size = New System.Drawing.Size(369, 26)
        resources.ApplyResources(Me.MaliatArzeshAfzoodehBOXLay, "MaliatArzeshAfzoodehBOXLay")
        Me.MaliatArzeshAfzoodehBOXLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Feild1BoxLay
        '
        Me.Feild1BoxLay.Control = Me.Feild1Box
        Me.Feild1BoxLay.Location = New System.Drawing.Point(369, 259)
        Me.Feild1BoxLay.Name = "Feild1BoxLay"
        Me.Feild1BoxLay.Size = New System.Drawing.Size(372, 26)
        resources.ApplyResources(Me.Feild1BoxLay, "Feild1BoxLay")
        Me.Feild1BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Feild3BoxLay
        '
        Me.Feild3BoxLay.Control = Me.Feild3Box
        Me.Feild3BoxLay.Location = New System.Drawing.Point(369, 285)
        Me.Feild3BoxLay.Name = "Feild3BoxLay"
        Me.Feild3BoxLay.Size = New System.Drawing.Size(372, 26)
        resources.ApplyResources(Me.Feild3BoxLay, "Feild3BoxLay")
        Me.Feild3BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'SerialChkLay
        '
        Me.SerialChkLay.Control = Me.SerialChk
        Me.SerialChkLay.Location = New System.Drawing.Point(0, 156)
        Me.SerialChkLay.Name = "SerialChkLay"
        Me.SerialChkLay.Size = New System.Drawing.Size(243, 26)
        Me.SerialChkLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SerialChkLay.TextVisible = False
        '
        'AlarmBoxLay
        '
        Me.AlarmBoxLay.Control = Me.AlarmBox
        Me.AlarmBoxLay.Location = New System.Drawing.Point(444, 156)
        Me.AlarmBoxLay.Name = "AlarmBoxLay"
        Me.AlarmBoxLay.Size = New System.Drawing.Size(297, 26)
        resources.ApplyResources(Me.AlarmBoxLay, "AlarmBoxLay")
        Me.AlarmBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'AvarezBOXLay
        '
        Me.AvarezBOXLay.Control = Me.AvarezBOX
        Me.AvarezBOXLay.Location = New System.Drawing.Point(369, 207)
        Me.AvarezBOXLay.Name = "AvarezBOXLay"
        Me.AvarezBOXLay.Size = New System.Drawing.Size(372, 26)
        resources.ApplyResources(Me.AvarezBOXLay, "AvarezBOXLay")
        Me.AvarezBOXLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Group3Lay
        '
        resources.ApplyResources(ButtonImageOptions1, "ButtonImageOptions1")
        Me.Group3Lay.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton(resources.GetString("Group3Lay.CustomHeaderButtons"), CType(resources.GetObject("Group3Lay.CustomHeaderButtons1"), Boolean), ButtonImageOptions1, CType(resources.GetObject("Group3Lay.CustomHeaderButtons2"), DevExpress.XtraBars.Docking2010.ButtonStyle), resources.GetString("Group3Lay.CustomHeaderButtons3"), CType(resources.GetObject("Group3Lay.CustomHeaderButtons4"), Integer), CType(resources.GetObject("Group3Lay.CustomHeaderButtons5"), Boolean), CType(resources.GetObject("Group3Lay.CustomHeaderButtons6"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("Group3Lay.CustomHeaderButtons7"), Boolean), CType(resources.GetObject("Group3Lay.CustomHeaderButtons8"), Boolean), CType(resources.GetObject("Group3Lay.CustomHeaderButtons9"), Boolean), resources.GetObject("Group3Lay.CustomHeaderButtons10"), CType(resources.GetObject("Group3Lay.CustomHeaderButtons11"), Integer))})
        Me.Group3Lay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.Group3Lay.Location = New System.Drawing.Point(0, 363)
        Me.Group3Lay.Name = "Group3Lay"
        Me.Group3Lay.Size = New System.Drawing.Size(369, 79)
        resources.ApplyResources(Me.Group3Lay, "Group3Lay")
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.Group3CMB
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(345, 31)
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'CategoryLay
        '
        resources.ApplyResources(ButtonImageOptions2, "ButtonImageOptions2")
        Me.CategoryLay.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton(resources.GetString("CategoryLay.CustomHeaderButtons"), CType(resources.GetObject("CategoryLay.CustomHeaderButtons1"), Boolean), ButtonImageOptions2, CType(resources.GetObject("CategoryLay.CustomHeaderButtons2"), DevExpress.XtraBars.Docking2010.ButtonStyle), resources.GetString("CategoryLay.CustomHeaderButtons3"), CType(resources.GetObject("CategoryLay.CustomHeaderButtons4"), Integer), CType(resources.GetObject("CategoryLay.CustomHeaderButtons5"), Boolean), CType(resources.GetObject("CategoryLay.CustomHeaderButtons6"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("CategoryLay.CustomHeaderButtons7"), Boolean), CType(resources.GetObject("CategoryLay.CustomHeaderButtons8"), Boolean), CType(resources.GetObject("CategoryLay.CustomHeaderButtons9"), Boolean), resources.GetObject("CategoryLay.CustomHeaderButtons10"), CType(resources.GetObject("CategoryLay.CustomHeaderButtons11"), Integer))})
        Me.CategoryLay.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.CategoryLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10})
        Me.CategoryLay.Location = New System.Drawing.Point(369, 363)
        Me.CategoryLay.Name = "CategoryLay"
        Me.CategoryLay.Size = New System.Drawing.Size(372, 79)
        resources.ApplyResources(Me.CategoryLay, "CategoryLay")
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.CategoryCMB
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(348, 31)
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'Feild2BoxLay
        '
        Me.Feild2BoxLay.Control = Me.Feild2Box
        Me.Feild2BoxLay.Location = New System.Drawing.Point(0, 259)
        Me.Feild2BoxLay.Name = "Feild2BoxLay"
        Me.Feild2BoxLay.Size = New System.Drawing.Size(369, 26)
        resources.ApplyResources(Me.Feild2BoxLay, "Feild2BoxLay")
        Me.Feild2BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Field4BoxLay
        '
        Me.Field4BoxLay.Control = Me.Field4Txt
        Me.Field4BoxLay.Location = New System.Drawing.Point(0, 285)
        Me.Field4BoxLay.Name = "Field4BoxLay"
        Me.Field4BoxLay.Size = New System.Drawing.Size(369, 26)
        resources.ApplyResources(Me.Field4BoxLay, "Field4BoxLay")
        Me.Field4BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Field5BoxLay
        '
        Me.Field5BoxLay.Control = Me.Field5Txt
        Me.Field5BoxLay.Location = New System.Drawing.Point(369, 311)
        Me.Field5BoxLay.Name = "Field5BoxLay"
        Me.Field5BoxLay.Size = New System.Drawing.Size(372, 26)
        resources.ApplyResources(Me.Field5BoxLay, "Field5BoxLay")
        Me.Field5BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'LocatedBoxLay
        '
        Me.LocatedBoxLay.Control = Me.LocatedTXT
        Me.LocatedBoxLay.Location = New System.Drawing.Point(0, 311)
        Me.LocatedBoxLay.Name = "LocatedBoxLay"
        Me.LocatedBoxLay.Size = New System.Drawing.Size(369, 26)
        resources.ApplyResources(Me.LocatedBoxLay, "LocatedBoxLay")
        Me.LocatedBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'IdTaxGovLay
        '
        Me.IdTaxGovLay.Control = Me.IdTaxGovTXT
        Me.IdTaxGovLay.Location = New System.Drawing.Point(370, 233)
        Me.IdTaxGovLay.Name = "IdTaxGovLay"
        Me.IdTaxGovLay.Size = New System.Drawing.Size(371, 26)
        resources.ApplyResources(Me.IdTaxGovLay, "IdTaxGovLay")
        Me.IdTaxGovLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'TaxUnitLay
        '
        Me.TaxUnitLay.Control = Me.TaxUnitCmb
        resources.ApplyResources(Me.TaxUnitLay, "TaxUnitLay")
        Me.TaxUnitLay.Location = New System.Drawing.Point(0, 233)
        Me.TaxUnitLay.Name = "TaxUnitLay"
        Me.TaxUnitLay.OptionsPrint.AppearanceItemCaption.Font = CType(resources.GetObject("resource.Font"), System.Drawing.Font)
        Me.TaxUnitLay.OptionsPrint.AppearanceItemCaption.Options.UseFont = True
        Me.TaxUnitLay.Size = New System.Drawing.Size(370, 26)
        Me.TaxUnitLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'SellerBoxLay
        '
        Me.SellerBoxLay.Control = Me.SellerCmb
        Me.SellerBoxLay.Location = New System.Drawing.Point(0, 337)
        Me.SellerBoxLay.Name = "SellerBoxLay"
        Me.SellerBoxLay.Size = New System.Drawing.Size(741, 26)
        resources.ApplyResources(Me.SellerBoxLay, "SellerBoxLay")
        Me.SellerBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'ColorAndSizeTab
        '
        Me.ColorAndSizeTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ColorGridLay, Me.SizeGridLay})
        Me.ColorAndSizeTab.Location = New System.Drawing.Point(0, 0)
        Me.ColorAndSizeTab.Name = "ColorAndSizeTab"
        Me.ColorAndSizeTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.ColorAndSizeTab, "ColorAndSizeTab")
        '
        'ColorGridLay
        '
        Me.ColorGridLay.Control = Me.ColorGrid
        Me.ColorGridLay.Location = New System.Drawing.Point(340, 0)
        Me.ColorGridLay.Name = "ColorGridLay"
        Me.ColorGridLay.Size = New System.Drawing.Size(401, 442)
        resources.ApplyResources(Me.ColorGridLay, "ColorGridLay")
        Me.ColorGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ColorGridLay.TextVisible = False
        '
        'SizeGridLay
        '
        Me.SizeGridLay.Control = Me.SizeGrid
        Me.SizeGridLay.Location = New System.Drawing.Point(0, 0)
        Me.SizeGridLay.Name = "SizeGridLay"
        Me.SizeGridLay.Size = New System.Drawing.Size(340, 442)
        Me.SizeGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SizeGridLay.TextVisible = False
        '
        'PriceTab
        '
        Me.PriceTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Price2BoxLay, Me.EmptySpaceItem2, Me.Price3BoxLay, Me.Price4BoxLay, Me.Price5BoxLay, Me.UserPriceBoxLay, Me.UnderSalePriceCHBoxLay, Me.DiscountCardCHBoxLay})
        Me.PriceTab.Location = New System.Drawing.Point(0, 0)
        Me.PriceTab.Name = "PriceTab"
        Me.PriceTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.PriceTab, "PriceTab")
        '
        'Price2BoxLay
        '
        Me.Price2BoxLay.Control = Me.Price2Box
        Me.Price2BoxLay.Location = New System.Drawing.Point(349, 0)
        Me.Price2BoxLay.Name = "Price2BoxLay"
        Me.Price2BoxLay.Size = New System.Drawing.Size(392, 26)
        resources.ApplyResources(Me.Price2BoxLay, "Price2BoxLay")
        Me.Price2BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 103)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(741, 339)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'Price3BoxLay
        '
        Me.Price3BoxLay.Control = Me.Price3Box
        Me.Price3BoxLay.Location = New System.Drawing.Point(0, 0)
        Me.Price3BoxLay.Name = "Price3BoxLay"
        Me.Price3BoxLay.Size = New System.Drawing.Size(349, 26)
        resources.ApplyResources(Me.Price3BoxLay, "Price3BoxLay")
        Me.Price3BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Price4BoxLay
        '
        Me.Price4BoxLay.Control = Me.Price4Box
        Me.Price4BoxLay.Location = New System.Drawing.Point(349, 26)
        Me.Price4BoxLay.Name = "Price4BoxLay"
        Me.Price4BoxLay.Size = New System.Drawing.Size(392, 26)
        resources.ApplyResources(Me.Price4BoxLay, "Price4BoxLay")
        Me.Price4BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Price5BoxLay
        '
        Me.Price5BoxLay.Control = Me.Price5Box
        Me.Price5BoxLay.Location = New System.Drawing.Point(0, 26)
        Me.Price5BoxLay.Name = "Price5BoxLay"
        Me.Price5BoxLay.Size = New System.Drawing.Size(349, 26)
        resources.ApplyResources(Me.Price5BoxLay, "Price5BoxLay")
        Me.Price5BoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'UserPriceBoxLay
        '
        Me.UserPriceBoxLay.Control = Me.UserPriceBox
        Me.UserPriceBoxLay.Location = New System.Drawing.Point(349, 52)
        Me.UserPriceBoxLay.Name = "UserPriceBoxLay"
        Me.UserPriceBoxLay.Size = New System.Drawing.Size(392, 26)
        resources.ApplyResources(Me.UserPriceBoxLay, "UserPriceBoxLay")
        Me.UserPriceBoxLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'UnderSalePriceCHBoxLay
        '
        Me.UnderSalePriceCHBoxLay.Control = Me.UnderSalePriceCHBox
        Me.UnderSalePriceCHBoxLay.Location = New System.Drawing.Point(0, 78)
        Me.UnderSalePriceCHBoxLay.Name = "UnderSalePriceCHBoxLay"
        Me.UnderSalePriceCHBoxLay.Size = New System.Drawing.Size(741, 25)
        resources.ApplyResources(Me.UnderSalePriceCHBoxLay, "UnderSalePriceCHBoxLay")
        Me.UnderSalePriceCHBoxLay.TextSize = New System.Drawing.Size(0, 0)
        Me.UnderSalePriceCHBoxLay.TextVisible = False
        '
        'DiscountCardCHBoxLay
        '
        Me.DiscountCardCHBoxLay.Control = Me.DiscountCardCHBox
        Me.DiscountCardCHBoxLay.Location = New System.Drawing.Point(0, 52)
        Me.DiscountCardCHBoxLay.Name = "DiscountCardCHBoxLay"
        Me.DiscountCardCHBoxLay.Size = New System.Drawing.Size(349, 26)
        resources.ApplyResources(Me.DiscountCardCHBoxLay, "DiscountCardCHBoxLay")
        Me.DiscountCardCHBoxLay.TextSize = New System.Drawing.Size(0, 0)
        Me.DiscountCardCHBoxLay.TextVisible = False
        '
        'PictureTab
        '
        Me.PictureTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.PictureBoxLay, Me.MSGAndroidLBLLay, Me.PicBrowserBtnLay, Me.CleanImageBTNLay, Me.LayoutControlItem6, Me.AndroidServerCHKLay})
        Me.PictureTab.Location = New System.Drawing.Point(0, 0)
        Me.PictureTab.Name = "PictureTab"
        Me.PictureTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.PictureTab, "PictureTab")
        '
        'PictureBoxLay
        '
        Me.PictureBoxLay.Control = Me.PictureBox1
        Me.PictureBoxLay.Location = New System.Drawing.Point(0, 29)
        Me.PictureBoxLay.Name = "PictureBoxLay"
        Me.PictureBoxLay.Size = New System.Drawing.Size(458, 413)
        Me.PictureBoxLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PictureBoxLay.TextVisible = False
        '
        'MSGAndroidLBLLay
        '
        Me.MSGAndroidLBLLay.Control = Me.MSGAndroidLBL
        Me.MSGAndroidLBLLay.Location = New System.Drawing.Point(0, 0)
        Me.MSGAndroidLBLLay.Name = "MSGAndroidLBLLay"
        Me.MSGAndroidLBLLay.Size = New System.Drawing.Size(339, 29)
        Me.MSGAndroidLBLLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MSGAndroidLBLLay.TextVisible = False
        '
        'PicBrowserBtnLay
        '
        Me.PicBrowserBtnLay.Control = Me.PicBrowserBtn
        Me.PicBrowserBtnLay.Location = New System.Drawing.Point(458, 60)
        Me.PicBrowserBtnLay.Name = "PicBrowserBtnLay"
        Me.PicBrowserBtnLay.Size = New System.Drawing.Size(283, 31)
        Me.PicBrowserBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PicBrowserBtnLay.TextVisible = False
        '
        'CleanImageBTNLay
        '
        Me.CleanImageBTNLay.Control = Me.CleanImageBTN
        Me.CleanImageBTNLay.Location = New System.Drawing.Point(458, 29)
        Me.CleanImageBTNLay.Name = "CleanImageBTNLay"
        Me.CleanImageBTNLay.Size = New System.Drawing.Size(283, 31)
        Me.CleanImageBTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CleanImageBTNLay.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.Label25
        Me.LayoutControlItem6.Location = New System.Drawing.Point(458, 91)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(283, 351)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'AndroidServerCHKLay
        '
        Me.AndroidServerCHKLay.Control = Me.AndroidServerCHK
        Me.AndroidServerCHKLay.Location = New System.Drawing.Point(339, 0)
        Me.AndroidServerCHKLay.Name = "AndroidServerCHKLay"
        Me.AndroidServerCHKLay.Size = New System.Drawing.Size(402, 29)
        Me.AndroidServerCHKLay.TextSize = New System.Drawing.Size(0, 0)
        Me.AndroidServerCHKLay.TextVisible = False
        '
        'TechnicalTab
        '
        Me.TechnicalTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TechnicalBoxLay, Me.LayoutControlItem1})
        Me.TechnicalTab.Location = New System.Drawing.Point(0, 0)
        Me.TechnicalTab.Name = "TechnicalTab"
        Me.TechnicalTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.TechnicalTab, "TechnicalTab")
        '
        'TechnicalBoxLay
        '
        Me.TechnicalBoxLay.Control = Me.TechnicalBox
        Me.TechnicalBoxLay.Location = New System.Drawing.Point(0, 0)
        Me.TechnicalBoxLay.Name = "TechnicalBoxLay"
        Me.TechnicalBoxLay.Size = New System.Drawing.Size(741, 417)
        resources.ApplyResources(Me.TechnicalBoxLay, "TechnicalBoxLay")
        Me.TechnicalBoxLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TechnicalBoxLay.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CheckBox1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 417)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(741, 25)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'GoodsGridTab
        '
        Me.GoodsGridTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodsGridLay, Me.LayoutControlItem2})
        Me.GoodsGridTab.Location = New System.Drawing.Point(0, 0)
        Me.GoodsGridTab.Name = "GoodsGridTab"
        Me.GoodsGridTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.GoodsGridTab, "GoodsGridTab")
        '
        'GoodsGridLay
        '
        Me.GoodsGridLay.Control = Me.GoodsGrid
        Me.GoodsGridLay.Location = New System.Drawing.Point(0, 0)
        Me.GoodsGridLay.Name = "GoodsGridLay"
        Me.GoodsGridLay.Size = New System.Drawing.Size(741, 408)
        Me.GoodsGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodsGridLay.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.Label27
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 408)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(741, 34)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'MoreBarcodeTab
        '
        Me.MoreBarcodeTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.BarcodeGridLay})
        Me.MoreBarcodeTab.Location = New System.Drawing.Point(0, 0)
        Me.MoreBarcodeTab.Name = "MoreBarcodeTab"
        Me.MoreBarcodeTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.MoreBarcodeTab, "MoreBarcodeTab")
        '
        'BarcodeGridLay
        '
        Me.BarcodeGridLay.Control = Me.BarcodeGrid
        Me.BarcodeGridLay.Location = New System.Drawing.Point(0, 0)
        Me.BarcodeGridLay.Name = "BarcodeGridLay"
        Me.BarcodeGridLay.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.BarcodeGridLay, "BarcodeGridLay")
        Me.BarcodeGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.BarcodeGridLay.TextVisible = False
        '
        'WareHouseGridTab
        '
        Me.WareHouseGridTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.WareHouseGridLay})
        Me.WareHouseGridTab.Location = New System.Drawing.Point(0, 0)
        Me.WareHouseGridTab.Name = "WareHouseGridTab"
        Me.WareHouseGridTab.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.WareHouseGridTab, "WareHouseGridTab")
        '
        'WareHouseGridLay
        '
        Me.WareHouseGridLay.Control = Me.WareHouseGrid
        Me.WareHouseGridLay.Location = New System.Drawing.Point(0, 0)
        Me.WareHouseGridLay.Name = "WareHouseGridLay"
        Me.WareHouseGridLay.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.WareHouseGridLay, "WareHouseGridLay")
        Me.WareHouseGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.WareHouseGridLay.TextVisible = False
        '
        'PromotionLay
        '
        Me.PromotionLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.PromotionGridLay})
        Me.PromotionLay.Location = New System.Drawing.Point(0, 0)
        Me.PromotionLay.Name = "PromotionLay"
        Me.PromotionLay.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.PromotionLay, "PromotionLay")
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.HasPromotionCHK
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(741, 25)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'PromotionGridLay
        '
        Me.PromotionGridLay.Control = Me.PromotionGrid
        Me.PromotionGridLay.Location = New System.Drawing.Point(0, 25)
        Me.PromotionGridLay.Name = "PromotionGridLay"
        Me.PromotionGridLay.Size = New System.Drawing.Size(741, 417)
        Me.PromotionGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PromotionGridLay.TextVisible = False
        '
        'VisitorLay
        '
        Me.VisitorLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.VisitorGridLay})
        Me.VisitorLay.Location = New System.Drawing.Point(0, 0)
        Me.VisitorLay.Name = "VisitorLay"
        Me.VisitorLay.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.VisitorLay, "VisitorLay")
        '
        'VisitorGridLay
        '
        Me.VisitorGridLay.Control = Me.VisitorGrid
        Me.VisitorGridLay.Location = New System.Drawing.Point(0, 0)
        Me.VisitorGridLay.Name = "VisitorGridLay"
        Me.VisitorGridLay.Size = New System.Drawing.Size(741, 442)
        resources.ApplyResources(Me.VisitorGridLay, "VisitorGridLay")
        Me.VisitorGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.VisitorGridLay.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.StatusLbl
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 602)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(765, 22)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(146, 624)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(471, 81)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'Group1CMBLay
        '
        Me.Group1CMBLay.Control = Me.Group1CMB
        Me.Group1CMBLay.Location = New System.Drawing.Point(241, 26)
        Me.Group1CMBLay.Name = "Group1CMBLay"
        Me.Group1CMBLay.Size = New System.Drawing.Size(524, 26)
        resources.ApplyResources(Me.Group1CMBLay, "Group1CMBLay")
        Me.Group1CMBLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'Group2CMBLay
        '
        Me.Group2CMBLay.Control = Me.Group2CMB
        Me.Group2CMBLay.Location = New System.Drawing.Point(241, 52)
        Me.Group2CMBLay.Name = "Group2CMBLay"
        Me.Group2CMBLay.Size = New System.Drawing.Size(524, 26)
        resources.ApplyResources(Me.Group2CMBLay, "Group2CMBLay")
        Me.Group2CMBLay.TextSize = New System.Drawing.Size(86, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CancelBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(617, 624)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(148, 81)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SabtBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 624)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(146, 81)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'ColPercent
        '
        Me.ColPercent.Name = "ColPercent"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'ColMarjo
        '
        Me.ColMarjo.Name = "ColMarjo"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AddKalaForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.MainLayout)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddKalaForm"
        Me.ShowIcon = False
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.IdTaxGovTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellerCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocatedTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5Txt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4Txt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeListLookUpEdit1TreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group3CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromotionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromotionView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasPromotionCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseLookUpCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarcodeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarcodeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorLookUpCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnderSalePriceCHBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AndroidServerCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiscountCardCHBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserPriceBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price5Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotReturnCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlarmBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatArzeshAfzoodehBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price4Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpireCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiscountPerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarcodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrderPointBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecUnitBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TermBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCMb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FstUnitBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxUnitCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FstUnitBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price1BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoreInformationTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitRateBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecUnitBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarcodeBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrderPointBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCMbLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TermBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxBOXLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiscountPerBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorPerBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpireCHKLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotReturnCHKLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatArzeshAfzoodehBOXLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild1BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild3BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialChkLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlarmBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezBOXLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Feild2BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocatedBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdTaxGovLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxUnitLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellerBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorAndSizeTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price2BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price3BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price4BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Price5BoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserPriceBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnderSalePriceCHBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiscountCardCHBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSGAndroidLBLLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBrowserBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CleanImageBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AndroidServerCHKLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TechnicalTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TechnicalBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGridTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoreBarcodeTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarcodeGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseGridTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromotionLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromotionGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1CMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2CMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
