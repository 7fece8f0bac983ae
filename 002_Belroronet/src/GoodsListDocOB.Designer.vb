Partial Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GoodsListDocOB))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.RefreshBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NewRowbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImportExeclCodeBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.InventorySerialBox = New DevExpress.XtraEditors.TextEdit()
        Me.AutoInventoryChk = New DevExpress.XtraEditors.CheckEdit()
        Me.ImportExeclBarcodeBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.GridLayoutManagerCTRL2 = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.UnitCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.SizeCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.ColorCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.WareHouseCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.PriceCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.VisitorRowCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.DateExpireEditor = New Belroro.net.RepositoryComboBox()
        Me.SerialCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.codecmbeditor = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.DefaultTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.PriceTXtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.QuantityTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.WeightCarTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.WeighCarwithBarTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DisPerTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GoodCmbEditor = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DefaultDateexpireTextEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.PartnerGrid = New DevExpress.XtraGrid.GridControl()
        Me.PartnerView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.colPartner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PartnerCMB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMoein = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MoeinPartnerCMB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InventorySerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AutoInventoryLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.InventorySerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoInventoryChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WareHouseCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorRowCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceTXtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightCarTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeighCarwithBarTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoeinPartnerCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventorySerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoInventoryLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.RefreshBtn)
        Me.LayoutControl1.Controls.Add(Me.NewRowbtn)
        Me.LayoutControl1.Controls.Add(Me.ImportExeclCodeBtn)
        Me.LayoutControl1.Controls.Add(Me.InventorySerialBox)
        Me.LayoutControl1.Controls.Add(Me.AutoInventoryChk)
        Me.LayoutControl1.Controls.Add(Me.ImportExeclBarcodeBtn)
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL2)
        Me.LayoutControl1.Controls.Add(Me.MainGrid)
        Me.LayoutControl1.Controls.Add(Me.PartnerGrid)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1112, 594)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'RefreshBtn
        '
        Me.RefreshBtn.ImageOptions.Image = CType(resources.GetObject("RefreshBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBtn.Location = New System.Drawing.Point(445, 12)
        Me.RefreshBtn.Name = "RefreshBtn"
        Me.RefreshBtn.Size = New System.Drawing.Size(150, 27)
        Me.RefreshBtn.StyleController = Me.LayoutControl1
        Me.RefreshBtn.TabIndex = 89
        Me.RefreshBtn.Text = "بازخوانی اطلاعات"
        '
        'NewRowbtn
        '
        Me.NewRowbtn.ImageOptions.Image = CType(resources.GetObject("NewRowbtn.ImageOptions.Image"), System.Drawing.Image)
        Me.NewRowbtn.Location = New System.Drawing.Point(299, 12)
        Me.NewRowbtn.Name = "NewRowbtn"
        Me.NewRowbtn.Size = New System.Drawing.Size(142, 27)
        Me.NewRowbtn.StyleController = Me.LayoutControl1
        Me.NewRowbtn.TabIndex = 88
        Me.NewRowbtn.Text = "ردیف جدید"
        '
        'ImportExeclCodeBtn
        '
        Me.ImportExeclCodeBtn.ImageOptions.Image = CType(resources.GetObject("ImportExeclCodeBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportExeclCodeBtn.Location = New System.Drawing.Point(12, 12)
        Me.ImportExeclCodeBtn.Name = "ImportExeclCodeBtn"
        Me.ImportExeclCodeBtn.Size = New System.Drawing.Size(144, 27)
        Me.ImportExeclCodeBtn.StyleController = Me.LayoutControl1
        Me.ImportExeclCodeBtn.TabIndex = 87
        Me.ImportExeclCodeBtn.Text = "ورود کالا (کد فنی )"
        '
        'InventorySerialBox
        '
        Me.InventorySerialBox.Enabled = False
        Me.InventorySerialBox.Location = New System.Drawing.Point(599, 12)
        Me.InventorySerialBox.Name = "InventorySerialBox"
        Me.InventorySerialBox.Size = New System.Drawing.Size(73, 22)
        Me.InventorySerialBox.StyleController = Me.LayoutControl1
        Me.InventorySerialBox.TabIndex = 86
        '
        'AutoInventoryChk
        '
        Me.AutoInventoryChk.Enabled = False
        Me.AutoInventoryChk.Location = New System.Drawing.Point(754, 12)
        Me.AutoInventoryChk.Name = "AutoInventoryChk"
        Me.AutoInventoryChk.Properties.Caption = "ثبت اتوماتیک رسید انبارداری"
        Me.AutoInventoryChk.Size = New System.Drawing.Size(224, 21)
        Me.AutoInventoryChk.StyleController = Me.LayoutControl1
        Me.AutoInventoryChk.TabIndex = 85
        '
        'ImportExeclBarcodeBtn
        '
        Me.ImportExeclBarcodeBtn.ImageOptions.Image = CType(resources.GetObject("ImportExeclBarcodeBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportExeclBarcodeBtn.Location = New System.Drawing.Point(160, 12)
        Me.ImportExeclBarcodeBtn.Name = "ImportExeclBarcodeBtn"
        Me.ImportExeclBarcodeBtn.Size = New System.Drawing.Size(135, 27)
        Me.ImportExeclBarcodeBtn.StyleController = Me.LayoutControl1
        Me.ImportExeclBarcodeBtn.TabIndex = 84
        Me.ImportExeclBarcodeBtn.Text = "ورود کالا (بارکد)"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 555)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(1088, 27)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 83
        Me.btnSave.Text = "ذخیره"
        '
        'GridLayoutManagerCTRL2
        '
        Me.GridLayoutManagerCTRL2.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridLayoutManagerCTRL2.GL = Nothing
        Me.GridLayoutManagerCTRL2.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL2.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL2.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL2.GridMenuEnable = True
        Me.GridLayoutManagerCTRL2.GridMenuVisible = True
        Me.GridLayoutManagerCTRL2.GridView = Me.MainGridView
        Me.GridLayoutManagerCTRL2.Location = New System.Drawing.Point(982, 12)
        Me.GridLayoutManagerCTRL2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GridLayoutManagerCTRL2.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL2.Name = "GridLayoutManagerCTRL2"
        Me.GridLayoutManagerCTRL2.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL2.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL2.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL2.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL2.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL2.RP = Nothing
        Me.GridLayoutManagerCTRL2.SearchMenuVisible = False
        Me.GridLayoutManagerCTRL2.Size = New System.Drawing.Size(118, 27)
        Me.GridLayoutManagerCTRL2.TabIndex = 82
        '
        'MainGrid
        '
        Me.MainGrid.EmbeddedNavigator.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainGrid.EmbeddedNavigator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MainGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MainGrid.EmbeddedNavigator.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.None
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = DevExpress.Utils.ToolTipIconType.None
        Me.MainGrid.Location = New System.Drawing.Point(12, 43)
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.UnitCmbEditor, Me.SizeCmbEditor, Me.ColorCmbEditor, Me.WareHouseCmbEditor, Me.PriceCmbEditor, Me.VisitorRowCmbEditor, Me.DateExpireEditor, Me.SerialCmbEditor, Me.codecmbeditor, Me.DefaultTextEditor, Me.PriceTXtEditor, Me.QuantityTextEditor, Me.WeightCarTextEditor, Me.WeighCarwithBarTextEditor, Me.DisPerTextEditor, Me.GoodCmbEditor, Me.DefaultDateexpireTextEditor})
        Me.MainGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainGrid.Size = New System.Drawing.Size(1088, 317)
        Me.MainGrid.TabIndex = 81
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.Black
        Me.MainGridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.Black
        Me.MainGridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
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
        Me.UnitCmbEditor.Appearance.Options.UseBackColor = True
        Me.UnitCmbEditor.Appearance.Options.UseTextOptions = True
        Me.UnitCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.UnitCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.UnitCmbEditor.DropDownRows = 2
        Me.UnitCmbEditor.Name = "UnitCmbEditor"
        Me.UnitCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'SizeCmbEditor
        '
        Me.SizeCmbEditor.Appearance.Options.UseBackColor = True
        Me.SizeCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SizeCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SizeCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SizeCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SizeCmbEditor.Name = "SizeCmbEditor"
        '
        'ColorCmbEditor
        '
        Me.ColorCmbEditor.Appearance.Options.UseBackColor = True
        Me.ColorCmbEditor.Appearance.Options.UseTextOptions = True
        Me.ColorCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.ColorCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.ColorCmbEditor.Name = "ColorCmbEditor"
        '
        'WareHouseCmbEditor
        '
        Me.WareHouseCmbEditor.Appearance.Options.UseBackColor = True
        Me.WareHouseCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.WareHouseCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.WareHouseCmbEditor.Name = "WareHouseCmbEditor"
        '
        'PriceCmbEditor
        '
        Me.PriceCmbEditor.Name = "PriceCmbEditor"
        '
        'VisitorRowCmbEditor
        '
        Me.VisitorRowCmbEditor.Appearance.Options.UseBackColor = True
        Me.VisitorRowCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.VisitorRowCmbEditor.Name = "VisitorRowCmbEditor"
        '
        'DateExpireEditor
        '
        Me.DateExpireEditor.Appearance.Options.UseBackColor = True
        Me.DateExpireEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.DateExpireEditor.Name = "DateExpireEditor"
        '
        'SerialCmbEditor
        '
        Me.SerialCmbEditor.Appearance.Options.UseBackColor = True
        Me.SerialCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SerialCmbEditor.Name = "SerialCmbEditor"
        '
        'codecmbeditor
        '
        Me.codecmbeditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.codecmbeditor.Appearance.Options.UseBackColor = True
        Me.codecmbeditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.codecmbeditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.codecmbeditor.DisplayMember = "Code"
        Me.codecmbeditor.Name = "codecmbeditor"
        Me.codecmbeditor.ShowHeader = False
        Me.codecmbeditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.codecmbeditor.ValueMember = "Code"
        '
        'DefaultTextEditor
        '
        Me.DefaultTextEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.DefaultTextEditor.Appearance.Options.UseBackColor = True
        Me.DefaultTextEditor.AutoHeight = False
        Me.DefaultTextEditor.Mask.IgnoreMaskBlank = False
        Me.DefaultTextEditor.Mask.SaveLiteral = False
        Me.DefaultTextEditor.Mask.ShowPlaceHolders = False
        Me.DefaultTextEditor.Name = "DefaultTextEditor"
        '
        'PriceTXtEditor
        '
        Me.PriceTXtEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.PriceTXtEditor.Appearance.Options.UseBackColor = True
        Me.PriceTXtEditor.AutoHeight = False
        Me.PriceTXtEditor.Mask.EditMask = "c"
        Me.PriceTXtEditor.Mask.IgnoreMaskBlank = False
        Me.PriceTXtEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.PriceTXtEditor.Mask.SaveLiteral = False
        Me.PriceTXtEditor.Mask.ShowPlaceHolders = False
        Me.PriceTXtEditor.Mask.UseMaskAsDisplayFormat = True
        Me.PriceTXtEditor.Name = "PriceTXtEditor"
        '
        'QuantityTextEditor
        '
        Me.QuantityTextEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.QuantityTextEditor.Appearance.Options.UseBackColor = True
        Me.QuantityTextEditor.AutoHeight = False
        Me.QuantityTextEditor.Mask.IgnoreMaskBlank = False
        Me.QuantityTextEditor.Mask.SaveLiteral = False
        Me.QuantityTextEditor.Mask.ShowPlaceHolders = False
        Me.QuantityTextEditor.Mask.UseMaskAsDisplayFormat = True
        Me.QuantityTextEditor.Name = "QuantityTextEditor"
        '
        'WeightCarTextEditor
        '
        Me.WeightCarTextEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.WeightCarTextEditor.Appearance.Options.UseBackColor = True
        Me.WeightCarTextEditor.Mask.IgnoreMaskBlank = False
        Me.WeightCarTextEditor.Mask.SaveLiteral = False
        Me.WeightCarTextEditor.Mask.ShowPlaceHolders = False
        Me.WeightCarTextEditor.Name = "WeightCarTextEditor"
        '
        'WeighCarwithBarTextEditor
        '
        Me.WeighCarwithBarTextEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.WeighCarwithBarTextEditor.Appearance.Options.UseBackColor = True
        Me.WeighCarwithBarTextEditor.AutoHeight = False
        Me.WeighCarwithBarTextEditor.Mask.IgnoreMaskBlank = False
        Me.WeighCarwithBarTextEditor.Mask.SaveLiteral = False
        Me.WeighCarwithBarTextEditor.Mask.ShowPlaceHolders = False
        Me.WeighCarwithBarTextEditor.Name = "WeighCarwithBarTextEditor"
        '
        'DisPerTextEditor
        '
        Me.DisPerTextEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.DisPerTextEditor.Appearance.Options.UseBackColor = True
        Me.DisPerTextEditor.AutoHeight = False
        Me.DisPerTextEditor.Mask.EditMask = "p2"
        Me.DisPerTextEditor.Mask.IgnoreMaskBlank = False
        Me.DisPerTextEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.DisPerTextEditor.Mask.SaveLiteral = False
        Me.DisPerTextEditor.Mask.ShowPlaceHolders = False
        Me.DisPerTextEditor.Mask.UseMaskAsDisplayFormat = True
        Me.DisPerTextEditor.Name = "DisPerTextEditor"
        '
        'GoodCmbEditor
        '
        Me.GoodCmbEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.GoodCmbEditor.Appearance.Options.UseBackColor = True
        Me.GoodCmbEditor.AutoHeight = False
        Me.GoodCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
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
        'DefaultDateexpireTextEditor
        '
        Me.DefaultDateexpireTextEditor.Mask.IgnoreMaskBlank = False
        Me.DefaultDateexpireTextEditor.Mask.SaveLiteral = False
        Me.DefaultDateexpireTextEditor.Mask.ShowPlaceHolders = False
        Me.DefaultDateexpireTextEditor.Name = "DefaultDateexpireTextEditor"
        '
        'PartnerGrid
        '
        Me.PartnerGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(6, 4, 6, 4)
        Me.PartnerGrid.Enabled = False
        Me.PartnerGrid.Location = New System.Drawing.Point(12, 379)
        Me.PartnerGrid.MainView = Me.PartnerView
        Me.PartnerGrid.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PartnerGrid.Name = "PartnerGrid"
        Me.PartnerGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.PartnerCMB, Me.MoeinPartnerCMB})
        Me.PartnerGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PartnerGrid.Size = New System.Drawing.Size(1088, 172)
        Me.PartnerGrid.TabIndex = 78
        Me.PartnerGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PartnerView})
        '
        'PartnerView
        '
        Me.PartnerView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PartnerView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.PartnerView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn9, Me.colPartner, Me.colMoein})
        Me.PartnerView.DetailHeight = 431
        Me.PartnerView.FixedLineWidth = 3
        Me.PartnerView.GridControl = Me.PartnerGrid
        Me.PartnerView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "mount", Me.GridColumn9, "C")})
        Me.PartnerView.Name = "PartnerView"
        Me.PartnerView.OptionsCustomization.AllowFilter = False
        Me.PartnerView.OptionsCustomization.AllowGroup = False
        Me.PartnerView.OptionsCustomization.AllowSort = False
        Me.PartnerView.OptionsFilter.AllowColumnMRUFilterList = False
        Me.PartnerView.OptionsFilter.AllowMRUFilterList = False
        Me.PartnerView.OptionsMenu.EnableColumnMenu = False
        Me.PartnerView.OptionsMenu.EnableFooterMenu = False
        Me.PartnerView.OptionsMenu.EnableGroupPanelMenu = False
        Me.PartnerView.OptionsNavigation.AutoMoveRowFocus = False
        Me.PartnerView.OptionsView.ShowGroupPanel = False
        Me.PartnerView.PaintStyleName = "Skin"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "شرح"
        Me.GridColumn2.FieldName = "Comment"
        Me.GridColumn2.MinWidth = 27
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 121
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "مبلغ"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn9.DisplayFormat.FormatString = "c"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "Ammount"
        Me.GridColumn9.MinWidth = 27
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        Me.GridColumn9.Width = 122
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Mask.EditMask = "c"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'colPartner
        '
        Me.colPartner.AppearanceHeader.Options.UseTextOptions = True
        Me.colPartner.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPartner.Caption = "شرکا(تفصیل)"
        Me.colPartner.ColumnEdit = Me.PartnerCMB
        Me.colPartner.FieldName = "AccountSysCode"
        Me.colPartner.MinWidth = 29
        Me.colPartner.Name = "colPartner"
        Me.colPartner.Visible = True
        Me.colPartner.VisibleIndex = 1
        Me.colPartner.Width = 107
        '
        'PartnerCMB
        '
        Me.PartnerCMB.AutoHeight = False
        Me.PartnerCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.PartnerCMB.Name = "PartnerCMB"
        Me.PartnerCMB.PopupView = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colMoein
        '
        Me.colMoein.AppearanceHeader.Options.UseTextOptions = True
        Me.colMoein.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMoein.Caption = "حقوق صاحبان سهام(معین)"
        Me.colMoein.ColumnEdit = Me.MoeinPartnerCMB
        Me.colMoein.FieldName = "MoeinAccountID"
        Me.colMoein.MinWidth = 29
        Me.colMoein.Name = "colMoein"
        Me.colMoein.Visible = True
        Me.colMoein.VisibleIndex = 0
        Me.colMoein.Width = 107
        '
        'MoeinPartnerCMB
        '
        Me.MoeinPartnerCMB.AutoHeight = False
        Me.MoeinPartnerCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.MoeinPartnerCMB.Name = "MoeinPartnerCMB"
        Me.MoeinPartnerCMB.PopupView = Me.GridView3
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.SplitterItem1, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem7, Me.LayoutControlItem5, Me.InventorySerialLay, Me.AutoInventoryLay, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1112, 594)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PartnerGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 367)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1092, 176)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.MainGrid
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1092, 321)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 352)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(1092, 15)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.GridLayoutManagerCTRL2
        Me.LayoutControlItem3.Location = New System.Drawing.Point(970, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(122, 31)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnSave
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 543)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(1092, 31)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ImportExeclCodeBtn
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(148, 31)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ImportExeclBarcodeBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(148, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(139, 31)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'InventorySerialLay
        '
        Me.InventorySerialLay.Control = Me.InventorySerialBox
        Me.InventorySerialLay.Location = New System.Drawing.Point(587, 0)
        Me.InventorySerialLay.Name = "InventorySerialLay"
        Me.InventorySerialLay.Size = New System.Drawing.Size(155, 31)
        Me.InventorySerialLay.Text = "سریال انبارداری"
        Me.InventorySerialLay.TextSize = New System.Drawing.Size(75, 17)
        '
        'AutoInventoryLay
        '
        Me.AutoInventoryLay.Control = Me.AutoInventoryChk
        Me.AutoInventoryLay.Location = New System.Drawing.Point(742, 0)
        Me.AutoInventoryLay.Name = "AutoInventoryLay"
        Me.AutoInventoryLay.Size = New System.Drawing.Size(228, 31)
        Me.AutoInventoryLay.TextSize = New System.Drawing.Size(0, 0)
        Me.AutoInventoryLay.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.NewRowbtn
        Me.LayoutControlItem8.Location = New System.Drawing.Point(287, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(146, 31)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.RefreshBtn
        Me.LayoutControlItem9.Location = New System.Drawing.Point(433, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(154, 31)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'GoodsListDocOB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "GoodsListDocOB"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1112, 594)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.InventorySerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoInventoryChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRowCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTXtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightCarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeighCarwithBarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoeinPartnerCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventorySerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoInventoryLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
