Partial Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DistributionForm))
        Me.GoodInfo = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.GoodInfoSummary = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoRemain = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastFee = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastDate = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoLastSeller = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoInfoTitle = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.GoodInfoComment = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoTerm = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoGroup2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoUserPrice = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.GoodInfoWeight = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.PricingLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.AddCarBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DistributorCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.MainRibbon = New Belroro.net.CustomRibbonControl()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.OkBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.FastPrintBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ViewPrintBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewRowBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintActivateChk = New DevExpress.XtraBars.BarCheckItem()
        Me.PrintLayOutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.TotalItemLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.TotalWeightLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.SaveMsgLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.ShortCutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MainRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.SaveRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OperationRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SettingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ShortCutRPB = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Visitor = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GoodGroup1RibbonCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GoodGroup2RibbonCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.CarCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.DriverCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.Field3Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field2Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field1Box = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumberBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.codecmbeditor = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.DefaultTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.PriceCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.PriceTxtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DisPerTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.QuantityTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.InvoiceCmbEditor = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.GoodInfoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InfoGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DistributorLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DriverLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CarLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GroupFieldsLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.Field3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ردیفجدیدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.قیمتگذاریمجددToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.بازیابیاطلاعاتفاکتورToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جدیدکردناطلاعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.چاپفاکتورقبلیToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپقبلیکاملToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.مشاهدهفاکتورقبلیToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرفاکتورقبلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرفاکتورمشخصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذففاکتورمشخصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.جدیدکردناطلاعاتردیفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مشخصاتکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارششخصوکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.گزارشاتوماتیکبازشودToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جستجوودرجآخریناطلاعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تنظیماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintActivateM = New System.Windows.Forms.ToolStripMenuItem()
        Me.اطلاعاتکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرکالاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricingLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PricingLayout.SuspendLayout()
        CType(Me.DistributorCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Visitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodGroup1RibbonCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodGroup2RibbonCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DriverCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceTxtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupFieldsLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GoodInfo
        '
        resources.ApplyResources(Me.GoodInfo, "GoodInfo")
        Me.GoodInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.GoodInfo.Name = "GoodInfo"
        Me.GoodInfo.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GoodInfo.OptionsBehavior.Editable = False
        Me.GoodInfo.OptionsBehavior.SmartExpand = False
        Me.GoodInfo.OptionsView.AutoScaleBands = True
        Me.GoodInfo.OptionsView.MinRowAutoHeight = 12
        Me.GoodInfo.OptionsView.ShowFocusedFrame = False
        Me.GoodInfo.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoSummary, Me.GoodInfoInfoTitle})
        Me.GoodInfoSummary.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoRemain, Me.GoodInfoLastFee, Me.GoodInfoLastDate, Me.GoodInfoLastSeller, Me.EditorRow1})
        resources.ApplyResources(Me.GoodInfoSummary, "GoodInfoSummary")
        Me.GoodInfoSummary.Name = "GoodInfoSummary"
        Me.GoodInfoSummary.Properties.Caption = resources.GetString("GoodInfoSummary.Properties.Caption")
        Me.GoodInfoSummary.Properties.CustomizationCaption = resources.GetString("GoodInfoSummary.Properties.CustomizationCaption")
        Me.GoodInfoSummary.Properties.RowEdit = CType(resources.GetObject("GoodInfoSummary.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoSummary.Properties.ToolTip = resources.GetString("GoodInfoSummary.Properties.ToolTip")
        Me.GoodInfoSummary.Properties.Value = resources.GetObject("GoodInfoSummary.Properties.Value")
        '
        'GoodInfoRemain
        '
        resources.ApplyResources(Me.GoodInfoRemain, "GoodInfoRemain")
        Me.GoodInfoRemain.Name = "GoodInfoRemain"
        Me.GoodInfoRemain.Properties.Caption = resources.GetString("GoodInfoRemain.Properties.Caption")
        Me.GoodInfoRemain.Properties.CustomizationCaption = resources.GetString("GoodInfoRemain.Properties.CustomizationCaption")
        Me.GoodInfoRemain.Properties.FieldName = "MixRemain"
        Me.GoodInfoRemain.Properties.RowEdit = CType(resources.GetObject("GoodInfoRemain.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoRemain.Properties.ToolTip = resources.GetString("GoodInfoRemain.Properties.ToolTip")
        Me.GoodInfoRemain.Properties.Value = resources.GetObject("GoodInfoRemain.Properties.Value")
        '
        'GoodInfoLastFee
        '
        resources.ApplyResources(Me.GoodInfoLastFee, "GoodInfoLastFee")
        Me.GoodInfoLastFee.Name = "GoodInfoLastFee"
        Me.GoodInfoLastFee.Properties.Caption = resources.GetString("GoodInfoLastFee.Properties.Caption")
        Me.GoodInfoLastFee.Properties.CustomizationCaption = resources.GetString("GoodInfoLastFee.Properties.CustomizationCaption")
        Me.GoodInfoLastFee.Properties.FieldName = "LastFee"
        Me.GoodInfoLastFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GoodInfoLastFee.Properties.RowEdit = CType(resources.GetObject("GoodInfoLastFee.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoLastFee.Properties.ToolTip = resources.GetString("GoodInfoLastFee.Properties.ToolTip")
        Me.GoodInfoLastFee.Properties.Value = resources.GetObject("GoodInfoLastFee.Properties.Value")
        '
        'GoodInfoLastDate
        '
        resources.ApplyResources(Me.GoodInfoLastDate, "GoodInfoLastDate")
        Me.GoodInfoLastDate.Name = "GoodInfoLastDate"
        Me.GoodInfoLastDate.Properties.Caption = resources.GetString("GoodInfoLastDate.Properties.Caption")
        Me.GoodInfoLastDate.Properties.CustomizationCaption = resources.GetString("GoodInfoLastDate.Properties.CustomizationCaption")
        Me.GoodInfoLastDate.Properties.FieldName = "LastDate"
        Me.GoodInfoLastDate.Properties.RowEdit = CType(resources.GetObject("GoodInfoLastDate.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoLastDate.Properties.ToolTip = resources.GetString("GoodInfoLastDate.Properties.ToolTip")
        Me.GoodInfoLastDate.Properties.Value = resources.GetObject("GoodInfoLastDate.Properties.Value")
        '
        'GoodInfoLastSeller
        '
        resources.ApplyResources(Me.GoodInfoLastSeller, "GoodInfoLastSeller")
        Me.GoodInfoLastSeller.Name = "GoodInfoLastSeller"
        Me.GoodInfoLastSeller.Properties.Caption = resources.GetString("GoodInfoLastSeller.Properties.Caption")
        Me.GoodInfoLastSeller.Properties.CustomizationCaption = resources.GetString("GoodInfoLastSeller.Properties.CustomizationCaption")
        Me.GoodInfoLastSeller.Properties.FieldName = "LastSeller"
        Me.GoodInfoLastSeller.Properties.RowEdit = CType(resources.GetObject("GoodInfoLastSeller.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoLastSeller.Properties.ToolTip = resources.GetString("GoodInfoLastSeller.Properties.ToolTip")
        Me.GoodInfoLastSeller.Properties.Value = resources.GetObject("GoodInfoLastSeller.Properties.Value")
        '
        'EditorRow1
        '
        resources.ApplyResources(Me.EditorRow1, "EditorRow1")
        Me.EditorRow1.Name = "EditorRow1"
        Me.EditorRow1.Properties.Caption = resources.GetString("EditorRow1.Properties.Caption")
        Me.EditorRow1.Properties.CustomizationCaption = resources.GetString("EditorRow1.Properties.CustomizationCaption")
        Me.EditorRow1.Properties.RowEdit = CType(resources.GetObject("EditorRow1.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.EditorRow1.Properties.ToolTip = resources.GetString("EditorRow1.Properties.ToolTip")
        Me.EditorRow1.Properties.Value = resources.GetObject("EditorRow1.Properties.Value")
        '
        'GoodInfoInfoTitle
        '
        Me.GoodInfoInfoTitle.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoComment, Me.GoodInfoTerm, Me.GoodInfoGroup1, Me.GoodInfoGroup2, Me.GoodInfoUserPrice, Me.GoodInfoWeight})
        resources.ApplyResources(Me.GoodInfoInfoTitle, "GoodInfoInfoTitle")
        Me.GoodInfoInfoTitle.Name = "GoodInfoInfoTitle"
        Me.GoodInfoInfoTitle.Properties.Caption = resources.GetString("GoodInfoInfoTitle.Properties.Caption")
        Me.GoodInfoInfoTitle.Properties.CustomizationCaption = resources.GetString("GoodInfoInfoTitle.Properties.CustomizationCaption")
        Me.GoodInfoInfoTitle.Properties.RowEdit = CType(resources.GetObject("GoodInfoInfoTitle.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoInfoTitle.Properties.ToolTip = resources.GetString("GoodInfoInfoTitle.Properties.ToolTip")
        Me.GoodInfoInfoTitle.Properties.Value = resources.GetObject("GoodInfoInfoTitle.Properties.Value")
        '
        'GoodInfoComment
        '
        resources.ApplyResources(Me.GoodInfoComment, "GoodInfoComment")
        Me.GoodInfoComment.Name = "GoodInfoComment"
        Me.GoodInfoComment.Properties.Caption = resources.GetString("GoodInfoComment.Properties.Caption")
        Me.GoodInfoComment.Properties.CustomizationCaption = resources.GetString("GoodInfoComment.Properties.CustomizationCaption")
        Me.GoodInfoComment.Properties.FieldName = "Comment"
        Me.GoodInfoComment.Properties.RowEdit = CType(resources.GetObject("GoodInfoComment.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoComment.Properties.ToolTip = resources.GetString("GoodInfoComment.Properties.ToolTip")
        Me.GoodInfoComment.Properties.Value = resources.GetObject("GoodInfoComment.Properties.Value")
        '
        'GoodInfoTerm
        '
        resources.ApplyResources(Me.GoodInfoTerm, "GoodInfoTerm")
        Me.GoodInfoTerm.Name = "GoodInfoTerm"
        Me.GoodInfoTerm.Properties.Caption = resources.GetString("GoodInfoTerm.Properties.Caption")
        Me.GoodInfoTerm.Properties.CustomizationCaption = resources.GetString("GoodInfoTerm.Properties.CustomizationCaption")
        Me.GoodInfoTerm.Properties.FieldName = "Term"
        Me.GoodInfoTerm.Properties.RowEdit = CType(resources.GetObject("GoodInfoTerm.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoTerm.Properties.ToolTip = resources.GetString("GoodInfoTerm.Properties.ToolTip")
        Me.GoodInfoTerm.Properties.Value = resources.GetObject("GoodInfoTerm.Properties.Value")
        '
        'GoodInfoGroup1
        '
        resources.ApplyResources(Me.GoodInfoGroup1, "GoodInfoGroup1")
        Me.GoodInfoGroup1.Name = "GoodInfoGroup1"
        Me.GoodInfoGroup1.Properties.Caption = resources.GetString("GoodInfoGroup1.Properties.Caption")
        Me.GoodInfoGroup1.Properties.CustomizationCaption = resources.GetString("GoodInfoGroup1.Properties.CustomizationCaption")
        Me.GoodInfoGroup1.Properties.FieldName = "GroupName1"
        Me.GoodInfoGroup1.Properties.RowEdit = CType(resources.GetObject("GoodInfoGroup1.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoGroup1.Properties.ToolTip = resources.GetString("GoodInfoGroup1.Properties.ToolTip")
        Me.GoodInfoGroup1.Properties.Value = resources.GetObject("GoodInfoGroup1.Properties.Value")
        '
        'GoodInfoGroup2
        '
        resources.ApplyResources(Me.GoodInfoGroup2, "GoodInfoGroup2")
        Me.GoodInfoGroup2.Name = "GoodInfoGroup2"
        Me.GoodInfoGroup2.Properties.Caption = resources.GetString("GoodInfoGroup2.Properties.Caption")
        Me.GoodInfoGroup2.Properties.CustomizationCaption = resources.GetString("GoodInfoGroup2.Properties.CustomizationCaption")
        Me.GoodInfoGroup2.Properties.FieldName = "GroupName2"
        Me.GoodInfoGroup2.Properties.RowEdit = CType(resources.GetObject("GoodInfoGroup2.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoGroup2.Properties.ToolTip = resources.GetString("GoodInfoGroup2.Properties.ToolTip")
        Me.GoodInfoGroup2.Properties.Value = resources.GetObject("GoodInfoGroup2.Properties.Value")
        '
        'GoodInfoUserPrice
        '
        resources.ApplyResources(Me.GoodInfoUserPrice, "GoodInfoUserPrice")
        Me.GoodInfoUserPrice.Name = "GoodInfoUserPrice"
        Me.GoodInfoUserPrice.Properties.Caption = resources.GetString("GoodInfoUserPrice.Properties.Caption")
        Me.GoodInfoUserPrice.Properties.CustomizationCaption = resources.GetString("GoodInfoUserPrice.Properties.CustomizationCaption")
        Me.GoodInfoUserPrice.Properties.FieldName = "UserPrice"
        Me.GoodInfoUserPrice.Properties.Format.FormatString = "c"
        Me.GoodInfoUserPrice.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GoodInfoUserPrice.Properties.RowEdit = CType(resources.GetObject("GoodInfoUserPrice.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoUserPrice.Properties.ToolTip = resources.GetString("GoodInfoUserPrice.Properties.ToolTip")
        Me.GoodInfoUserPrice.Properties.Value = resources.GetObject("GoodInfoUserPrice.Properties.Value")
        '
        'GoodInfoWeight
        '
        resources.ApplyResources(Me.GoodInfoWeight, "GoodInfoWeight")
        Me.GoodInfoWeight.Name = "GoodInfoWeight"
        Me.GoodInfoWeight.Properties.Caption = resources.GetString("GoodInfoWeight.Properties.Caption")
        Me.GoodInfoWeight.Properties.CustomizationCaption = resources.GetString("GoodInfoWeight.Properties.CustomizationCaption")
        Me.GoodInfoWeight.Properties.FieldName = "Weight"
        Me.GoodInfoWeight.Properties.Format.FormatString = "f3"
        Me.GoodInfoWeight.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GoodInfoWeight.Properties.RowEdit = CType(resources.GetObject("GoodInfoWeight.Properties.RowEdit"), DevExpress.XtraEditors.Repository.RepositoryItem)
        Me.GoodInfoWeight.Properties.ToolTip = resources.GetString("GoodInfoWeight.Properties.ToolTip")
        Me.GoodInfoWeight.Properties.Value = resources.GetObject("GoodInfoWeight.Properties.Value")
        '
        'PricingLayout
        '
        resources.ApplyResources(Me.PricingLayout, "PricingLayout")
        Me.PricingLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.PricingLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PricingLayout.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PricingLayout.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.PricingLayout.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.PricingLayout.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PricingLayout.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PricingLayout.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("PricingLayout.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.PricingLayout.Controls.Add(Me.AddCarBtn)
        Me.PricingLayout.Controls.Add(Me.DistributorCmb)
        Me.PricingLayout.Controls.Add(Me.CarCmb)
        Me.PricingLayout.Controls.Add(Me.DriverCMB)
        Me.PricingLayout.Controls.Add(Me.Field3Box)
        Me.PricingLayout.Controls.Add(Me.Field2Box)
        Me.PricingLayout.Controls.Add(Me.Field1Box)
        Me.PricingLayout.Controls.Add(Me.GoodInfo)
        Me.PricingLayout.Controls.Add(Me.CommentBox)
        Me.PricingLayout.Controls.Add(Me.NumberBox)
        Me.PricingLayout.Controls.Add(Me.DateBox)
        Me.PricingLayout.Controls.Add(Me.MainGrid)
        Me.PricingLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.PricingLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodInfoLay})
        Me.PricingLayout.Name = "PricingLayout"
        Me.PricingLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(814, 125, 812, 500)
        Me.PricingLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.PricingLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PricingLayout.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PricingLayout.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.PricingLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.PricingLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PricingLayout.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PricingLayout.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("PricingLayout.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.PricingLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.PricingLayout.Root = Me.LayoutControlGroup1
        '
        'AddCarBtn
        '
        resources.ApplyResources(Me.AddCarBtn, "AddCarBtn")
        Me.AddCarBtn.ImageOptions.Image = CType(resources.GetObject("AddCarBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.AddCarBtn.ImageOptions.ImageIndex = CType(resources.GetObject("AddCarBtn.ImageOptions.ImageIndex"), Integer)
        Me.AddCarBtn.ImageOptions.SvgImage = CType(resources.GetObject("AddCarBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.AddCarBtn.Name = "AddCarBtn"
        Me.AddCarBtn.StyleController = Me.PricingLayout
        '
        'DistributorCmb
        '
        resources.ApplyResources(Me.DistributorCmb, "DistributorCmb")
        Me.DistributorCmb.MenuManager = Me.MainRibbon
        Me.DistributorCmb.Name = "DistributorCmb"
        Me.DistributorCmb.Properties.AccessibleDescription = resources.GetString("DistributorCmb.Properties.AccessibleDescription")
        Me.DistributorCmb.Properties.AccessibleName = resources.GetString("DistributorCmb.Properties.AccessibleName")
        Me.DistributorCmb.Properties.AutoHeight = CType(resources.GetObject("DistributorCmb.Properties.AutoHeight"), Boolean)
        Me.DistributorCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DistributorCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DistributorCmb.Properties.DisplayMember = "Title"
        Me.DistributorCmb.Properties.NullValuePrompt = resources.GetString("DistributorCmb.Properties.NullValuePrompt")
        Me.DistributorCmb.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DistributorCmb.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DistributorCmb.Properties.ValueMember = "AccountSysCode"
        Me.DistributorCmb.StyleController = Me.PricingLayout
        '
        'MainRibbon
        '
        resources.ApplyResources(Me.MainRibbon, "MainRibbon")
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.ExpandCollapseItem.ImageOptions.ImageIndex = CType(resources.GetObject("MainRibbon.ExpandCollapseItem.ImageOptions.ImageIndex"), Integer)
        Me.MainRibbon.ExpandCollapseItem.ImageOptions.LargeImageIndex = CType(resources.GetObject("MainRibbon.ExpandCollapseItem.ImageOptions.LargeImageIndex"), Integer)
        Me.MainRibbon.ExpandCollapseItem.ImageOptions.SvgImage = CType(resources.GetObject("MainRibbon.ExpandCollapseItem.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.BarHeaderItem1, Me.OkBTN, Me.FastPrintBTN, Me.ViewPrintBTN, Me.PrintSettingBTN, Me.NewRowBTN, Me.PrintActivateChk, Me.PrintLayOutBTN, Me.BarButtonItem1, Me.TotalItemLBL, Me.TotalWeightLBL, Me.SaveMsgLBL, Me.BarButtonItem2, Me.ShortCutBTN})
        Me.MainRibbon.MaxItemId = 34
        Me.MainRibbon.Name = "MainRibbon"
        Me.MainRibbon.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.MainRP})
        Me.MainRibbon.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Visitor, Me.RepositoryItemComboBox2, Me.GoodGroup1RibbonCMB, Me.GoodGroup2RibbonCMB})
        Me.MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.MainRibbon.ShowQatLocationSelector = False
        Me.MainRibbon.ShowToolbarCustomizeItem = False
        Me.MainRibbon.StatusBar = Me.RibbonStatusBar1
        Me.MainRibbon.Toolbar.ShowCustomizeItem = False
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'BarHeaderItem1
        '
        resources.ApplyResources(Me.BarHeaderItem1, "BarHeaderItem1")
        Me.BarHeaderItem1.Appearance.FontSizeDelta = CType(resources.GetObject("BarHeaderItem1.Appearance.FontSizeDelta"), Integer)
        Me.BarHeaderItem1.Appearance.FontStyleDelta = CType(resources.GetObject("BarHeaderItem1.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.BarHeaderItem1.Id = 1
        Me.BarHeaderItem1.ImageOptions.ImageIndex = CType(resources.GetObject("BarHeaderItem1.ImageOptions.ImageIndex"), Integer)
        Me.BarHeaderItem1.ImageOptions.LargeImageIndex = CType(resources.GetObject("BarHeaderItem1.ImageOptions.LargeImageIndex"), Integer)
        Me.BarHeaderItem1.ImageOptions.SvgImage = CType(resources.GetObject("BarHeaderItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'OkBTN
        '
        resources.ApplyResources(Me.OkBTN, "OkBTN")
        Me.OkBTN.Id = 5
        Me.OkBTN.ImageOptions.ImageIndex = CType(resources.GetObject("OkBTN.ImageOptions.ImageIndex"), Integer)
        Me.OkBTN.ImageOptions.LargeImage = My.Resources.Resources.save_share
        Me.OkBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("OkBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.OkBTN.ImageOptions.SvgImage = CType(resources.GetObject("OkBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OkBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A)
        Me.OkBTN.Name = "OkBTN"
        Me.OkBTN.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'FastPrintBTN
        '
        resources.ApplyResources(Me.FastPrintBTN, "FastPrintBTN")
        Me.FastPrintBTN.Enabled = False
        Me.FastPrintBTN.Id = 6
        Me.FastPrintBTN.ImageOptions.Image = CType(resources.GetObject("FastPrintBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.FastPrintBTN.ImageOptions.ImageIndex = CType(resources.GetObject("FastPrintBTN.ImageOptions.ImageIndex"), Integer)
        Me.FastPrintBTN.ImageOptions.LargeImage = CType(resources.GetObject("FastPrintBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FastPrintBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("FastPrintBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.FastPrintBTN.ImageOptions.SvgImage = CType(resources.GetObject("FastPrintBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.FastPrintBTN.Name = "FastPrintBTN"
        '
        'ViewPrintBTN
        '
        resources.ApplyResources(Me.ViewPrintBTN, "ViewPrintBTN")
        Me.ViewPrintBTN.Enabled = False
        Me.ViewPrintBTN.Id = 7
        Me.ViewPrintBTN.ImageOptions.Image = CType(resources.GetObject("ViewPrintBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ViewPrintBTN.ImageOptions.ImageIndex = CType(resources.GetObject("ViewPrintBTN.ImageOptions.ImageIndex"), Integer)
        Me.ViewPrintBTN.ImageOptions.LargeImage = CType(resources.GetObject("ViewPrintBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ViewPrintBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("ViewPrintBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.ViewPrintBTN.ImageOptions.SvgImage = CType(resources.GetObject("ViewPrintBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ViewPrintBTN.Name = "ViewPrintBTN"
        '
        'PrintSettingBTN
        '
        resources.ApplyResources(Me.PrintSettingBTN, "PrintSettingBTN")
        Me.PrintSettingBTN.Id = 8
        Me.PrintSettingBTN.ImageOptions.ImageIndex = CType(resources.GetObject("PrintSettingBTN.ImageOptions.ImageIndex"), Integer)
        Me.PrintSettingBTN.ImageOptions.LargeImage = My.Resources.Resources.printsetting
        Me.PrintSettingBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("PrintSettingBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.PrintSettingBTN.ImageOptions.SvgImage = CType(resources.GetObject("PrintSettingBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PrintSettingBTN.Name = "PrintSettingBTN"
        Me.PrintSettingBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'NewRowBTN
        '
        resources.ApplyResources(Me.NewRowBTN, "NewRowBTN")
        Me.NewRowBTN.Id = 12
        Me.NewRowBTN.ImageOptions.Image = CType(resources.GetObject("NewRowBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewRowBTN.ImageOptions.ImageIndex = CType(resources.GetObject("NewRowBTN.ImageOptions.ImageIndex"), Integer)
        Me.NewRowBTN.ImageOptions.LargeImage = CType(resources.GetObject("NewRowBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.NewRowBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("NewRowBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.NewRowBTN.ImageOptions.SvgImage = CType(resources.GetObject("NewRowBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.NewRowBTN.Name = "NewRowBTN"
        Me.NewRowBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.PrintActivateChk.Id = 13
        Me.PrintActivateChk.ImageOptions.ImageIndex = CType(resources.GetObject("PrintActivateChk.ImageOptions.ImageIndex"), Integer)
        Me.PrintActivateChk.ImageOptions.LargeImageIndex = CType(resources.GetObject("PrintActivateChk.ImageOptions.LargeImageIndex"), Integer)
        Me.PrintActivateChk.ImageOptions.SvgImage = CType(resources.GetObject("PrintActivateChk.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'PrintLayOutBTN
        '
        resources.ApplyResources(Me.PrintLayOutBTN, "PrintLayOutBTN")
        Me.PrintLayOutBTN.Id = 16
        Me.PrintLayOutBTN.ImageOptions.Image = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintLayOutBTN.ImageOptions.ImageIndex = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.ImageIndex"), Integer)
        Me.PrintLayOutBTN.ImageOptions.LargeImage = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintLayOutBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.PrintLayOutBTN.ImageOptions.SvgImage = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PrintLayOutBTN.Name = "PrintLayOutBTN"
        Me.PrintLayOutBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 17
        Me.BarButtonItem1.ImageOptions.ImageIndex = CType(resources.GetObject("BarButtonItem1.ImageOptions.ImageIndex"), Integer)
        Me.BarButtonItem1.ImageOptions.LargeImageIndex = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImageIndex"), Integer)
        Me.BarButtonItem1.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'TotalItemLBL
        '
        resources.ApplyResources(Me.TotalItemLBL, "TotalItemLBL")
        Me.TotalItemLBL.Id = 19
        Me.TotalItemLBL.ImageOptions.ImageIndex = CType(resources.GetObject("TotalItemLBL.ImageOptions.ImageIndex"), Integer)
        Me.TotalItemLBL.ImageOptions.LargeImageIndex = CType(resources.GetObject("TotalItemLBL.ImageOptions.LargeImageIndex"), Integer)
        Me.TotalItemLBL.ImageOptions.SvgImage = CType(resources.GetObject("TotalItemLBL.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.TotalItemLBL.Name = "TotalItemLBL"
        '
        'TotalWeightLBL
        '
        resources.ApplyResources(Me.TotalWeightLBL, "TotalWeightLBL")
        Me.TotalWeightLBL.Id = 21
        Me.TotalWeightLBL.ImageOptions.ImageIndex = CType(resources.GetObject("TotalWeightLBL.ImageOptions.ImageIndex"), Integer)
        Me.TotalWeightLBL.ImageOptions.LargeImageIndex = CType(resources.GetObject("TotalWeightLBL.ImageOptions.LargeImageIndex"), Integer)
        Me.TotalWeightLBL.ImageOptions.SvgImage = CType(resources.GetObject("TotalWeightLBL.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.TotalWeightLBL.Name = "TotalWeightLBL"
        '
        'SaveMsgLBL
        '
        resources.ApplyResources(Me.SaveMsgLBL, "SaveMsgLBL")
        Me.SaveMsgLBL.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SaveMsgLBL.Id = 22
        Me.SaveMsgLBL.ImageOptions.ImageIndex = CType(resources.GetObject("SaveMsgLBL.ImageOptions.ImageIndex"), Integer)
        Me.SaveMsgLBL.ImageOptions.LargeImageIndex = CType(resources.GetObject("SaveMsgLBL.ImageOptions.LargeImageIndex"), Integer)
        Me.SaveMsgLBL.ImageOptions.SvgImage = CType(resources.GetObject("SaveMsgLBL.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SaveMsgLBL.Name = "SaveMsgLBL"
        '
        'BarButtonItem2
        '
        resources.ApplyResources(Me.BarButtonItem2, "BarButtonItem2")
        Me.BarButtonItem2.Id = 24
        Me.BarButtonItem2.ImageOptions.ImageIndex = CType(resources.GetObject("BarButtonItem2.ImageOptions.ImageIndex"), Integer)
        Me.BarButtonItem2.ImageOptions.LargeImageIndex = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImageIndex"), Integer)
        Me.BarButtonItem2.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'ShortCutBTN
        '
        resources.ApplyResources(Me.ShortCutBTN, "ShortCutBTN")
        Me.ShortCutBTN.Id = 25
        Me.ShortCutBTN.ImageOptions.ImageIndex = CType(resources.GetObject("ShortCutBTN.ImageOptions.ImageIndex"), Integer)
        Me.ShortCutBTN.ImageOptions.LargeImage = CType(resources.GetObject("ShortCutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShortCutBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("ShortCutBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.ShortCutBTN.ImageOptions.SvgImage = CType(resources.GetObject("ShortCutBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ShortCutBTN.Name = "ShortCutBTN"
        '
        'MainRP
        '
        Me.MainRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.SaveRPG, Me.OperationRPG, Me.SettingRPG, Me.ShortCutRPB})
        Me.MainRP.ImageOptions.ImageIndex = CType(resources.GetObject("MainRP.ImageOptions.ImageIndex"), Integer)
        Me.MainRP.ImageOptions.SvgImage = CType(resources.GetObject("MainRP.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.MainRP.Name = "MainRP"
        '
        'SaveRPG
        '
        Me.SaveRPG.ImageOptions.ImageIndex = CType(resources.GetObject("SaveRPG.ImageOptions.ImageIndex"), Integer)
        Me.SaveRPG.ImageOptions.SvgImage = CType(resources.GetObject("SaveRPG.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SaveRPG.ItemLinks.Add(Me.OkBTN, "BBB")
        Me.SaveRPG.Name = "SaveRPG"
        resources.ApplyResources(Me.SaveRPG, "SaveRPG")
        '
        'OperationRPG
        '
        Me.OperationRPG.ImageOptions.ImageIndex = CType(resources.GetObject("OperationRPG.ImageOptions.ImageIndex"), Integer)
        Me.OperationRPG.ImageOptions.SvgImage = CType(resources.GetObject("OperationRPG.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OperationRPG.ItemLinks.Add(Me.NewRowBTN)
        Me.OperationRPG.ItemLinks.Add(Me.FastPrintBTN)
        Me.OperationRPG.ItemLinks.Add(Me.ViewPrintBTN)
        Me.OperationRPG.Name = "OperationRPG"
        resources.ApplyResources(Me.OperationRPG, "OperationRPG")
        '
        'SettingRPG
        '
        Me.SettingRPG.ImageOptions.ImageIndex = CType(resources.GetObject("SettingRPG.ImageOptions.ImageIndex"), Integer)
        Me.SettingRPG.ImageOptions.SvgImage = CType(resources.GetObject("SettingRPG.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SettingRPG.ItemLinks.Add(Me.PrintSettingBTN)
        Me.SettingRPG.ItemLinks.Add(Me.PrintLayOutBTN)
        Me.SettingRPG.ItemLinks.Add(Me.PrintActivateChk)
        Me.SettingRPG.Name = "SettingRPG"
        resources.ApplyResources(Me.SettingRPG, "SettingRPG")
        '
        'ShortCutRPB
        '
        Me.ShortCutRPB.ImageOptions.ImageIndex = CType(resources.GetObject("ShortCutRPB.ImageOptions.ImageIndex"), Integer)
        Me.ShortCutRPB.ImageOptions.SvgImage = CType(resources.GetObject("ShortCutRPB.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ShortCutRPB.ItemLinks.Add(Me.ShortCutBTN)
        Me.ShortCutRPB.Name = "ShortCutRPB"
        resources.ApplyResources(Me.ShortCutRPB, "ShortCutRPB")
        '
        'Visitor
        '
        resources.ApplyResources(Me.Visitor, "Visitor")
        Me.Visitor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Visitor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Visitor.Name = "Visitor"
        '
        'RepositoryItemComboBox2
        '
        resources.ApplyResources(Me.RepositoryItemComboBox2, "RepositoryItemComboBox2")
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemComboBox2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'GoodGroup1RibbonCMB
        '
        resources.ApplyResources(Me.GoodGroup1RibbonCMB, "GoodGroup1RibbonCMB")
        Me.GoodGroup1RibbonCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodGroup1RibbonCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodGroup1RibbonCMB.Name = "GoodGroup1RibbonCMB"
        '
        'GoodGroup2RibbonCMB
        '
        resources.ApplyResources(Me.GoodGroup2RibbonCMB, "GoodGroup2RibbonCMB")
        Me.GoodGroup2RibbonCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodGroup2RibbonCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodGroup2RibbonCMB.Name = "GoodGroup2RibbonCMB"
        '
        'RibbonStatusBar1
        '
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalItemLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalWeightLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.SaveMsgLBL)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.MainRibbon
        '
        'CarCmb
        '
        resources.ApplyResources(Me.CarCmb, "CarCmb")
        Me.CarCmb.MenuManager = Me.MainRibbon
        Me.CarCmb.Name = "CarCmb"
        Me.CarCmb.Properties.AccessibleDescription = resources.GetString("CarCmb.Properties.AccessibleDescription")
        Me.CarCmb.Properties.AccessibleName = resources.GetString("CarCmb.Properties.AccessibleName")
        Me.CarCmb.Properties.AutoHeight = CType(resources.GetObject("CarCmb.Properties.AutoHeight"), Boolean)
        Me.CarCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CarCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CarCmb.Properties.DisplayMember = "Title"
        Me.CarCmb.Properties.NullValuePrompt = resources.GetString("CarCmb.Properties.NullValuePrompt")
        Me.CarCmb.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CarCmb.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.CarCmb.Properties.ValueMember = "ID"
        Me.CarCmb.StyleController = Me.PricingLayout
        '
        'DriverCMB
        '
        resources.ApplyResources(Me.DriverCMB, "DriverCMB")
        Me.DriverCMB.MenuManager = Me.MainRibbon
        Me.DriverCMB.Name = "DriverCMB"
        Me.DriverCMB.Properties.AccessibleDescription = resources.GetString("DriverCMB.Properties.AccessibleDescription")
        Me.DriverCMB.Properties.AccessibleName = resources.GetString("DriverCMB.Properties.AccessibleName")
        Me.DriverCMB.Properties.AutoHeight = CType(resources.GetObject("DriverCMB.Properties.AutoHeight"), Boolean)
        Me.DriverCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DriverCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DriverCMB.Properties.DisplayMember = "Title"
        Me.DriverCMB.Properties.NullValuePrompt = resources.GetString("DriverCMB.Properties.NullValuePrompt")
        Me.DriverCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DriverCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DriverCMB.Properties.ValueMember = "AccountSysCode"
        Me.DriverCMB.StyleController = Me.PricingLayout
        '
        'Field3Box
        '
        resources.ApplyResources(Me.Field3Box, "Field3Box")
        Me.Field3Box.MenuManager = Me.MainRibbon
        Me.Field3Box.Name = "Field3Box"
        Me.Field3Box.Properties.AccessibleDescription = resources.GetString("Field3Box.Properties.AccessibleDescription")
        Me.Field3Box.Properties.AccessibleName = resources.GetString("Field3Box.Properties.AccessibleName")
        Me.Field3Box.Properties.AutoHeight = CType(resources.GetObject("Field3Box.Properties.AutoHeight"), Boolean)
        Me.Field3Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field3Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field3Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field3Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field3Box.Properties.Mask.EditMask = resources.GetString("Field3Box.Properties.Mask.EditMask")
        Me.Field3Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field3Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field3Box.Properties.Mask.MaskType = CType(resources.GetObject("Field3Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field3Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field3Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field3Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field3Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field3Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field3Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field3Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field3Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field3Box.Properties.NullValuePrompt = resources.GetString("Field3Box.Properties.NullValuePrompt")
        Me.Field3Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field3Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field3Box.StyleController = Me.PricingLayout
        '
        'Field2Box
        '
        resources.ApplyResources(Me.Field2Box, "Field2Box")
        Me.Field2Box.MenuManager = Me.MainRibbon
        Me.Field2Box.Name = "Field2Box"
        Me.Field2Box.Properties.AccessibleDescription = resources.GetString("Field2Box.Properties.AccessibleDescription")
        Me.Field2Box.Properties.AccessibleName = resources.GetString("Field2Box.Properties.AccessibleName")
        Me.Field2Box.Properties.AutoHeight = CType(resources.GetObject("Field2Box.Properties.AutoHeight"), Boolean)
        Me.Field2Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field2Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field2Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field2Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field2Box.Properties.Mask.EditMask = resources.GetString("Field2Box.Properties.Mask.EditMask")
        Me.Field2Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field2Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field2Box.Properties.Mask.MaskType = CType(resources.GetObject("Field2Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field2Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field2Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field2Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field2Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field2Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field2Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field2Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field2Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field2Box.Properties.NullValuePrompt = resources.GetString("Field2Box.Properties.NullValuePrompt")
        Me.Field2Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field2Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field2Box.StyleController = Me.PricingLayout
        '
        'Field1Box
        '
        resources.ApplyResources(Me.Field1Box, "Field1Box")
        Me.Field1Box.MenuManager = Me.MainRibbon
        Me.Field1Box.Name = "Field1Box"
        Me.Field1Box.Properties.AccessibleDescription = resources.GetString("Field1Box.Properties.AccessibleDescription")
        Me.Field1Box.Properties.AccessibleName = resources.GetString("Field1Box.Properties.AccessibleName")
        Me.Field1Box.Properties.AutoHeight = CType(resources.GetObject("Field1Box.Properties.AutoHeight"), Boolean)
        Me.Field1Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field1Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field1Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field1Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field1Box.Properties.Mask.EditMask = resources.GetString("Field1Box.Properties.Mask.EditMask")
        Me.Field1Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field1Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field1Box.Properties.Mask.MaskType = CType(resources.GetObject("Field1Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field1Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field1Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field1Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field1Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field1Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field1Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field1Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field1Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field1Box.Properties.NullValuePrompt = resources.GetString("Field1Box.Properties.NullValuePrompt")
        Me.Field1Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field1Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field1Box.StyleController = Me.PricingLayout
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AccessibleDescription = resources.GetString("CommentBox.Properties.AccessibleDescription")
        Me.CommentBox.Properties.AccessibleName = resources.GetString("CommentBox.Properties.AccessibleName")
        Me.CommentBox.Properties.AutoHeight = CType(resources.GetObject("CommentBox.Properties.AutoHeight"), Boolean)
        Me.CommentBox.Properties.Mask.AutoComplete = CType(resources.GetObject("CommentBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.CommentBox.Properties.Mask.BeepOnError = CType(resources.GetObject("CommentBox.Properties.Mask.BeepOnError"), Boolean)
        Me.CommentBox.Properties.Mask.EditMask = resources.GetString("CommentBox.Properties.Mask.EditMask")
        Me.CommentBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CommentBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CommentBox.Properties.Mask.MaskType = CType(resources.GetObject("CommentBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CommentBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CommentBox.Properties.Mask.PlaceHolder"), Char)
        Me.CommentBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CommentBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CommentBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CommentBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CommentBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CommentBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CommentBox.Properties.NullValuePrompt = resources.GetString("CommentBox.Properties.NullValuePrompt")
        Me.CommentBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CommentBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.CommentBox.StyleController = Me.PricingLayout
        '
        'NumberBox
        '
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.AccessibleDescription = resources.GetString("NumberBox.Properties.AccessibleDescription")
        Me.NumberBox.Properties.AccessibleName = resources.GetString("NumberBox.Properties.AccessibleName")
        Me.NumberBox.Properties.AutoHeight = CType(resources.GetObject("NumberBox.Properties.AutoHeight"), Boolean)
        Me.NumberBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("NumberBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.NumberBox.Properties.Mask.AutoComplete = CType(resources.GetObject("NumberBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NumberBox.Properties.Mask.BeepOnError = CType(resources.GetObject("NumberBox.Properties.Mask.BeepOnError"), Boolean)
        Me.NumberBox.Properties.Mask.EditMask = resources.GetString("NumberBox.Properties.Mask.EditMask")
        Me.NumberBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumberBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumberBox.Properties.Mask.MaskType = CType(resources.GetObject("NumberBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumberBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("NumberBox.Properties.Mask.PlaceHolder"), Char)
        Me.NumberBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumberBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumberBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumberBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NumberBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NumberBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NumberBox.Properties.NullValuePrompt = resources.GetString("NumberBox.Properties.NullValuePrompt")
        Me.NumberBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NumberBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.NumberBox.StyleController = Me.PricingLayout
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1389/11/18"
        Me.DateBox.MiladiDate = New Date(2011, 2, 7, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1389/11/18"
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        '
        '
        '
        Me.MainGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleDescription")
        Me.MainGrid.EmbeddedNavigator.AccessibleName = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleName")
        Me.MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("MainGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTip = resources.GetString("MainGrid.EmbeddedNavigator.ToolTip")
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.MainGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("MainGrid.EmbeddedNavigator.ToolTipTitle")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.codecmbeditor, Me.DefaultTextEditor, Me.PriceCmbEditor, Me.PriceTxtEditor, Me.DisPerTextEditor, Me.QuantityTextEditor, Me.InvoiceCmbEditor})
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FooterPanel.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FooterPanel.Image = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseForeColor = True
        resources.ApplyResources(Me.MainGridView, "MainGridView")
        Me.MainGridView.DetailHeight = 431
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsNavigation.AutoMoveRowFocus = False
        Me.MainGridView.OptionsNavigation.UseTabKey = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'codecmbeditor
        '
        resources.ApplyResources(Me.codecmbeditor, "codecmbeditor")
        Me.codecmbeditor.Appearance.BackColor = CType(resources.GetObject("codecmbeditor.Appearance.BackColor"), System.Drawing.Color)
        Me.codecmbeditor.Appearance.FontSizeDelta = CType(resources.GetObject("codecmbeditor.Appearance.FontSizeDelta"), Integer)
        Me.codecmbeditor.Appearance.FontStyleDelta = CType(resources.GetObject("codecmbeditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.codecmbeditor.Appearance.GradientMode = CType(resources.GetObject("codecmbeditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.codecmbeditor.Appearance.Image = CType(resources.GetObject("codecmbeditor.Appearance.Image"), System.Drawing.Image)
        Me.codecmbeditor.Appearance.Options.UseBackColor = True
        Me.codecmbeditor.Appearance.Options.UseTextOptions = True
        Me.codecmbeditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.codecmbeditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("codecmbeditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.codecmbeditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.codecmbeditor.DisplayMember = "Code"
        Me.codecmbeditor.Name = "codecmbeditor"
        Me.codecmbeditor.ShowHeader = False
        Me.codecmbeditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.codecmbeditor.ValueMember = "Code"
        '
        'DefaultTextEditor
        '
        resources.ApplyResources(Me.DefaultTextEditor, "DefaultTextEditor")
        Me.DefaultTextEditor.Appearance.BackColor = CType(resources.GetObject("DefaultTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DefaultTextEditor.Appearance.FontSizeDelta = CType(resources.GetObject("DefaultTextEditor.Appearance.FontSizeDelta"), Integer)
        Me.DefaultTextEditor.Appearance.FontStyleDelta = CType(resources.GetObject("DefaultTextEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.DefaultTextEditor.Appearance.GradientMode = CType(resources.GetObject("DefaultTextEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DefaultTextEditor.Appearance.Image = CType(resources.GetObject("DefaultTextEditor.Appearance.Image"), System.Drawing.Image)
        Me.DefaultTextEditor.Appearance.Options.UseBackColor = True
        Me.DefaultTextEditor.Appearance.Options.UseTextOptions = True
        Me.DefaultTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DefaultTextEditor.Mask.AutoComplete = CType(resources.GetObject("DefaultTextEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DefaultTextEditor.Mask.BeepOnError = CType(resources.GetObject("DefaultTextEditor.Mask.BeepOnError"), Boolean)
        Me.DefaultTextEditor.Mask.EditMask = resources.GetString("DefaultTextEditor.Mask.EditMask")
        Me.DefaultTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DefaultTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DefaultTextEditor.Mask.MaskType = CType(resources.GetObject("DefaultTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DefaultTextEditor.Mask.PlaceHolder = CType(resources.GetObject("DefaultTextEditor.Mask.PlaceHolder"), Char)
        Me.DefaultTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DefaultTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DefaultTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DefaultTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DefaultTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DefaultTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DefaultTextEditor.Name = "DefaultTextEditor"
        '
        'PriceCmbEditor
        '
        resources.ApplyResources(Me.PriceCmbEditor, "PriceCmbEditor")
        Me.PriceCmbEditor.Appearance.BackColor = CType(resources.GetObject("PriceCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceCmbEditor.Appearance.FontSizeDelta = CType(resources.GetObject("PriceCmbEditor.Appearance.FontSizeDelta"), Integer)
        Me.PriceCmbEditor.Appearance.FontStyleDelta = CType(resources.GetObject("PriceCmbEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PriceCmbEditor.Appearance.GradientMode = CType(resources.GetObject("PriceCmbEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PriceCmbEditor.Appearance.Image = CType(resources.GetObject("PriceCmbEditor.Appearance.Image"), System.Drawing.Image)
        Me.PriceCmbEditor.Appearance.Options.UseBackColor = True
        Me.PriceCmbEditor.Appearance.Options.UseTextOptions = True
        Me.PriceCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PriceCmbEditor.AppearanceDropDown.FontSizeDelta = CType(resources.GetObject("PriceCmbEditor.AppearanceDropDown.FontSizeDelta"), Integer)
        Me.PriceCmbEditor.AppearanceDropDown.FontStyleDelta = CType(resources.GetObject("PriceCmbEditor.AppearanceDropDown.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PriceCmbEditor.AppearanceDropDown.GradientMode = CType(resources.GetObject("PriceCmbEditor.AppearanceDropDown.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PriceCmbEditor.AppearanceDropDown.Image = CType(resources.GetObject("PriceCmbEditor.AppearanceDropDown.Image"), System.Drawing.Image)
        Me.PriceCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.PriceCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PriceCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PriceCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PriceCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.PriceCmbEditor.EditFormat.FormatString = "c"
        Me.PriceCmbEditor.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceCmbEditor.Name = "PriceCmbEditor"
        '
        'PriceTxtEditor
        '
        resources.ApplyResources(Me.PriceTxtEditor, "PriceTxtEditor")
        Me.PriceTxtEditor.Appearance.BackColor = CType(resources.GetObject("PriceTxtEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceTxtEditor.Appearance.FontSizeDelta = CType(resources.GetObject("PriceTxtEditor.Appearance.FontSizeDelta"), Integer)
        Me.PriceTxtEditor.Appearance.FontStyleDelta = CType(resources.GetObject("PriceTxtEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.PriceTxtEditor.Appearance.GradientMode = CType(resources.GetObject("PriceTxtEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.PriceTxtEditor.Appearance.Image = CType(resources.GetObject("PriceTxtEditor.Appearance.Image"), System.Drawing.Image)
        Me.PriceTxtEditor.Appearance.Options.UseBackColor = True
        Me.PriceTxtEditor.Appearance.Options.UseTextOptions = True
        Me.PriceTxtEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PriceTxtEditor.Mask.AutoComplete = CType(resources.GetObject("PriceTxtEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.PriceTxtEditor.Mask.BeepOnError = CType(resources.GetObject("PriceTxtEditor.Mask.BeepOnError"), Boolean)
        Me.PriceTxtEditor.Mask.EditMask = resources.GetString("PriceTxtEditor.Mask.EditMask")
        Me.PriceTxtEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("PriceTxtEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.PriceTxtEditor.Mask.MaskType = CType(resources.GetObject("PriceTxtEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PriceTxtEditor.Mask.PlaceHolder = CType(resources.GetObject("PriceTxtEditor.Mask.PlaceHolder"), Char)
        Me.PriceTxtEditor.Mask.SaveLiteral = CType(resources.GetObject("PriceTxtEditor.Mask.SaveLiteral"), Boolean)
        Me.PriceTxtEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("PriceTxtEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.PriceTxtEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PriceTxtEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PriceTxtEditor.Name = "PriceTxtEditor"
        '
        'DisPerTextEditor
        '
        resources.ApplyResources(Me.DisPerTextEditor, "DisPerTextEditor")
        Me.DisPerTextEditor.Appearance.BackColor = CType(resources.GetObject("DisPerTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DisPerTextEditor.Appearance.FontSizeDelta = CType(resources.GetObject("DisPerTextEditor.Appearance.FontSizeDelta"), Integer)
        Me.DisPerTextEditor.Appearance.FontStyleDelta = CType(resources.GetObject("DisPerTextEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.DisPerTextEditor.Appearance.GradientMode = CType(resources.GetObject("DisPerTextEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.DisPerTextEditor.Appearance.Image = CType(resources.GetObject("DisPerTextEditor.Appearance.Image"), System.Drawing.Image)
        Me.DisPerTextEditor.Appearance.Options.UseBackColor = True
        Me.DisPerTextEditor.Appearance.Options.UseTextOptions = True
        Me.DisPerTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DisPerTextEditor.Mask.AutoComplete = CType(resources.GetObject("DisPerTextEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DisPerTextEditor.Mask.BeepOnError = CType(resources.GetObject("DisPerTextEditor.Mask.BeepOnError"), Boolean)
        Me.DisPerTextEditor.Mask.EditMask = resources.GetString("DisPerTextEditor.Mask.EditMask")
        Me.DisPerTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DisPerTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DisPerTextEditor.Mask.MaskType = CType(resources.GetObject("DisPerTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DisPerTextEditor.Mask.PlaceHolder = CType(resources.GetObject("DisPerTextEditor.Mask.PlaceHolder"), Char)
        Me.DisPerTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DisPerTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DisPerTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DisPerTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DisPerTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DisPerTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DisPerTextEditor.Name = "DisPerTextEditor"
        '
        'QuantityTextEditor
        '
        resources.ApplyResources(Me.QuantityTextEditor, "QuantityTextEditor")
        Me.QuantityTextEditor.Appearance.FontSizeDelta = CType(resources.GetObject("QuantityTextEditor.Appearance.FontSizeDelta"), Integer)
        Me.QuantityTextEditor.Appearance.FontStyleDelta = CType(resources.GetObject("QuantityTextEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.QuantityTextEditor.Appearance.GradientMode = CType(resources.GetObject("QuantityTextEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.QuantityTextEditor.Appearance.Image = CType(resources.GetObject("QuantityTextEditor.Appearance.Image"), System.Drawing.Image)
        Me.QuantityTextEditor.Appearance.Options.UseBackColor = True
        Me.QuantityTextEditor.Mask.AutoComplete = CType(resources.GetObject("QuantityTextEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.QuantityTextEditor.Mask.BeepOnError = CType(resources.GetObject("QuantityTextEditor.Mask.BeepOnError"), Boolean)
        Me.QuantityTextEditor.Mask.EditMask = resources.GetString("QuantityTextEditor.Mask.EditMask")
        Me.QuantityTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("QuantityTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.QuantityTextEditor.Mask.MaskType = CType(resources.GetObject("QuantityTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.QuantityTextEditor.Mask.PlaceHolder = CType(resources.GetObject("QuantityTextEditor.Mask.PlaceHolder"), Char)
        Me.QuantityTextEditor.Mask.SaveLiteral = CType(resources.GetObject("QuantityTextEditor.Mask.SaveLiteral"), Boolean)
        Me.QuantityTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("QuantityTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.QuantityTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("QuantityTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.QuantityTextEditor.Name = "QuantityTextEditor"
        '
        'InvoiceCmbEditor
        '
        resources.ApplyResources(Me.InvoiceCmbEditor, "InvoiceCmbEditor")
        Me.InvoiceCmbEditor.Appearance.BackColor = CType(resources.GetObject("InvoiceCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.InvoiceCmbEditor.Appearance.BackColor2 = CType(resources.GetObject("InvoiceCmbEditor.Appearance.BackColor2"), System.Drawing.Color)
        Me.InvoiceCmbEditor.Appearance.FontSizeDelta = CType(resources.GetObject("InvoiceCmbEditor.Appearance.FontSizeDelta"), Integer)
        Me.InvoiceCmbEditor.Appearance.FontStyleDelta = CType(resources.GetObject("InvoiceCmbEditor.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.InvoiceCmbEditor.Appearance.GradientMode = CType(resources.GetObject("InvoiceCmbEditor.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.InvoiceCmbEditor.Appearance.Image = CType(resources.GetObject("InvoiceCmbEditor.Appearance.Image"), System.Drawing.Image)
        Me.InvoiceCmbEditor.Appearance.Options.UseBackColor = True
        Me.InvoiceCmbEditor.Appearance.Options.UseTextOptions = True
        Me.InvoiceCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.InvoiceCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("InvoiceCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.InvoiceCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.InvoiceCmbEditor.DisplayMember = "CustomerName"
        Me.InvoiceCmbEditor.Name = "InvoiceCmbEditor"
        Me.InvoiceCmbEditor.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.InvoiceCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.InvoiceCmbEditor.ValueMember = "InvoiceSerialCode"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        resources.ApplyResources(Me.RepositoryItemGridLookUpEdit1View, "RepositoryItemGridLookUpEdit1View")
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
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
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = True
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        '
        'GoodInfoLay
        '
        resources.ApplyResources(Me.GoodInfoLay, "GoodInfoLay")
        Me.GoodInfoLay.Control = Me.GoodInfo
        Me.GoodInfoLay.ImageOptions.ImageIndex = CType(resources.GetObject("GoodInfoLay.ImageOptions.ImageIndex"), Integer)
        Me.GoodInfoLay.ImageOptions.SvgImage = CType(resources.GetObject("GoodInfoLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodInfoLay.Location = New System.Drawing.Point(842, 158)
        Me.GoodInfoLay.Name = "GoodInfoLay"
        Me.GoodInfoLay.Size = New System.Drawing.Size(343, 349)
        Me.GoodInfoLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodInfoLay.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodListGL, Me.InfoGL, Me.GroupFieldsLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1205, 527)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.FontSizeDelta = CType(resources.GetObject("GoodListGL.AppearanceGroup.FontSizeDelta"), Integer)
        Me.GoodListGL.AppearanceGroup.FontStyleDelta = CType(resources.GetObject("GoodListGL.AppearanceGroup.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GoodListGL.AppearanceGroup.GradientMode = CType(resources.GetObject("GoodListGL.AppearanceGroup.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GoodListGL.AppearanceGroup.Image = CType(resources.GetObject("GoodListGL.AppearanceGroup.Image"), System.Drawing.Image)
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.BackgroundImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.BackgroundImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.CaptionImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.CaptionImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.CaptionImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.ContentImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.ContentImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.ContentImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.GridLayoutManagerLay})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 146)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(1185, 361)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Left
        '
        'MainGridLay
        '
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.ImageOptions.ImageIndex = CType(resources.GetObject("MainGridLay.ImageOptions.ImageIndex"), Integer)
        Me.MainGridLay.ImageOptions.SvgImage = CType(resources.GetObject("MainGridLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.MainGridLay.Location = New System.Drawing.Point(0, 32)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1136, 306)
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'GridLayoutManagerLay
        '
        resources.ApplyResources(Me.GridLayoutManagerLay, "GridLayoutManagerLay")
        Me.GridLayoutManagerLay.Control = Me.GridLayoutManagerCTRL1
        Me.GridLayoutManagerLay.ImageOptions.ImageIndex = CType(resources.GetObject("GridLayoutManagerLay.ImageOptions.ImageIndex"), Integer)
        Me.GridLayoutManagerLay.ImageOptions.SvgImage = CType(resources.GetObject("GridLayoutManagerLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridLayoutManagerLay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerLay.MaxSize = New System.Drawing.Size(0, 32)
        Me.GridLayoutManagerLay.MinSize = New System.Drawing.Size(218, 32)
        Me.GridLayoutManagerLay.Name = "GridLayoutManagerLay"
        Me.GridLayoutManagerLay.Size = New System.Drawing.Size(1136, 32)
        Me.GridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.GridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerLay.TextVisible = False
        '
        'InfoGL
        '
        Me.InfoGL.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("InfoGL.BackgroundImageOptions.ImageIndex"), Integer)
        Me.InfoGL.BackgroundImageOptions.SvgImage = CType(resources.GetObject("InfoGL.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGL.CaptionImageOptions.ImageIndex = CType(resources.GetObject("InfoGL.CaptionImageOptions.ImageIndex"), Integer)
        Me.InfoGL.CaptionImageOptions.SvgImage = CType(resources.GetObject("InfoGL.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGL.ContentImageOptions.ImageIndex = CType(resources.GetObject("InfoGL.ContentImageOptions.ImageIndex"), Integer)
        Me.InfoGL.ContentImageOptions.SvgImage = CType(resources.GetObject("InfoGL.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.DistributorLay, Me.DriverLay, Me.CommentLay, Me.NumberLay, Me.CarLay, Me.LayoutControlItem1})
        Me.InfoGL.Location = New System.Drawing.Point(350, 0)
        Me.InfoGL.Name = "InfoGL"
        Me.InfoGL.Size = New System.Drawing.Size(835, 146)
        resources.ApplyResources(Me.InfoGL, "InfoGL")
        Me.InfoGL.TextVisible = False
        '
        'DateLay
        '
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.ImageOptions.ImageIndex = CType(resources.GetObject("DateLay.ImageOptions.ImageIndex"), Integer)
        Me.DateLay.ImageOptions.SvgImage = CType(resources.GetObject("DateLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DateLay.Location = New System.Drawing.Point(0, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(0, 30)
        Me.DateLay.MinSize = New System.Drawing.Size(163, 30)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(233, 30)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.DateLay.TextSize = New System.Drawing.Size(70, 16)
        '
        'DistributorLay
        '
        resources.ApplyResources(Me.DistributorLay, "DistributorLay")
        Me.DistributorLay.Control = Me.DistributorCmb
        Me.DistributorLay.ImageOptions.ImageIndex = CType(resources.GetObject("DistributorLay.ImageOptions.ImageIndex"), Integer)
        Me.DistributorLay.ImageOptions.SvgImage = CType(resources.GetObject("DistributorLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DistributorLay.Location = New System.Drawing.Point(233, 30)
        Me.DistributorLay.Name = "DistributorLay"
        Me.DistributorLay.Size = New System.Drawing.Size(578, 26)
        Me.DistributorLay.TextSize = New System.Drawing.Size(70, 16)
        '
        'DriverLay
        '
        resources.ApplyResources(Me.DriverLay, "DriverLay")
        Me.DriverLay.Control = Me.DriverCMB
        Me.DriverLay.ImageOptions.ImageIndex = CType(resources.GetObject("DriverLay.ImageOptions.ImageIndex"), Integer)
        Me.DriverLay.ImageOptions.SvgImage = CType(resources.GetObject("DriverLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DriverLay.Location = New System.Drawing.Point(233, 0)
        Me.DriverLay.Name = "DriverLay"
        Me.DriverLay.Size = New System.Drawing.Size(578, 30)
        Me.DriverLay.TextSize = New System.Drawing.Size(70, 16)
        '
        'CommentLay
        '
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.ImageOptions.ImageIndex = CType(resources.GetObject("CommentLay.ImageOptions.ImageIndex"), Integer)
        Me.CommentLay.ImageOptions.SvgImage = CType(resources.GetObject("CommentLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CommentLay.Location = New System.Drawing.Point(0, 96)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(811, 26)
        Me.CommentLay.TextSize = New System.Drawing.Size(70, 16)
        '
        'NumberLay
        '
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.ImageOptions.ImageIndex = CType(resources.GetObject("NumberLay.ImageOptions.ImageIndex"), Integer)
        Me.NumberLay.ImageOptions.SvgImage = CType(resources.GetObject("NumberLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.NumberLay.Location = New System.Drawing.Point(0, 30)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(233, 26)
        Me.NumberLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.NumberLay.TextSize = New System.Drawing.Size(45, 16)
        Me.NumberLay.TextToControlDistance = 5
        '
        'CarLay
        '
        resources.ApplyResources(Me.CarLay, "CarLay")
        Me.CarLay.Control = Me.CarCmb
        Me.CarLay.ImageOptions.ImageIndex = CType(resources.GetObject("CarLay.ImageOptions.ImageIndex"), Integer)
        Me.CarLay.ImageOptions.SvgImage = CType(resources.GetObject("CarLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CarLay.Location = New System.Drawing.Point(0, 56)
        Me.CarLay.Name = "CarLay"
        Me.CarLay.Size = New System.Drawing.Size(768, 40)
        Me.CarLay.TextSize = New System.Drawing.Size(70, 16)
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.AddCarBtn
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(768, 56)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(43, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'GroupFieldsLay
        '
        Me.GroupFieldsLay.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("GroupFieldsLay.BackgroundImageOptions.ImageIndex"), Integer)
        Me.GroupFieldsLay.BackgroundImageOptions.SvgImage = CType(resources.GetObject("GroupFieldsLay.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GroupFieldsLay.CaptionImageOptions.ImageIndex = CType(resources.GetObject("GroupFieldsLay.CaptionImageOptions.ImageIndex"), Integer)
        Me.GroupFieldsLay.CaptionImageOptions.SvgImage = CType(resources.GetObject("GroupFieldsLay.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GroupFieldsLay.ContentImageOptions.ImageIndex = CType(resources.GetObject("GroupFieldsLay.ContentImageOptions.ImageIndex"), Integer)
        Me.GroupFieldsLay.ContentImageOptions.SvgImage = CType(resources.GetObject("GroupFieldsLay.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GroupFieldsLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.Field3Lay, Me.Field2Lay, Me.Field1Lay})
        Me.GroupFieldsLay.Location = New System.Drawing.Point(0, 0)
        Me.GroupFieldsLay.Name = "GroupFieldsLay"
        Me.GroupFieldsLay.Size = New System.Drawing.Size(350, 146)
        resources.ApplyResources(Me.GroupFieldsLay, "GroupFieldsLay")
        '
        'Field3Lay
        '
        resources.ApplyResources(Me.Field3Lay, "Field3Lay")
        Me.Field3Lay.Control = Me.Field3Box
        Me.Field3Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field3Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field3Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field3Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field3Lay.Location = New System.Drawing.Point(0, 52)
        Me.Field3Lay.Name = "Field3Lay"
        Me.Field3Lay.Size = New System.Drawing.Size(326, 46)
        Me.Field3Lay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.Field3Lay.TextSize = New System.Drawing.Size(38, 16)
        Me.Field3Lay.TextToControlDistance = 5
        '
        'Field2Lay
        '
        resources.ApplyResources(Me.Field2Lay, "Field2Lay")
        Me.Field2Lay.Control = Me.Field2Box
        Me.Field2Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field2Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field2Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field2Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field2Lay.Location = New System.Drawing.Point(0, 26)
        Me.Field2Lay.Name = "Field2Lay"
        Me.Field2Lay.Size = New System.Drawing.Size(326, 26)
        Me.Field2Lay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.Field2Lay.TextSize = New System.Drawing.Size(38, 16)
        Me.Field2Lay.TextToControlDistance = 5
        '
        'Field1Lay
        '
        resources.ApplyResources(Me.Field1Lay, "Field1Lay")
        Me.Field1Lay.Control = Me.Field1Box
        Me.Field1Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field1Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field1Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field1Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field1Lay.Location = New System.Drawing.Point(0, 0)
        Me.Field1Lay.Name = "Field1Lay"
        Me.Field1Lay.Size = New System.Drawing.Size(326, 26)
        Me.Field1Lay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.Field1Lay.TextSize = New System.Drawing.Size(38, 16)
        Me.Field1Lay.TextToControlDistance = 5
        '
        'عملیاتToolStripMenuItem
        '
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ردیفجدیدToolStripMenuItem, Me.قیمتگذاریمجددToolStripMenuItem, Me.ToolStripMenuItem1, Me.بازیابیاطلاعاتفاکتورToolStripMenuItem, Me.جدیدکردناطلاعاتToolStripMenuItem, Me.ToolStripSeparator2, Me.چاپفاکتورقبلیToolStripMenuItem4, Me.چاپقبلیکاملToolStripMenuItem4, Me.مشاهدهفاکتورقبلیToolStripMenuItem5, Me.تغییرفاکتورقبلیToolStripMenuItem, Me.تغییرفاکتورمشخصToolStripMenuItem, Me.حذففاکتورمشخصToolStripMenuItem, Me.ToolStripSeparator5, Me.جدیدکردناطلاعاتردیفToolStripMenuItem, Me.مشخصاتکالاToolStripMenuItem})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        '
        'ردیفجدیدToolStripMenuItem
        '
        resources.ApplyResources(Me.ردیفجدیدToolStripMenuItem, "ردیفجدیدToolStripMenuItem")
        Me.ردیفجدیدToolStripMenuItem.Name = "ردیفجدیدToolStripMenuItem"
        '
        'قیمتگذاریمجددToolStripMenuItem
        '
        resources.ApplyResources(Me.قیمتگذاریمجددToolStripMenuItem, "قیمتگذاریمجددToolStripMenuItem")
        Me.قیمتگذاریمجددToolStripMenuItem.Name = "قیمتگذاریمجددToolStripMenuItem"
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'بازیابیاطلاعاتفاکتورToolStripMenuItem
        '
        resources.ApplyResources(Me.بازیابیاطلاعاتفاکتورToolStripMenuItem, "بازیابیاطلاعاتفاکتورToolStripMenuItem")
        Me.بازیابیاطلاعاتفاکتورToolStripMenuItem.Name = "بازیابیاطلاعاتفاکتورToolStripMenuItem"
        '
        'جدیدکردناطلاعاتToolStripMenuItem
        '
        resources.ApplyResources(Me.جدیدکردناطلاعاتToolStripMenuItem, "جدیدکردناطلاعاتToolStripMenuItem")
        Me.جدیدکردناطلاعاتToolStripMenuItem.Name = "جدیدکردناطلاعاتToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'چاپفاکتورقبلیToolStripMenuItem4
        '
        resources.ApplyResources(Me.چاپفاکتورقبلیToolStripMenuItem4, "چاپفاکتورقبلیToolStripMenuItem4")
        Me.چاپفاکتورقبلیToolStripMenuItem4.Name = "چاپفاکتورقبلیToolStripMenuItem4"
        '
        'چاپقبلیکاملToolStripMenuItem4
        '
        resources.ApplyResources(Me.چاپقبلیکاملToolStripMenuItem4, "چاپقبلیکاملToolStripMenuItem4")
        Me.چاپقبلیکاملToolStripMenuItem4.Name = "چاپقبلیکاملToolStripMenuItem4"
        '
        'مشاهدهفاکتورقبلیToolStripMenuItem5
        '
        resources.ApplyResources(Me.مشاهدهفاکتورقبلیToolStripMenuItem5, "مشاهدهفاکتورقبلیToolStripMenuItem5")
        Me.مشاهدهفاکتورقبلیToolStripMenuItem5.Name = "مشاهدهفاکتورقبلیToolStripMenuItem5"
        '
        'تغییرفاکتورقبلیToolStripMenuItem
        '
        resources.ApplyResources(Me.تغییرفاکتورقبلیToolStripMenuItem, "تغییرفاکتورقبلیToolStripMenuItem")
        Me.تغییرفاکتورقبلیToolStripMenuItem.Name = "تغییرفاکتورقبلیToolStripMenuItem"
        '
        'تغییرفاکتورمشخصToolStripMenuItem
        '
        resources.ApplyResources(Me.تغییرفاکتورمشخصToolStripMenuItem, "تغییرفاکتورمشخصToolStripMenuItem")
        Me.تغییرفاکتورمشخصToolStripMenuItem.Name = "تغییرفاکتورمشخصToolStripMenuItem"
        '
        'حذففاکتورمشخصToolStripMenuItem
        '
        resources.ApplyResources(Me.حذففاکتورمشخصToolStripMenuItem, "حذففاکتورمشخصToolStripMenuItem")
        Me.حذففاکتورمشخصToolStripMenuItem.Name = "حذففاکتورمشخصToolStripMenuItem"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'جدیدکردناطلاعاتردیفToolStripMenuItem
        '
        resources.ApplyResources(Me.جدیدکردناطلاعاتردیفToolStripMenuItem, "جدیدکردناطلاعاتردیفToolStripMenuItem")
        Me.جدیدکردناطلاعاتردیفToolStripMenuItem.Name = "جدیدکردناطلاعاتردیفToolStripMenuItem"
        '
        'مشخصاتکالاToolStripMenuItem
        '
        resources.ApplyResources(Me.مشخصاتکالاToolStripMenuItem, "مشخصاتکالاToolStripMenuItem")
        Me.مشخصاتکالاToolStripMenuItem.Name = "مشخصاتکالاToolStripMenuItem"
        '
        'گزارشاتToolStripMenuItem
        '
        resources.ApplyResources(Me.گزارشاتToolStripMenuItem, "گزارشاتToolStripMenuItem")
        Me.گزارشاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.گزارشکالاToolStripMenuItem, Me.گزارششخصوکالاToolStripMenuItem, Me.ToolStripMenuItem4, Me.گزارشاتوماتیکبازشودToolStripMenuItem, Me.جستجوودرجآخریناطلاعاتToolStripMenuItem})
        Me.گزارشاتToolStripMenuItem.Name = "گزارشاتToolStripMenuItem"
        '
        'گزارشکالاToolStripMenuItem
        '
        resources.ApplyResources(Me.گزارشکالاToolStripMenuItem, "گزارشکالاToolStripMenuItem")
        Me.گزارشکالاToolStripMenuItem.Name = "گزارشکالاToolStripMenuItem"
        '
        'گزارششخصوکالاToolStripMenuItem
        '
        resources.ApplyResources(Me.گزارششخصوکالاToolStripMenuItem, "گزارششخصوکالاToolStripMenuItem")
        Me.گزارششخصوکالاToolStripMenuItem.Name = "گزارششخصوکالاToolStripMenuItem"
        '
        'ToolStripMenuItem4
        '
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'گزارشاتوماتیکبازشودToolStripMenuItem
        '
        resources.ApplyResources(Me.گزارشاتوماتیکبازشودToolStripMenuItem, "گزارشاتوماتیکبازشودToolStripMenuItem")
        Me.گزارشاتوماتیکبازشودToolStripMenuItem.CheckOnClick = True
        Me.گزارشاتوماتیکبازشودToolStripMenuItem.Name = "گزارشاتوماتیکبازشودToolStripMenuItem"
        '
        'جستجوودرجآخریناطلاعاتToolStripMenuItem
        '
        resources.ApplyResources(Me.جستجوودرجآخریناطلاعاتToolStripMenuItem, "جستجوودرجآخریناطلاعاتToolStripMenuItem")
        Me.جستجوودرجآخریناطلاعاتToolStripMenuItem.Name = "جستجوودرجآخریناطلاعاتToolStripMenuItem"
        '
        'تنظیماتToolStripMenuItem
        '
        resources.ApplyResources(Me.تنظیماتToolStripMenuItem, "تنظیماتToolStripMenuItem")
        Me.تنظیماتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintActivateM, Me.اطلاعاتکالاToolStripMenuItem, Me.تغییرکالاToolStripMenuItem, Me.ToolStripSeparator6, Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM, Me.ToolStripSeparator4})
        Me.تنظیماتToolStripMenuItem.Name = "تنظیماتToolStripMenuItem"
        '
        'PrintActivateM
        '
        resources.ApplyResources(Me.PrintActivateM, "PrintActivateM")
        Me.PrintActivateM.Checked = True
        Me.PrintActivateM.CheckOnClick = True
        Me.PrintActivateM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintActivateM.Name = "PrintActivateM"
        '
        'اطلاعاتکالاToolStripMenuItem
        '
        resources.ApplyResources(Me.اطلاعاتکالاToolStripMenuItem, "اطلاعاتکالاToolStripMenuItem")
        Me.اطلاعاتکالاToolStripMenuItem.CheckOnClick = True
        Me.اطلاعاتکالاToolStripMenuItem.Name = "اطلاعاتکالاToolStripMenuItem"
        '
        'تغییرکالاToolStripMenuItem
        '
        resources.ApplyResources(Me.تغییرکالاToolStripMenuItem, "تغییرکالاToolStripMenuItem")
        Me.تغییرکالاToolStripMenuItem.CheckOnClick = True
        Me.تغییرکالاToolStripMenuItem.Name = "تغییرکالاToolStripMenuItem"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'SelectPrintLayoutM
        '
        resources.ApplyResources(Me.SelectPrintLayoutM, "SelectPrintLayoutM")
        Me.SelectPrintLayoutM.Name = "SelectPrintLayoutM"
        '
        'PrintLayoutsManagerM
        '
        resources.ApplyResources(Me.PrintLayoutsManagerM, "PrintLayoutsManagerM")
        Me.PrintLayoutsManagerM.Name = "PrintLayoutsManagerM"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'DistributionForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PricingLayout)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.MainRibbon)
        Me.Name = "DistributionForm"
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricingLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PricingLayout.ResumeLayout(False)
        CType(Me.DistributorCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Visitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodGroup1RibbonCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodGroup2RibbonCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DriverCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTxtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupFieldsLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
