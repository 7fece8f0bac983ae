<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GoodsQuotaForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GoodsQuotaForm))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GoodsGridLookUp = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.ColVisitorCMB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VisitorLookUpCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColZone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ZoneLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColMiladiDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColStartDateMiladi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEndDateMiladi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridMiladiDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.VisitScaduleRibbon = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.SaveBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CancelBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.StartDate = New DevExpress.XtraBars.BarEditItem()
        Me.StartDateBox = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.EndDate = New DevExpress.XtraBars.BarEditItem()
        Me.EndDateBox = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.VisitScadulePage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.VisitorRibbonCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGridLookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorLookUpCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoneLookUpEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitScaduleRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDateBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDateBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorRibbonCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.VisitorLookUpCMB, Me.GridDateEditor, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6, Me.ZoneLookUpEdit, Me.GridMiladiDateEditor, Me.GoodsGridLookUp})
        Me.MainGrid.TabStop = False
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        resources.ApplyResources(Me.MainGridView, "MainGridView")
        Me.MainGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColTitle, Me.ColVisitorCMB, Me.ColZone, Me.ColComment, Me.ColDate, Me.ColMiladiDate, Me.ColStartDateMiladi, Me.ColEndDateMiladi})
        Me.MainGridView.DetailHeight = 431
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsCustomization.AllowFilter = False
        Me.MainGridView.OptionsCustomization.AllowSort = False
        Me.MainGridView.OptionsMenu.EnableColumnMenu = False
        Me.MainGridView.OptionsMenu.EnableFooterMenu = False
        Me.MainGridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.MainGridView.OptionsNavigation.AutoFocusNewRow = True
        Me.MainGridView.OptionsNavigation.EnterMoveNextColumn = True
        Me.MainGridView.OptionsNavigation.UseTabKey = False
        Me.MainGridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.MainGridView.OptionsView.ShowDetailButtons = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'ColTitle
        '
        Me.ColTitle.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColTitle.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColTitle.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColTitle.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColTitle.AppearanceHeader.GradientMode = CType(resources.GetObject("ColTitle.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColTitle.AppearanceHeader.Image = CType(resources.GetObject("ColTitle.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColTitle, "ColTitle")
        Me.ColTitle.ColumnEdit = Me.GoodsGridLookUp
        Me.ColTitle.FieldName = "GoodCode"
        Me.ColTitle.ImageOptions.ImageIndex = CType(resources.GetObject("ColTitle.ImageOptions.ImageIndex"), Integer)
        Me.ColTitle.ImageOptions.SvgImage = CType(resources.GetObject("ColTitle.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColTitle.MinWidth = 23
        Me.ColTitle.Name = "ColTitle"
        Me.ColTitle.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GoodsGridLookUp
        '
        resources.ApplyResources(Me.GoodsGridLookUp, "GoodsGridLookUp")
        Me.GoodsGridLookUp.Appearance.FontSizeDelta = CType(resources.GetObject("GoodsGridLookUp.Appearance.FontSizeDelta"), Integer)
        Me.GoodsGridLookUp.Appearance.FontStyleDelta = CType(resources.GetObject("GoodsGridLookUp.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GoodsGridLookUp.Appearance.GradientMode = CType(resources.GetObject("GoodsGridLookUp.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GoodsGridLookUp.Appearance.Image = CType(resources.GetObject("GoodsGridLookUp.Appearance.Image"), System.Drawing.Image)
        Me.GoodsGridLookUp.Appearance.Options.UseBackColor = True
        Me.GoodsGridLookUp.Appearance.Options.UseTextOptions = True
        Me.GoodsGridLookUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GoodsGridLookUp.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodsGridLookUp.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodsGridLookUp.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.GoodsGridLookUp.DisplayMember = "Title"
        Me.GoodsGridLookUp.Name = "GoodsGridLookUp"
        Me.GoodsGridLookUp.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.GoodsGridLookUp.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.GoodsGridLookUp.ValueMember = "GoodSyscode"
        '
        'ColVisitorCMB
        '
        DirectCast(Me.ColVisitorCMB.AppearanceCell, DevExpress.Utils.AppearanceObject).FontSizeDelta = CType(resources.GetObject("ColVisitorCMB.AppearanceCell.FontSizeDelta"), Integer)
        DirectCast(Me.ColVisitorCMB.AppearanceCell, DevExpress.Utils.AppearanceObject).FontStyleDelta = CType(resources.GetObject("ColVisitorCMB.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        DirectCast(Me.ColVisitorCMB.AppearanceCell, DevExpress.Utils.AppearanceObject).GradientMode = CType(resources.GetObject("ColVisitorCMB.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        DirectCast(Me.ColVisitorCMB.AppearanceCell, DevExpress.Utils.AppearanceObject).Image = CType(resources.GetObject("ColVisitorCMB.AppearanceCell.Image"), System.Drawing.Image)
        DirectCast(Me.ColVisitorCMB.AppearanceCell.Options, DevExpress.Utils.AppearanceOptions).UseTextOptions = True
        DirectCast(Me.ColVisitorCMB.AppearanceCell, DevExpress.Utils.AppearanceObject).TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColVisitorCMB.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColVisitorCMB.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColVisitorCMB.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColVisitorCMB.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColVisitorCMB.AppearanceHeader.GradientMode = CType(resources.GetObject("ColVisitorCMB.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColVisitorCMB.AppearanceHeader.Image = CType(resources.GetObject("ColVisitorCMB.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColVisitorCMB.AppearanceHeader.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColVisitorCMB, "ColVisitorCMB")
        Me.ColVisitorCMB.ColumnEdit = Me.VisitorLookUpCMB
        Me.ColVisitorCMB.FieldName = "AccountSysCode"
        Me.ColVisitorCMB.ImageOptions.ImageIndex = CType(resources.GetObject("ColVisitorCMB.ImageOptions.ImageIndex"), Integer)
        Me.ColVisitorCMB.ImageOptions.SvgImage = CType(resources.GetObject("ColVisitorCMB.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColVisitorCMB.MinWidth = 23
        Me.ColVisitorCMB.Name = "ColVisitorCMB"
        Me.ColVisitorCMB.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'VisitorLookUpCMB
        '
        resources.ApplyResources(Me.VisitorLookUpCMB, "VisitorLookUpCMB")
        Me.VisitorLookUpCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorLookUpCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorLookUpCMB.Name = "VisitorLookUpCMB"
        '
        'ColZone
        '
        Me.ColZone.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColZone.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColZone.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColZone.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColZone.AppearanceHeader.GradientMode = CType(resources.GetObject("ColZone.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColZone.AppearanceHeader.Image = CType(resources.GetObject("ColZone.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColZone.AppearanceHeader.Options.UseTextOptions = True
        Me.ColZone.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColZone, "ColZone")
        Me.ColZone.ColumnEdit = Me.ZoneLookUpEdit
        Me.ColZone.FieldName = "WareHouseID"
        Me.ColZone.ImageOptions.ImageIndex = CType(resources.GetObject("ColZone.ImageOptions.ImageIndex"), Integer)
        Me.ColZone.ImageOptions.SvgImage = CType(resources.GetObject("ColZone.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColZone.MinWidth = 23
        Me.ColZone.Name = "ColZone"
        Me.ColZone.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'ZoneLookUpEdit
        '
        resources.ApplyResources(Me.ZoneLookUpEdit, "ZoneLookUpEdit")
        Me.ZoneLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ZoneLookUpEdit.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ZoneLookUpEdit.Name = "ZoneLookUpEdit"
        '
        'ColComment
        '
        Me.ColComment.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColComment.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColComment.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColComment.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColComment.AppearanceHeader.GradientMode = CType(resources.GetObject("ColComment.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColComment.AppearanceHeader.Image = CType(resources.GetObject("ColComment.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColComment.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComment.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColComment, "ColComment")
        Me.ColComment.ColumnEdit = Me.RepositoryItemTextEdit6
        Me.ColComment.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColComment.FieldName = "Quantity"
        Me.ColComment.ImageOptions.ImageIndex = CType(resources.GetObject("ColComment.ImageOptions.ImageIndex"), Integer)
        Me.ColComment.ImageOptions.SvgImage = CType(resources.GetObject("ColComment.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColComment.MinWidth = 23
        Me.ColComment.Name = "ColComment"
        Me.ColComment.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'RepositoryItemTextEdit6
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit6, "RepositoryItemTextEdit6")
        Me.RepositoryItemTextEdit6.Mask.AutoComplete = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryItemTextEdit6.Mask.BeepOnError = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.BeepOnError"), Boolean)
        Me.RepositoryItemTextEdit6.Mask.EditMask = resources.GetString("RepositoryItemTextEdit6.Mask.EditMask")
        Me.RepositoryItemTextEdit6.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit6.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit6.Mask.PlaceHolder = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.PlaceHolder"), Char)
        Me.RepositoryItemTextEdit6.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit6.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit6.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit6.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'ColDate
        '
        Me.ColDate.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColDate.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColDate.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColDate.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColDate.AppearanceHeader.GradientMode = CType(resources.GetObject("ColDate.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColDate.AppearanceHeader.Image = CType(resources.GetObject("ColDate.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColDate.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColDate, "ColDate")
        Me.ColDate.ColumnEdit = Me.GridDateEditor
        Me.ColDate.FieldName = "SartDateShamsi"
        Me.ColDate.ImageOptions.ImageIndex = CType(resources.GetObject("ColDate.ImageOptions.ImageIndex"), Integer)
        Me.ColDate.ImageOptions.SvgImage = CType(resources.GetObject("ColDate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColDate.MinWidth = 23
        Me.ColDate.Name = "ColDate"
        Me.ColDate.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridDateEditor
        '
        resources.ApplyResources(Me.GridDateEditor, "GridDateEditor")
        Me.GridDateEditor.Mask.AutoComplete = CType(resources.GetObject("GridDateEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GridDateEditor.Mask.BeepOnError = CType(resources.GetObject("GridDateEditor.Mask.BeepOnError"), Boolean)
        Me.GridDateEditor.Mask.EditMask = resources.GetString("GridDateEditor.Mask.EditMask")
        Me.GridDateEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("GridDateEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.GridDateEditor.Mask.MaskType = CType(resources.GetObject("GridDateEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridDateEditor.Mask.PlaceHolder = CType(resources.GetObject("GridDateEditor.Mask.PlaceHolder"), Char)
        Me.GridDateEditor.Mask.SaveLiteral = CType(resources.GetObject("GridDateEditor.Mask.SaveLiteral"), Boolean)
        Me.GridDateEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("GridDateEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.GridDateEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GridDateEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GridDateEditor.Name = "GridDateEditor"
        '
        'ColMiladiDate
        '
        Me.ColMiladiDate.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColMiladiDate.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColMiladiDate.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColMiladiDate.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColMiladiDate.AppearanceHeader.GradientMode = CType(resources.GetObject("ColMiladiDate.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColMiladiDate.AppearanceHeader.Image = CType(resources.GetObject("ColMiladiDate.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColMiladiDate.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMiladiDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColMiladiDate, "ColMiladiDate")
        Me.ColMiladiDate.ColumnEdit = Me.GridDateEditor
        Me.ColMiladiDate.FieldName = "EndDateShamsi"
        Me.ColMiladiDate.ImageOptions.ImageIndex = CType(resources.GetObject("ColMiladiDate.ImageOptions.ImageIndex"), Integer)
        Me.ColMiladiDate.ImageOptions.SvgImage = CType(resources.GetObject("ColMiladiDate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColMiladiDate.MinWidth = 25
        Me.ColMiladiDate.Name = "ColMiladiDate"
        Me.ColMiladiDate.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'ColStartDateMiladi
        '
        resources.ApplyResources(Me.ColStartDateMiladi, "ColStartDateMiladi")
        Me.ColStartDateMiladi.FieldName = "StartDateMiladi"
        Me.ColStartDateMiladi.ImageOptions.ImageIndex = CType(resources.GetObject("ColStartDateMiladi.ImageOptions.ImageIndex"), Integer)
        Me.ColStartDateMiladi.ImageOptions.SvgImage = CType(resources.GetObject("ColStartDateMiladi.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColStartDateMiladi.MinWidth = 25
        Me.ColStartDateMiladi.Name = "ColStartDateMiladi"
        '
        'ColEndDateMiladi
        '
        resources.ApplyResources(Me.ColEndDateMiladi, "ColEndDateMiladi")
        Me.ColEndDateMiladi.FieldName = "EndDateMiladi"
        Me.ColEndDateMiladi.ImageOptions.ImageIndex = CType(resources.GetObject("ColEndDateMiladi.ImageOptions.ImageIndex"), Integer)
        Me.ColEndDateMiladi.ImageOptions.SvgImage = CType(resources.GetObject("ColEndDateMiladi.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColEndDateMiladi.MinWidth = 25
        Me.ColEndDateMiladi.Name = "ColEndDateMiladi"
        '
        'RepositoryItemTextEdit4
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit4, "RepositoryItemTextEdit4")
        Me.RepositoryItemTextEdit4.Mask.AutoComplete = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryItemTextEdit4.Mask.BeepOnError = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.BeepOnError"), Boolean)
        Me.RepositoryItemTextEdit4.Mask.EditMask = resources.GetString("RepositoryItemTextEdit4.Mask.EditMask")
        Me.RepositoryItemTextEdit4.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit4.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit4.Mask.PlaceHolder = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.PlaceHolder"), Char)
        Me.RepositoryItemTextEdit4.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit4.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit4.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit4.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit5
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit5, "RepositoryItemTextEdit5")
        Me.RepositoryItemTextEdit5.Mask.AutoComplete = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryItemTextEdit5.Mask.BeepOnError = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.BeepOnError"), Boolean)
        Me.RepositoryItemTextEdit5.Mask.EditMask = resources.GetString("RepositoryItemTextEdit5.Mask.EditMask")
        Me.RepositoryItemTextEdit5.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit5.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit5.Mask.PlaceHolder = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.PlaceHolder"), Char)
        Me.RepositoryItemTextEdit5.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit5.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit5.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit5.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'GridMiladiDateEditor
        '
        resources.ApplyResources(Me.GridMiladiDateEditor, "GridMiladiDateEditor")
        Me.GridMiladiDateEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        '
        '
        '
        Me.GridMiladiDateEditor.CalendarTimeProperties.AccessibleDescription = resources.GetString("GridMiladiDateEditor.CalendarTimeProperties.AccessibleDescription")
        Me.GridMiladiDateEditor.CalendarTimeProperties.AccessibleName = resources.GetString("GridMiladiDateEditor.CalendarTimeProperties.AccessibleName")
        Me.GridMiladiDateEditor.CalendarTimeProperties.AutoHeight = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.AutoHeight"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines)), New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.AutoComplete = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.BeepOnError = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.BeepOnError"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.EditMask = resources.GetString("GridMiladiDateEditor.CalendarTimeProperties.Mask.EditMask")
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.IgnoreMaskBlank"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.MaskType = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.PlaceHolder = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.PlaceHolder"), Char)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.SaveLiteral = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.SaveLiteral"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.ShowPlaceHolders = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.ShowPlaceHolders"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GridMiladiDateEditor.CalendarTimeProperties.NullValuePrompt = resources.GetString("GridMiladiDateEditor.CalendarTimeProperties.NullValuePrompt")
        Me.GridMiladiDateEditor.CalendarTimeProperties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GridMiladiDateEditor.CalendarTimeProperties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GridMiladiDateEditor.Mask.AutoComplete = CType(resources.GetObject("GridMiladiDateEditor.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GridMiladiDateEditor.Mask.BeepOnError = CType(resources.GetObject("GridMiladiDateEditor.Mask.BeepOnError"), Boolean)
        Me.GridMiladiDateEditor.Mask.EditMask = resources.GetString("GridMiladiDateEditor.Mask.EditMask")
        Me.GridMiladiDateEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("GridMiladiDateEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.GridMiladiDateEditor.Mask.MaskType = CType(resources.GetObject("GridMiladiDateEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridMiladiDateEditor.Mask.PlaceHolder = CType(resources.GetObject("GridMiladiDateEditor.Mask.PlaceHolder"), Char)
        Me.GridMiladiDateEditor.Mask.SaveLiteral = CType(resources.GetObject("GridMiladiDateEditor.Mask.SaveLiteral"), Boolean)
        Me.GridMiladiDateEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("GridMiladiDateEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.GridMiladiDateEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GridMiladiDateEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GridMiladiDateEditor.Name = "GridMiladiDateEditor"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        resources.ApplyResources(Me.RepositoryItemGridLookUpEdit1View, "RepositoryItemGridLookUpEdit1View")
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'LayoutControl1
        '
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControl1.Controls.Add(Me.MainGrid)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1129, 411)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.MainGrid
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1109, 391)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'VisitScaduleRibbon
        '
        resources.ApplyResources(Me.VisitScaduleRibbon, "VisitScaduleRibbon")
        '
        '
        '
        Me.VisitScaduleRibbon.ExpandCollapseItem.Id = 0
        Me.VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.ImageIndex = CType(resources.GetObject("VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.ImageIndex"), Integer)
        Me.VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.LargeImageIndex = CType(resources.GetObject("VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.LargeImageIndex"), Integer)
        Me.VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.SvgImage = CType(resources.GetObject("VisitScaduleRibbon.ExpandCollapseItem.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.VisitScaduleRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.VisitScaduleRibbon.ExpandCollapseItem, Me.SaveBTN, Me.CancelBTN, Me.BarButtonItem1, Me.StartDate, Me.EndDate})
        Me.VisitScaduleRibbon.MaxItemId = 8
        Me.VisitScaduleRibbon.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.Always
        Me.VisitScaduleRibbon.Name = "VisitScaduleRibbon"
        Me.VisitScaduleRibbon.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.VisitScadulePage})
        Me.VisitScaduleRibbon.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.VisitorRibbonCMB, Me.StartDateBox, Me.EndDateBox})
        Me.VisitScaduleRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.VisitScaduleRibbon.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.VisitScaduleRibbon.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.VisitScaduleRibbon.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.VisitScaduleRibbon.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.VisitScaduleRibbon.ShowQatLocationSelector = False
        Me.VisitScaduleRibbon.ShowToolbarCustomizeItem = False
        Me.VisitScaduleRibbon.StatusBar = Me.RibbonStatusBar1
        Me.VisitScaduleRibbon.Toolbar.ShowCustomizeItem = False
        Me.VisitScaduleRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'SaveBTN
        '
        resources.ApplyResources(Me.SaveBTN, "SaveBTN")
        Me.SaveBTN.Id = 1
        Me.SaveBTN.ImageOptions.ImageIndex = CType(resources.GetObject("SaveBTN.ImageOptions.ImageIndex"), Integer)
        Me.SaveBTN.ImageOptions.LargeImage = My.Resources.Resources.save_share
        Me.SaveBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("SaveBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.SaveBTN.ImageOptions.SvgImage = CType(resources.GetObject("SaveBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SaveBTN.Name = "SaveBTN"
        '
        'CancelBTN
        '
        resources.ApplyResources(Me.CancelBTN, "CancelBTN")
        Me.CancelBTN.Id = 2
        Me.CancelBTN.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBTN.ImageOptions.ImageIndex"), Integer)
        Me.CancelBTN.ImageOptions.LargeImage = My.Resources.Resources._exit
        Me.CancelBTN.ImageOptions.LargeImageIndex = CType(resources.GetObject("CancelBTN.ImageOptions.LargeImageIndex"), Integer)
        Me.CancelBTN.ImageOptions.SvgImage = CType(resources.GetObject("CancelBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBTN.Name = "CancelBTN"
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 3
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.ImageIndex = CType(resources.GetObject("BarButtonItem1.ImageOptions.ImageIndex"), Integer)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImageIndex = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImageIndex"), Integer)
        Me.BarButtonItem1.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'StartDate
        '
        resources.ApplyResources(Me.StartDate, "StartDate")
        Me.StartDate.Edit = Me.StartDateBox
        Me.StartDate.Id = 5
        Me.StartDate.ImageOptions.ImageIndex = CType(resources.GetObject("StartDate.ImageOptions.ImageIndex"), Integer)
        Me.StartDate.ImageOptions.LargeImageIndex = CType(resources.GetObject("StartDate.ImageOptions.LargeImageIndex"), Integer)
        Me.StartDate.ImageOptions.SvgImage = CType(resources.GetObject("StartDate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.StartDate.Name = "StartDate"
        '
        'StartDateBox
        '
        resources.ApplyResources(Me.StartDateBox, "StartDateBox")
        Me.StartDateBox.Mask.AutoComplete = CType(resources.GetObject("StartDateBox.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.StartDateBox.Mask.BeepOnError = CType(resources.GetObject("StartDateBox.Mask.BeepOnError"), Boolean)
        Me.StartDateBox.Mask.EditMask = resources.GetString("StartDateBox.Mask.EditMask")
        Me.StartDateBox.Mask.IgnoreMaskBlank = CType(resources.GetObject("StartDateBox.Mask.IgnoreMaskBlank"), Boolean)
        Me.StartDateBox.Mask.MaskType = CType(resources.GetObject("StartDateBox.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.StartDateBox.Mask.PlaceHolder = CType(resources.GetObject("StartDateBox.Mask.PlaceHolder"), Char)
        Me.StartDateBox.Mask.SaveLiteral = CType(resources.GetObject("StartDateBox.Mask.SaveLiteral"), Boolean)
        Me.StartDateBox.Mask.ShowPlaceHolders = CType(resources.GetObject("StartDateBox.Mask.ShowPlaceHolders"), Boolean)
        Me.StartDateBox.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("StartDateBox.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.StartDateBox.Name = "StartDateBox"
        '
        'EndDate
        '
        resources.ApplyResources(Me.EndDate, "EndDate")
        Me.EndDate.Edit = Me.EndDateBox
        Me.EndDate.Id = 6
        Me.EndDate.ImageOptions.ImageIndex = CType(resources.GetObject("EndDate.ImageOptions.ImageIndex"), Integer)
        Me.EndDate.ImageOptions.LargeImageIndex = CType(resources.GetObject("EndDate.ImageOptions.LargeImageIndex"), Integer)
        Me.EndDate.ImageOptions.SvgImage = CType(resources.GetObject("EndDate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.EndDate.Name = "EndDate"
        '
        'EndDateBox
        '
        resources.ApplyResources(Me.EndDateBox, "EndDateBox")
        Me.EndDateBox.Mask.AutoComplete = CType(resources.GetObject("EndDateBox.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.EndDateBox.Mask.BeepOnError = CType(resources.GetObject("EndDateBox.Mask.BeepOnError"), Boolean)
        Me.EndDateBox.Mask.EditMask = resources.GetString("EndDateBox.Mask.EditMask")
        Me.EndDateBox.Mask.IgnoreMaskBlank = CType(resources.GetObject("EndDateBox.Mask.IgnoreMaskBlank"), Boolean)
        Me.EndDateBox.Mask.MaskType = CType(resources.GetObject("EndDateBox.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.EndDateBox.Mask.PlaceHolder = CType(resources.GetObject("EndDateBox.Mask.PlaceHolder"), Char)
        Me.EndDateBox.Mask.SaveLiteral = CType(resources.GetObject("EndDateBox.Mask.SaveLiteral"), Boolean)
        Me.EndDateBox.Mask.ShowPlaceHolders = CType(resources.GetObject("EndDateBox.Mask.ShowPlaceHolders"), Boolean)
        Me.EndDateBox.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("EndDateBox.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.EndDateBox.Name = "EndDateBox"
        '
        'VisitScadulePage
        '
        Me.VisitScadulePage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.VisitScadulePage.ImageOptions.ImageIndex = CType(resources.GetObject("VisitScadulePage.ImageOptions.ImageIndex"), Integer)
        Me.VisitScadulePage.ImageOptions.SvgImage = CType(resources.GetObject("VisitScadulePage.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.VisitScadulePage.Name = "VisitScadulePage"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPageGroup1.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.SaveBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CancelBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPageGroup2.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPageGroup2.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPageGroup2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.StartDate)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.EndDate)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        resources.ApplyResources(Me.RibbonPageGroup2, "RibbonPageGroup2")
        '
        'VisitorRibbonCMB
        '
        resources.ApplyResources(Me.VisitorRibbonCMB, "VisitorRibbonCMB")
        Me.VisitorRibbonCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorRibbonCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorRibbonCMB.Name = "VisitorRibbonCMB"
        Me.VisitorRibbonCMB.PopupFilterMode = DevExpress.XtraEditors.PopupFilterMode.StartsWith
        Me.VisitorRibbonCMB.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
        Me.VisitorRibbonCMB.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'RibbonStatusBar1
        '
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.VisitScaduleRibbon
        '
        'RibbonPage2
        '
        Me.RibbonPage2.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPage2.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPage2.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage2.Name = "RibbonPage2"
        resources.ApplyResources(Me.RibbonPage2, "RibbonPage2")
        '
        'GoodsQuotaForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.VisitScaduleRibbon)
        Me.Name = "GoodsQuotaForm"
        Me.Ribbon = Me.VisitScaduleRibbon
        Me.StatusBar = Me.RibbonStatusBar1
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGridLookUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorLookUpCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoneLookUpEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitScaduleRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDateBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDateBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRibbonCMB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColVisitorCMB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VisitorLookUpCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColZone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColComment As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ZoneLookUpEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents VisitScaduleRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents VisitScadulePage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents SaveBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CancelBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridMiladiDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents VisitorRibbonCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents StartDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents StartDateBox As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents EndDate As DevExpress.XtraBars.BarEditItem
    Friend WithEvents EndDateBox As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ColMiladiDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GoodsGridLookUp As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColStartDateMiladi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColEndDateMiladi As DevExpress.XtraGrid.Columns.GridColumn
End Class
