Partial Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TransferWareHoseForm))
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
        Me.DefaultWareHouseToCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.TransferLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.DefaultWareHouseFromCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.NumberBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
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
        Me.WareHouseFromCmbEditor = New RepositoryComboBox()
        Me.WareHouseToCmbEditor = New RepositoryComboBox()
        Me.PriceTxtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.QuantityTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DisPerTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GoodCmbEditor = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DateExpireEditor = New RepositoryComboBox()
        Me.DefaultDateexpireTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodInfoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InfoGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DefaultWareHouseToLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DefaultWareHouseFromLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainRibbon = New CustomRibbonControl()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.OkBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.FastPrintBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ViewPrintBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodReportBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.TempSaveBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RestoreTranferBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewRowBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintActivateChk = New DevExpress.XtraBars.BarCheckItem()
        Me.GoodEditAutoOpenCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.GoodReportAutoOpenCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.PrintLayOutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.TotalItemLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.TotalWeightLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.SaveMsgLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.ShortCutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MainRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.SaveRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OperationRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SettingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ShortCutRPB = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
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
        CType(Me.DefaultWareHouseToCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransferLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferLayout.SuspendLayout()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultWareHouseFromCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.WareHouseFromCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseToCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceTxtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultWareHouseToLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultWareHouseFromLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GoodInfo
        '
        resources.ApplyResources(Me.GoodInfo, "GoodInfo")
        Me.GoodInfo.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.GoodInfo.Name = "GoodInfo"
        Me.GoodInfo.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GoodInfo.OptionsBehavior.Editable = False
        Me.GoodInfo.OptionsBehavior.SmartExpand = False
        Me.GoodInfo.OptionsView.AutoScaleBands = True
        Me.GoodInfo.OptionsView.MinRowAutoHeight = 12
        Me.GoodInfo.OptionsView.ShowFocusedFrame = False
        Me.GoodInfo.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoSummary, Me.GoodInfoInfoTitle})
        '
        'GoodInfoSummary
        '
        Me.GoodInfoSummary.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoRemain, Me.GoodInfoLastFee, Me.GoodInfoLastDate, Me.GoodInfoLastSeller, Me.EditorRow1})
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
        'GoodInfoLastFee
        '
        resources.ApplyResources(Me.GoodInfoLastFee, "GoodInfoLastFee")
        Me.GoodInfoLastFee.Name = "GoodInfoLastFee"
        Me.GoodInfoLastFee.Properties.Caption = resources.GetString("GoodInfoLastFee.Properties.Caption")
        Me.GoodInfoLastFee.Properties.FieldName = "LastFee"
        Me.GoodInfoLastFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoLastDate
        '
        Me.GoodInfoLastDate.Name = "GoodInfoLastDate"
        Me.GoodInfoLastDate.Properties.Caption = resources.GetString("GoodInfoLastDate.Properties.Caption")
        Me.GoodInfoLastDate.Properties.FieldName = "LastDate"
        '
        'GoodInfoLastSeller
        '
        resources.ApplyResources(Me.GoodInfoLastSeller, "GoodInfoLastSeller")
        Me.GoodInfoLastSeller.Name = "GoodInfoLastSeller"
        Me.GoodInfoLastSeller.Properties.Caption = resources.GetString("GoodInfoLastSeller.Properties.Caption")
        Me.GoodInfoLastSeller.Properties.FieldName = "LastSeller"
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
        'DefaultWareHouseToCMB
        '
        resources.ApplyResources(Me.DefaultWareHouseToCMB, "DefaultWareHouseToCMB")
        Me.DefaultWareHouseToCMB.EnterMoveNextControl = True
        Me.DefaultWareHouseToCMB.Name = "DefaultWareHouseToCMB"
        Me.DefaultWareHouseToCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DefaultWareHouseToCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DefaultWareHouseToCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DefaultWareHouseToCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.DefaultWareHouseToCMB.Properties.DisplayMember = "Title"
        Me.DefaultWareHouseToCMB.Properties.ShowHeader = False
        Me.DefaultWareHouseToCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DefaultWareHouseToCMB.Properties.UseCtrlScroll = True
        Me.DefaultWareHouseToCMB.Properties.ValueMember = "SysCode"
        Me.DefaultWareHouseToCMB.StyleController = Me.TransferLayout
        '
        'TransferLayout
        '
        Me.TransferLayout.AllowCustomization = False
        Me.TransferLayout.Controls.Add(Me.GoodInfo)
        Me.TransferLayout.Controls.Add(Me.CommentBox)
        Me.TransferLayout.Controls.Add(Me.DefaultWareHouseToCMB)
        Me.TransferLayout.Controls.Add(Me.DefaultWareHouseFromCMB)
        Me.TransferLayout.Controls.Add(Me.NumberBox)
        Me.TransferLayout.Controls.Add(Me.DateBox)
        Me.TransferLayout.Controls.Add(Me.MainGrid)
        Me.TransferLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        resources.ApplyResources(Me.TransferLayout, "TransferLayout")
        Me.TransferLayout.Name = "TransferLayout"
        Me.TransferLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(814, 125, 812, 500))
        Me.TransferLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.TransferLayout.Root = Me.LayoutControlGroup1
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.StyleController = Me.TransferLayout
        '
        'DefaultWareHouseFromCMB
        '
        resources.ApplyResources(Me.DefaultWareHouseFromCMB, "DefaultWareHouseFromCMB")
        Me.DefaultWareHouseFromCMB.EnterMoveNextControl = True
        Me.DefaultWareHouseFromCMB.Name = "DefaultWareHouseFromCMB"
        Me.DefaultWareHouseFromCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DefaultWareHouseFromCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DefaultWareHouseFromCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DefaultWareHouseFromCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.DefaultWareHouseFromCMB.Properties.DisplayMember = "Title"
        Me.DefaultWareHouseFromCMB.Properties.ShowHeader = False
        Me.DefaultWareHouseFromCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DefaultWareHouseFromCMB.Properties.UseCtrlScroll = True
        Me.DefaultWareHouseFromCMB.Properties.ValueMember = "SysCode"
        Me.DefaultWareHouseFromCMB.StyleController = Me.TransferLayout
        '
        'NumberBox
        '
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("NumberBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.NumberBox.Properties.Mask.EditMask = resources.GetString("NumberBox.Properties.Mask.EditMask")
        Me.NumberBox.Properties.Mask.MaskType = CType(resources.GetObject("NumberBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumberBox.StyleController = Me.TransferLayout
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiOnly
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1389/11/18"
        Me.DateBox.MiladiDate = New Date(2011, 2, 7, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1389/11/18"
        '
        'MainGrid
        '
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.UnitCmbEditor, Me.ColorCmbEditor, Me.SizeCmbEditor, Me.VisitorRowCmbEditor, Me.SerialCmbEditor, Me.codecmbeditor, Me.DefaultTextEditor, Me.PriceCmbEditor, Me.WareHouseFromCmbEditor, Me.WareHouseToCmbEditor, Me.PriceTxtEditor, Me.QuantityTextEditor, Me.DisPerTextEditor, Me.GoodCmbEditor, Me.DateExpireEditor, Me.DefaultDateexpireTextEditor})
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.MainGridView.DetailHeight = 431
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
        Me.UnitCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.UnitCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.UnitCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.UnitCmbEditor, "UnitCmbEditor")
        Me.UnitCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UnitCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UnitCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.UnitCmbEditor.DropDownRows = 2
        Me.UnitCmbEditor.Name = "UnitCmbEditor"
        Me.UnitCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'ColorCmbEditor
        '
        Me.ColorCmbEditor.Appearance.BackColor = CType(resources.GetObject("ColorCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.ColorCmbEditor.Appearance.Options.UseBackColor = True
        Me.ColorCmbEditor.Appearance.Options.UseTextOptions = True
        Me.ColorCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColorCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.ColorCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColorCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ColorCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ColorCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.ColorCmbEditor.Name = "ColorCmbEditor"
        '
        'SizeCmbEditor
        '
        Me.SizeCmbEditor.Appearance.BackColor = CType(resources.GetObject("SizeCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SizeCmbEditor.Appearance.Options.UseBackColor = True
        Me.SizeCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SizeCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SizeCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SizeCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SizeCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SizeCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SizeCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SizeCmbEditor.Name = "SizeCmbEditor"
        '
        'VisitorRowCmbEditor
        '
        Me.VisitorRowCmbEditor.Appearance.BackColor = CType(resources.GetObject("VisitorRowCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.VisitorRowCmbEditor.Appearance.Options.UseBackColor = True
        Me.VisitorRowCmbEditor.Appearance.Options.UseTextOptions = True
        Me.VisitorRowCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.VisitorRowCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.VisitorRowCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.VisitorRowCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorRowCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorRowCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.VisitorRowCmbEditor.Name = "VisitorRowCmbEditor"
        '
        'SerialCmbEditor
        '
        Me.SerialCmbEditor.Appearance.BackColor = CType(resources.GetObject("SerialCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SerialCmbEditor.Appearance.Options.UseBackColor = True
        Me.SerialCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SerialCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SerialCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SerialCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.SerialCmbEditor, "SerialCmbEditor")
        Me.SerialCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SerialCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SerialCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SerialCmbEditor.Name = "SerialCmbEditor"
        '
        'codecmbeditor
        '
        Me.codecmbeditor.Appearance.BackColor = CType(resources.GetObject("codecmbeditor.Appearance.BackColor"), System.Drawing.Color)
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
        Me.DefaultTextEditor.Appearance.BackColor = CType(resources.GetObject("DefaultTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DefaultTextEditor.Appearance.Options.UseBackColor = True
        Me.DefaultTextEditor.Appearance.Options.UseTextOptions = True
        Me.DefaultTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.DefaultTextEditor, "DefaultTextEditor")
        Me.DefaultTextEditor.Name = "DefaultTextEditor"
        '
        'PriceCmbEditor
        '
        Me.PriceCmbEditor.Appearance.BackColor = CType(resources.GetObject("PriceCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceCmbEditor.Appearance.Options.UseBackColor = True
        Me.PriceCmbEditor.Appearance.Options.UseTextOptions = True
        Me.PriceCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.PriceCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.PriceCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.PriceCmbEditor, "PriceCmbEditor")
        Me.PriceCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PriceCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PriceCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.PriceCmbEditor.EditFormat.FormatString = "c"
        Me.PriceCmbEditor.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceCmbEditor.Name = "PriceCmbEditor"
        '
        'WareHouseFromCmbEditor
        '
        Me.WareHouseFromCmbEditor.Appearance.BackColor = CType(resources.GetObject("WareHouseFromCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WareHouseFromCmbEditor.Appearance.Options.UseBackColor = True
        Me.WareHouseFromCmbEditor.Appearance.Options.UseTextOptions = True
        Me.WareHouseFromCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.WareHouseFromCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.WareHouseFromCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.WareHouseFromCmbEditor, "WareHouseFromCmbEditor")
        Me.WareHouseFromCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WareHouseFromCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WareHouseFromCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.WareHouseFromCmbEditor.Name = "WareHouseFromCmbEditor"
        '
        'WareHouseToCmbEditor
        '
        Me.WareHouseToCmbEditor.Appearance.BackColor = CType(resources.GetObject("WareHouseToCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WareHouseToCmbEditor.Appearance.Options.UseBackColor = True
        Me.WareHouseToCmbEditor.Appearance.Options.UseTextOptions = True
        Me.WareHouseToCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.WareHouseToCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.WareHouseToCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.WareHouseToCmbEditor, "WareHouseToCmbEditor")
        Me.WareHouseToCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WareHouseToCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WareHouseToCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.WareHouseToCmbEditor.Name = "WareHouseToCmbEditor"
        '
        'PriceTxtEditor
        '
        Me.PriceTxtEditor.Appearance.BackColor = CType(resources.GetObject("PriceTxtEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceTxtEditor.Appearance.Options.UseBackColor = True
        Me.PriceTxtEditor.Appearance.Options.UseTextOptions = True
        Me.PriceTxtEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.PriceTxtEditor, "PriceTxtEditor")
        Me.PriceTxtEditor.Mask.EditMask = resources.GetString("PriceTxtEditor.Mask.EditMask")
        Me.PriceTxtEditor.Mask.MaskType = CType(resources.GetObject("PriceTxtEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PriceTxtEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PriceTxtEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PriceTxtEditor.Name = "PriceTxtEditor"
        '
        'QuantityTextEditor
        '
        Me.QuantityTextEditor.Appearance.BackColor = CType(resources.GetObject("QuantityTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.QuantityTextEditor.Appearance.Options.UseBackColor = True
        Me.QuantityTextEditor.Appearance.Options.UseTextOptions = True
        Me.QuantityTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.QuantityTextEditor, "QuantityTextEditor")
        Me.QuantityTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("QuantityTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.QuantityTextEditor.Name = "QuantityTextEditor"
        '
        'DisPerTextEditor
        '
        Me.DisPerTextEditor.Appearance.BackColor = CType(resources.GetObject("DisPerTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DisPerTextEditor.Appearance.Options.UseBackColor = True
        Me.DisPerTextEditor.Appearance.Options.UseTextOptions = True
        Me.DisPerTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.DisPerTextEditor, "DisPerTextEditor")
        Me.DisPerTextEditor.Mask.EditMask = resources.GetString("DisPerTextEditor.Mask.EditMask")
        Me.DisPerTextEditor.Mask.MaskType = CType(resources.GetObject("DisPerTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DisPerTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DisPerTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DisPerTextEditor.Name = "DisPerTextEditor"
        '
        'GoodCmbEditor
        '
        Me.GoodCmbEditor.Appearance.BackColor = CType(resources.GetObject("GoodCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.GoodCmbEditor.Appearance.BackColor2 = CType(resources.GetObject("GoodCmbEditor.Appearance.BackColor2"), System.Drawing.Color)
        Me.GoodCmbEditor.Appearance.Options.UseBackColor = True
        Me.GoodCmbEditor.Appearance.Options.UseTextOptions = True
        Me.GoodCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.GoodCmbEditor, "GoodCmbEditor")
        Me.GoodCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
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
        Me.DateExpireEditor.Appearance.Options.UseTextOptions = True
        Me.DateExpireEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DateExpireEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.DateExpireEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DateExpireEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateExpireEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateExpireEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.DateExpireEditor.Name = "DateExpireEditor"
        '
        'DefaultDateexpireTextEditor
        '
        Me.DefaultDateexpireTextEditor.Appearance.BackColor = CType(resources.GetObject("DefaultDateexpireTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DefaultDateexpireTextEditor.Appearance.Options.UseBackColor = True
        Me.DefaultDateexpireTextEditor.Appearance.Options.UseTextOptions = True
        Me.DefaultDateexpireTextEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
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
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = True
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SplitterItem1, Me.GoodListGL, Me.GoodInfoLay, Me.InfoGL})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1205, 527)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(827, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 507)
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.GridLayoutManagerLay})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 0)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(827, 507)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Bottom
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 32)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(778, 452)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'GridLayoutManagerLay
        '
        Me.GridLayoutManagerLay.Control = Me.GridLayoutManagerCTRL1
        Me.GridLayoutManagerLay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerLay.MaxSize = New System.Drawing.Size(0, 32)
        Me.GridLayoutManagerLay.MinSize = New System.Drawing.Size(218, 32)
        Me.GridLayoutManagerLay.Name = "GridLayoutManagerLay"
        Me.GridLayoutManagerLay.Size = New System.Drawing.Size(778, 32)
        Me.GridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.GridLayoutManagerLay, "GridLayoutManagerLay")
        Me.GridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerLay.TextVisible = False
        '
        'GoodInfoLay
        '
        Me.GoodInfoLay.Control = Me.GoodInfo
        Me.GoodInfoLay.Location = New System.Drawing.Point(842, 158)
        Me.GoodInfoLay.Name = "GoodInfoLay"
        Me.GoodInfoLay.Size = New System.Drawing.Size(343, 349)
        resources.ApplyResources(Me.GoodInfoLay, "GoodInfoLay")
        Me.GoodInfoLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodInfoLay.TextVisible = False
        '
        'InfoGL
        '
        Me.InfoGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CommentLay, Me.DefaultWareHouseToLay, Me.DefaultWareHouseFromLay, Me.NumberLay, Me.DateLay})
        Me.InfoGL.Location = New System.Drawing.Point(842, 0)
        Me.InfoGL.Name = "InfoGL"
        Me.InfoGL.Size = New System.Drawing.Size(343, 158)
        resources.ApplyResources(Me.InfoGL, "InfoGL")
        Me.InfoGL.TextVisible = False
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 108)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(58, 17)
        '
        'DefaultWareHouseToLay
        '
        Me.DefaultWareHouseToLay.Control = Me.DefaultWareHouseToCMB
        Me.DefaultWareHouseToLay.Location = New System.Drawing.Point(0, 82)
        Me.DefaultWareHouseToLay.Name = "DefaultWareHouseToLay"
        Me.DefaultWareHouseToLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.DefaultWareHouseToLay, "DefaultWareHouseToLay")
        Me.DefaultWareHouseToLay.TextSize = New System.Drawing.Size(58, 17)
        '
        'DefaultWareHouseFromLay
        '
        Me.DefaultWareHouseFromLay.Control = Me.DefaultWareHouseFromCMB
        Me.DefaultWareHouseFromLay.Location = New System.Drawing.Point(0, 56)
        Me.DefaultWareHouseFromLay.Name = "DefaultWareHouseFromLay"
        Me.DefaultWareHouseFromLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.DefaultWareHouseFromLay, "DefaultWareHouseFromLay")
        Me.DefaultWareHouseFromLay.TextSize = New System.Drawing.Size(58, 17)
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(0, 30)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(319, 26)
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.TextSize = New System.Drawing.Size(58, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(0, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(0, 30)
        Me.DateLay.MinSize = New System.Drawing.Size(163, 30)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(319, 30)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(58, 17)
        '
        'MainRibbon
        '
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.BarHeaderItem1, Me.OkBTN, Me.FastPrintBTN, Me.ViewPrintBTN, Me.PrintSettingBTN, Me.GoodReportBTN, Me.TempSaveBTN, Me.RestoreTranferBTN, Me.NewRowBTN, Me.PrintActivateChk, Me.GoodEditAutoOpenCHK, Me.GoodReportAutoOpenCHK, Me.PrintLayOutBTN, Me.BarButtonItem1, Me.BarStaticItem1, Me.TotalItemLBL, Me.BarStaticItem2, Me.TotalWeightLBL, Me.SaveMsgLBL, Me.BarButtonItem2, Me.ShortCutBTN})
        resources.ApplyResources(Me.MainRibbon, "MainRibbon")
        Me.MainRibbon.MaxItemId = 26
        Me.MainRibbon.Name = "MainRibbon"
        Me.MainRibbon.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.MainRP})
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
        Me.BarHeaderItem1.Id = 1
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'OkBTN
        '
        resources.ApplyResources(Me.OkBTN, "OkBTN")
        Me.OkBTN.Id = 5
        Me.OkBTN.ImageOptions.LargeImage = My.Resources.Resources.save_share
        Me.OkBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys))
        Me.OkBTN.Name = "OkBTN"
        Me.OkBTN.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'FastPrintBTN
        '
        resources.ApplyResources(Me.FastPrintBTN, "FastPrintBTN")
        Me.FastPrintBTN.Enabled = False
        Me.FastPrintBTN.Id = 6
        Me.FastPrintBTN.ImageOptions.Image = CType(resources.GetObject("FastPrintBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.FastPrintBTN.ImageOptions.LargeImage = CType(resources.GetObject("FastPrintBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FastPrintBTN.Name = "FastPrintBTN"
        '
        'ViewPrintBTN
        '
        resources.ApplyResources(Me.ViewPrintBTN, "ViewPrintBTN")
        Me.ViewPrintBTN.Enabled = False
        Me.ViewPrintBTN.Id = 7
        Me.ViewPrintBTN.ImageOptions.Image = CType(resources.GetObject("ViewPrintBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ViewPrintBTN.ImageOptions.LargeImage = CType(resources.GetObject("ViewPrintBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ViewPrintBTN.Name = "ViewPrintBTN"
        '
        'PrintSettingBTN
        '
        resources.ApplyResources(Me.PrintSettingBTN, "PrintSettingBTN")
        Me.PrintSettingBTN.Id = 8
        Me.PrintSettingBTN.ImageOptions.LargeImage = My.Resources.Resources.printsetting
        Me.PrintSettingBTN.Name = "PrintSettingBTN"
        Me.PrintSettingBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'GoodReportBTN
        '
        resources.ApplyResources(Me.GoodReportBTN, "GoodReportBTN")
        Me.GoodReportBTN.Id = 9
        Me.GoodReportBTN.ImageOptions.Image = CType(resources.GetObject("GoodReportBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodReportBTN.ImageOptions.LargeImage = CType(resources.GetObject("GoodReportBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodReportBTN.Name = "GoodReportBTN"
        Me.GoodReportBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'TempSaveBTN
        '
        resources.ApplyResources(Me.TempSaveBTN, "TempSaveBTN")
        Me.TempSaveBTN.Id = 10
        Me.TempSaveBTN.ImageOptions.Image = CType(resources.GetObject("TempSaveBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.TempSaveBTN.ImageOptions.LargeImage = CType(resources.GetObject("TempSaveBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TempSaveBTN.Name = "TempSaveBTN"
        Me.TempSaveBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.TempSaveBTN.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'RestoreTranferBTN
        '
        resources.ApplyResources(Me.RestoreTranferBTN, "RestoreTranferBTN")
        Me.RestoreTranferBTN.Id = 11
        Me.RestoreTranferBTN.ImageOptions.Image = CType(resources.GetObject("RestoreTranferBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RestoreTranferBTN.ImageOptions.LargeImage = CType(resources.GetObject("RestoreTranferBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RestoreTranferBTN.Name = "RestoreTranferBTN"
        Me.RestoreTranferBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'NewRowBTN
        '
        resources.ApplyResources(Me.NewRowBTN, "NewRowBTN")
        Me.NewRowBTN.Id = 12
        Me.NewRowBTN.ImageOptions.Image = CType(resources.GetObject("NewRowBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewRowBTN.ImageOptions.LargeImage = CType(resources.GetObject("NewRowBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.NewRowBTN.Name = "NewRowBTN"
        Me.NewRowBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.PrintActivateChk.Id = 13
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'GoodEditAutoOpenCHK
        '
        resources.ApplyResources(Me.GoodEditAutoOpenCHK, "GoodEditAutoOpenCHK")
        Me.GoodEditAutoOpenCHK.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.GoodEditAutoOpenCHK.Id = 14
        Me.GoodEditAutoOpenCHK.Name = "GoodEditAutoOpenCHK"
        '
        'GoodReportAutoOpenCHK
        '
        resources.ApplyResources(Me.GoodReportAutoOpenCHK, "GoodReportAutoOpenCHK")
        Me.GoodReportAutoOpenCHK.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.GoodReportAutoOpenCHK.Id = 15
        Me.GoodReportAutoOpenCHK.Name = "GoodReportAutoOpenCHK"
        Me.GoodReportAutoOpenCHK.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'PrintLayOutBTN
        '
        resources.ApplyResources(Me.PrintLayOutBTN, "PrintLayOutBTN")
        Me.PrintLayOutBTN.Id = 16
        Me.PrintLayOutBTN.ImageOptions.Image = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintLayOutBTN.ImageOptions.LargeImage = CType(resources.GetObject("PrintLayOutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintLayOutBTN.Name = "PrintLayOutBTN"
        Me.PrintLayOutBTN.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 17
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarStaticItem1
        '
        resources.ApplyResources(Me.BarStaticItem1, "BarStaticItem1")
        Me.BarStaticItem1.Id = 18
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'TotalItemLBL
        '
        Me.TotalItemLBL.Id = 19
        Me.TotalItemLBL.Name = "TotalItemLBL"
        '
        'BarStaticItem2
        '
        resources.ApplyResources(Me.BarStaticItem2, "BarStaticItem2")
        Me.BarStaticItem2.Id = 20
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'TotalWeightLBL
        '
        Me.TotalWeightLBL.Id = 21
        Me.TotalWeightLBL.Name = "TotalWeightLBL"
        '
        'SaveMsgLBL
        '
        Me.SaveMsgLBL.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SaveMsgLBL.Id = 22
        Me.SaveMsgLBL.Name = "SaveMsgLBL"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Id = 24
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'ShortCutBTN
        '
        resources.ApplyResources(Me.ShortCutBTN, "ShortCutBTN")
        Me.ShortCutBTN.Id = 25
        Me.ShortCutBTN.ImageOptions.LargeImage = CType(resources.GetObject("ShortCutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShortCutBTN.Name = "ShortCutBTN"
        '
        'MainRP
        '
        Me.MainRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.SaveRPG, Me.OperationRPG, Me.SettingRPG, Me.ReportRPG, Me.ShortCutRPB})
        Me.MainRP.Name = "MainRP"
        '
        'SaveRPG
        '
        Me.SaveRPG.ItemLinks.Add(Me.OkBTN, "BBB")
        Me.SaveRPG.ItemLinks.Add(Me.TempSaveBTN)
        Me.SaveRPG.Name = "SaveRPG"
        resources.ApplyResources(Me.SaveRPG, "SaveRPG")
        '
        'OperationRPG
        '
        Me.OperationRPG.ItemLinks.Add(Me.NewRowBTN)
        Me.OperationRPG.ItemLinks.Add(Me.RestoreTranferBTN)
        Me.OperationRPG.ItemLinks.Add(Me.FastPrintBTN)
        Me.OperationRPG.ItemLinks.Add(Me.ViewPrintBTN)
        Me.OperationRPG.Name = "OperationRPG"
        resources.ApplyResources(Me.OperationRPG, "OperationRPG")
        '
        'SettingRPG
        '
        Me.SettingRPG.ItemLinks.Add(Me.PrintSettingBTN)
        Me.SettingRPG.ItemLinks.Add(Me.PrintLayOutBTN)
        Me.SettingRPG.ItemLinks.Add(Me.PrintActivateChk)
        Me.SettingRPG.ItemLinks.Add(Me.GoodReportAutoOpenCHK)
        Me.SettingRPG.ItemLinks.Add(Me.GoodEditAutoOpenCHK)
        Me.SettingRPG.Name = "SettingRPG"
        resources.ApplyResources(Me.SettingRPG, "SettingRPG")
        '
        'ReportRPG
        '
        Me.ReportRPG.ItemLinks.Add(Me.GoodReportBTN)
        Me.ReportRPG.Name = "ReportRPG"
        resources.ApplyResources(Me.ReportRPG, "ReportRPG")
        '
        'ShortCutRPB
        '
        Me.ShortCutRPB.ItemLinks.Add(Me.ShortCutBTN)
        Me.ShortCutRPB.Name = "ShortCutRPB"
        resources.ApplyResources(Me.ShortCutRPB, "ShortCutRPB")
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalItemLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TotalWeightLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.SaveMsgLBL)
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.MainRibbon
        '
        'عملیاتToolStripMenuItem
        '
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ردیفجدیدToolStripMenuItem, Me.قیمتگذاریمجددToolStripMenuItem, Me.ToolStripMenuItem1, Me.بازیابیاطلاعاتفاکتورToolStripMenuItem, Me.جدیدکردناطلاعاتToolStripMenuItem, Me.ToolStripSeparator2, Me.چاپفاکتورقبلیToolStripMenuItem4, Me.چاپقبلیکاملToolStripMenuItem4, Me.مشاهدهفاکتورقبلیToolStripMenuItem5, Me.تغییرفاکتورقبلیToolStripMenuItem, Me.تغییرفاکتورمشخصToolStripMenuItem, Me.حذففاکتورمشخصToolStripMenuItem, Me.ToolStripSeparator5, Me.جدیدکردناطلاعاتردیفToolStripMenuItem, Me.مشخصاتکالاToolStripMenuItem})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
        '
        'ردیفجدیدToolStripMenuItem
        '
        Me.ردیفجدیدToolStripMenuItem.Name = "ردیفجدیدToolStripMenuItem"
        resources.ApplyResources(Me.ردیفجدیدToolStripMenuItem, "ردیفجدیدToolStripMenuItem")
        '
        'قیمتگذاریمجددToolStripMenuItem
        '
        Me.قیمتگذاریمجددToolStripMenuItem.Name = "قیمتگذاریمجددToolStripMenuItem"
        resources.ApplyResources(Me.قیمتگذاریمجددToolStripMenuItem, "قیمتگذاریمجددToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'بازیابیاطلاعاتفاکتورToolStripMenuItem
        '
        Me.بازیابیاطلاعاتفاکتورToolStripMenuItem.Name = "بازیابیاطلاعاتفاکتورToolStripMenuItem"
        resources.ApplyResources(Me.بازیابیاطلاعاتفاکتورToolStripMenuItem, "بازیابیاطلاعاتفاکتورToolStripMenuItem")
        '
        'جدیدکردناطلاعاتToolStripMenuItem
        '
        Me.جدیدکردناطلاعاتToolStripMenuItem.Name = "جدیدکردناطلاعاتToolStripMenuItem"
        resources.ApplyResources(Me.جدیدکردناطلاعاتToolStripMenuItem, "جدیدکردناطلاعاتToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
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
        Me.تغییرفاکتورمشخصToolStripMenuItem.Name = "تغییرفاکتورمشخصToolStripMenuItem"
        resources.ApplyResources(Me.تغییرفاکتورمشخصToolStripMenuItem, "تغییرفاکتورمشخصToolStripMenuItem")
        '
        'حذففاکتورمشخصToolStripMenuItem
        '
        Me.حذففاکتورمشخصToolStripMenuItem.Name = "حذففاکتورمشخصToolStripMenuItem"
        resources.ApplyResources(Me.حذففاکتورمشخصToolStripMenuItem, "حذففاکتورمشخصToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'جدیدکردناطلاعاتردیفToolStripMenuItem
        '
        Me.جدیدکردناطلاعاتردیفToolStripMenuItem.Name = "جدیدکردناطلاعاتردیفToolStripMenuItem"
        resources.ApplyResources(Me.جدیدکردناطلاعاتردیفToolStripMenuItem, "جدیدکردناطلاعاتردیفToolStripMenuItem")
        '
        'مشخصاتکالاToolStripMenuItem
        '
        Me.مشخصاتکالاToolStripMenuItem.Name = "مشخصاتکالاToolStripMenuItem"
        resources.ApplyResources(Me.مشخصاتکالاToolStripMenuItem, "مشخصاتکالاToolStripMenuItem")
        '
        'گزارشاتToolStripMenuItem
        '
        Me.گزارشاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.گزارشکالاToolStripMenuItem, Me.گزارششخصوکالاToolStripMenuItem, Me.ToolStripMenuItem4, Me.گزارشاتوماتیکبازشودToolStripMenuItem, Me.جستجوودرجآخریناطلاعاتToolStripMenuItem})
        Me.گزارشاتToolStripMenuItem.Name = "گزارشاتToolStripMenuItem"
        resources.ApplyResources(Me.گزارشاتToolStripMenuItem, "گزارشاتToolStripMenuItem")
        '
        'گزارشکالاToolStripMenuItem
        '
        Me.گزارشکالاToolStripMenuItem.Name = "گزارشکالاToolStripMenuItem"
        resources.ApplyResources(Me.گزارشکالاToolStripMenuItem, "گزارشکالاToolStripMenuItem")
        '
        'گزارششخصوکالاToolStripMenuItem
        '
        Me.گزارششخصوکالاToolStripMenuItem.Name = "گزارششخصوکالاToolStripMenuItem"
        resources.ApplyResources(Me.گزارششخصوکالاToolStripMenuItem, "گزارششخصوکالاToolStripMenuItem")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'گزارشاتوماتیکبازشودToolStripMenuItem
        '
        Me.گزارشاتوماتیکبازشودToolStripMenuItem.CheckOnClick = True
        Me.گزارشاتوماتیکبازشودToolStripMenuItem.Name = "گزارشاتوماتیکبازشودToolStripMenuItem"
        resources.ApplyResources(Me.گزارشاتوماتیکبازشودToolStripMenuItem, "گزارشاتوماتیکبازشودToolStripMenuItem")
        '
        'جستجوودرجآخریناطلاعاتToolStripMenuItem
        '
        Me.جستجوودرجآخریناطلاعاتToolStripMenuItem.Name = "جستجوودرجآخریناطلاعاتToolStripMenuItem"
        resources.ApplyResources(Me.جستجوودرجآخریناطلاعاتToolStripMenuItem, "جستجوودرجآخریناطلاعاتToolStripMenuItem")
        '
        'تنظیماتToolStripMenuItem
        '
        Me.تنظیماتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintActivateM, Me.اطلاعاتکالاToolStripMenuItem, Me.تغییرکالاToolStripMenuItem, Me.ToolStripSeparator6, Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM, Me.ToolStripSeparator4})
        Me.تنظیماتToolStripMenuItem.Name = "تنظیماتToolStripMenuItem"
        resources.ApplyResources(Me.تنظیماتToolStripMenuItem, "تنظیماتToolStripMenuItem")
        '
        'PrintActivateM
        '
        Me.PrintActivateM.Checked = True
        Me.PrintActivateM.CheckOnClick = True
        Me.PrintActivateM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrintActivateM.Name = "PrintActivateM"
        resources.ApplyResources(Me.PrintActivateM, "PrintActivateM")
        '
        'اطلاعاتکالاToolStripMenuItem
        '
        Me.اطلاعاتکالاToolStripMenuItem.CheckOnClick = True
        Me.اطلاعاتکالاToolStripMenuItem.Name = "اطلاعاتکالاToolStripMenuItem"
        resources.ApplyResources(Me.اطلاعاتکالاToolStripMenuItem, "اطلاعاتکالاToolStripMenuItem")
        '
        'تغییرکالاToolStripMenuItem
        '
        Me.تغییرکالاToolStripMenuItem.CheckOnClick = True
        Me.تغییرکالاToolStripMenuItem.Name = "تغییرکالاToolStripMenuItem"
        resources.ApplyResources(Me.تغییرکالاToolStripMenuItem, "تغییرکالاToolStripMenuItem")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'SelectPrintLayoutM
        '
        Me.SelectPrintLayoutM.Name = "SelectPrintLayoutM"
        resources.ApplyResources(Me.SelectPrintLayoutM, "SelectPrintLayoutM")
        '
        'PrintLayoutsManagerM
        '
        Me.PrintLayoutsManagerM.Name = "PrintLayoutsManagerM"
        resources.ApplyResources(Me.PrintLayoutsManagerM, "PrintLayoutsManagerM")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'TransferWareHoseForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TransferLayout)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.MainRibbon)
        Me.Name = "TransferWareHoseForm"
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultWareHouseToCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransferLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferLayout.ResumeLayout(False)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultWareHouseFromCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.WareHouseFromCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseToCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTxtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultWareHouseToLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultWareHouseFromLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
