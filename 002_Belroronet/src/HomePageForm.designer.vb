Partial Class HomePageForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HomePageForm))
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleIconSet1 As DevExpress.XtraEditors.FormatConditionRuleIconSet = New DevExpress.XtraEditors.FormatConditionRuleIconSet()
        Dim FormatConditionIconSet1 As DevExpress.XtraEditors.FormatConditionIconSet = New DevExpress.XtraEditors.FormatConditionIconSet()
        Dim FormatConditionIconSetIcon1 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Dim FormatConditionIconSetIcon2 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Dim FormatConditionIconSetIcon3 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ContextButton1 As DevExpress.Utils.ContextButton = New DevExpress.Utils.ContextButton()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim ContextButton2 As DevExpress.Utils.ContextButton = New DevExpress.Utils.ContextButton()
        Dim TableColumnDefinition1 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition2 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition3 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition4 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition5 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition6 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableRowDefinition1 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition2 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition3 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableSpan1 As DevExpress.XtraEditors.TableLayout.TableSpan = New DevExpress.XtraEditors.TableLayout.TableSpan()
        Dim TableSpan2 As DevExpress.XtraEditors.TableLayout.TableSpan = New DevExpress.XtraEditors.TableLayout.TableSpan()
        Dim TableSpan3 As DevExpress.XtraEditors.TableLayout.TableSpan = New DevExpress.XtraEditors.TableLayout.TableSpan()
        Dim TableSpan4 As DevExpress.XtraEditors.TableLayout.TableSpan = New DevExpress.XtraEditors.TableLayout.TableSpan()
        Dim TileViewItemElement1 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement2 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement3 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement4 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement5 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement6 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement7 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement8 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim GridFormatRule2 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleIconSet2 As DevExpress.XtraEditors.FormatConditionRuleIconSet = New DevExpress.XtraEditors.FormatConditionRuleIconSet()
        Dim FormatConditionIconSet2 As DevExpress.XtraEditors.FormatConditionIconSet = New DevExpress.XtraEditors.FormatConditionIconSet()
        Dim FormatConditionIconSetIcon4 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Dim FormatConditionIconSetIcon5 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Dim FormatConditionIconSetIcon6 As DevExpress.XtraEditors.FormatConditionIconSetIcon = New DevExpress.XtraEditors.FormatConditionIconSetIcon()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRow = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colComment = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colCategory = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colDate = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colLink = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colNew = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colTotalChange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.InfoIntoCustomerBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CurrencyGrid = New DevExpress.XtraGrid.GridControl()
        Me.CurrencyView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.MobileIntroCustomerTxt = New DevExpress.XtraEditors.TextEdit()
        Me.NameIntroCustomerTXT = New DevExpress.XtraEditors.TextEdit()
        Me.SaveIntroCustomerBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.BlogTileControl = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
        Me.BlogTileItem = New DevExpress.XtraEditors.TileItem()
        Me.btnReguestSupport = New DevExpress.XtraEditors.SimpleButton()
        Me.prgSupportHID = New DevExpress.XtraEditors.ProgressBarControl()
        Me.txtLockValidDate = New DevExpress.XtraEditors.TextEdit()
        Me.txtLockHID = New DevExpress.XtraEditors.TextEdit()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.VideoSchCtrl = New DevExpress.XtraEditors.SearchControl()
        Me.VideoGrid = New DevExpress.XtraGrid.GridControl()
        Me.VideoTileView = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.CurrencyTotalGrid = New DevExpress.XtraGrid.GridControl()
        Me.CurrencyTotalView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColTotaltitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalLowPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalHighPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalChangePrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalUpdateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UpdateGrid = New DevExpress.XtraGrid.GridControl()
        Me.UpdateView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colShamsiDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemComment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LockLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem4 = New DevExpress.XtraLayout.SplitterItem()
        Me.UpdatebtnLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.UpdateLayoutControl = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.UpdateGridLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CurrencyLayoutTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem3 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LockBGWorker = New System.ComponentModel.BackgroundWorker()
        Me.CurrencyBGWorker = New System.ComponentModel.BackgroundWorker()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.CurrencyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MobileIntroCustomerTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameIntroCustomerTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prgSupportHID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLockValidDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLockHID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VideoSchCtrl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VideoGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VideoTileView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyTotalGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyTotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LockLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdatebtnLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateLayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateGridLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyLayoutTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "تغییر"
        Me.GridColumn3.DisplayFormat.FormatString = "p"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Change"
        Me.GridColumn3.MinWidth = 29
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 73
        '
        'colRow
        '
        Me.colRow.Caption = "ردیف"
        Me.colRow.FieldName = "Sort"
        Me.colRow.MinWidth = 29
        Me.colRow.Name = "colRow"
        Me.colRow.Visible = True
        Me.colRow.VisibleIndex = 0
        Me.colRow.Width = 107
        '
        'colTitle
        '
        Me.colTitle.Caption = "عنوان"
        Me.colTitle.FieldName = "Title"
        Me.colTitle.MinWidth = 29
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 107
        '
        'colComment
        '
        Me.colComment.Caption = "توضیحات"
        Me.colComment.FieldName = "Comment"
        Me.colComment.MinWidth = 29
        Me.colComment.Name = "colComment"
        Me.colComment.Visible = True
        Me.colComment.VisibleIndex = 2
        Me.colComment.Width = 107
        '
        'colID
        '
        Me.colID.Caption = "کد"
        Me.colID.FieldName = "ID"
        Me.colID.MinWidth = 29
        Me.colID.Name = "colID"
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 3
        Me.colID.Width = 107
        '
        'colCategory
        '
        Me.colCategory.Caption = "دسته بندی"
        Me.colCategory.FieldName = "Category"
        Me.colCategory.MinWidth = 29
        Me.colCategory.Name = "colCategory"
        Me.colCategory.Visible = True
        Me.colCategory.VisibleIndex = 4
        Me.colCategory.Width = 107
        '
        'colDate
        '
        Me.colDate.Caption = "تاریخ انتشار"
        Me.colDate.FieldName = "RegisterDate"
        Me.colDate.MinWidth = 29
        Me.colDate.Name = "colDate"
        Me.colDate.Visible = True
        Me.colDate.VisibleIndex = 5
        Me.colDate.Width = 107
        '
        'colLink
        '
        Me.colLink.Caption = "لینک"
        Me.colLink.FieldName = "Link"
        Me.colLink.MinWidth = 29
        Me.colLink.Name = "colLink"
        Me.colLink.Width = 107
        '
        'colNew
        '
        Me.colNew.Caption = "جدید"
        Me.colNew.FieldName = "IsNew"
        Me.colNew.MinWidth = 29
        Me.colNew.Name = "colNew"
        Me.colNew.Visible = True
        Me.colNew.VisibleIndex = 6
        Me.colNew.Width = 107
        '
        'colTotalChange
        '
        Me.colTotalChange.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalChange.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalChange.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalChange.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalChange.Caption = "درصد تغییر"
        Me.colTotalChange.DisplayFormat.FormatString = "p"
        Me.colTotalChange.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalChange.FieldName = "Change"
        Me.colTotalChange.MinWidth = 29
        Me.colTotalChange.Name = "colTotalChange"
        Me.colTotalChange.OptionsColumn.AllowEdit = False
        Me.colTotalChange.OptionsColumn.AllowFocus = False
        Me.colTotalChange.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalChange.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalChange.OptionsColumn.AllowMove = False
        Me.colTotalChange.Visible = True
        Me.colTotalChange.VisibleIndex = 5
        Me.colTotalChange.Width = 107
        '
        'MainLayout
        '
        Me.MainLayout.AllowCustomization = False
        Me.MainLayout.Controls.Add(Me.btnUpdate)
        Me.MainLayout.Controls.Add(Me.InfoIntoCustomerBtn)
        Me.MainLayout.Controls.Add(Me.CurrencyGrid)
        Me.MainLayout.Controls.Add(Me.SimpleButton2)
        Me.MainLayout.Controls.Add(Me.MobileIntroCustomerTxt)
        Me.MainLayout.Controls.Add(Me.NameIntroCustomerTXT)
        Me.MainLayout.Controls.Add(Me.SaveIntroCustomerBTN)
        Me.MainLayout.Controls.Add(Me.BlogTileControl)
        Me.MainLayout.Controls.Add(Me.btnReguestSupport)
        Me.MainLayout.Controls.Add(Me.prgSupportHID)
        Me.MainLayout.Controls.Add(Me.txtLockValidDate)
        Me.MainLayout.Controls.Add(Me.txtLockHID)
        Me.MainLayout.Controls.Add(Me.PictureEdit1)
        Me.MainLayout.Controls.Add(Me.VideoSchCtrl)
        Me.MainLayout.Controls.Add(Me.VideoGrid)
        Me.MainLayout.Controls.Add(Me.CurrencyTotalGrid)
        Me.MainLayout.Controls.Add(Me.UpdateGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlGroup7})
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(985, 371, 812, 500)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1390, 551)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'btnUpdate
        '
        Me.btnUpdate.ImageOptions.Image = CType(resources.GetObject("btnUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(1032, 503)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(345, 36)
        Me.btnUpdate.StyleController = Me.MainLayout
        Me.btnUpdate.TabIndex = 16
        '
        'InfoIntoCustomerBtn
        '
        Me.InfoIntoCustomerBtn.ImageOptions.Image = CType(resources.GetObject("InfoIntoCustomerBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.InfoIntoCustomerBtn.Location = New System.Drawing.Point(26, 165)
        Me.InfoIntoCustomerBtn.Name = "InfoIntoCustomerBtn"
        Me.InfoIntoCustomerBtn.Size = New System.Drawing.Size(148, 36)
        Me.InfoIntoCustomerBtn.StyleController = Me.MainLayout
        Me.InfoIntoCustomerBtn.TabIndex = 14
        Me.InfoIntoCustomerBtn.Text = "اطلاعات بیشتر"
        '
        'CurrencyGrid
        '
        Me.CurrencyGrid.Location = New System.Drawing.Point(26, 268)
        Me.CurrencyGrid.MainView = Me.CurrencyView
        Me.CurrencyGrid.Name = "CurrencyGrid"
        Me.CurrencyGrid.Size = New System.Drawing.Size(285, 259)
        Me.CurrencyGrid.TabIndex = 5
        Me.CurrencyGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CurrencyView})
        '
        'CurrencyView
        '
        Me.CurrencyView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CurrencyView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.CurrencyView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        GridFormatRule1.Column = Me.GridColumn3
        GridFormatRule1.Name = "Format0"
        FormatConditionIconSet1.CategoryName = "Positive/Negative"
        FormatConditionIconSetIcon1.PredefinedName = "Triangles3_3.png"
        FormatConditionIconSetIcon1.Value = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        FormatConditionIconSetIcon1.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.Greater
        FormatConditionIconSetIcon2.PredefinedName = "Triangles3_2.png"
        FormatConditionIconSetIcon2.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.Greater
        FormatConditionIconSetIcon3.PredefinedName = "Triangles3_1.png"
        FormatConditionIconSet1.Icons.Add(FormatConditionIconSetIcon1)
        FormatConditionIconSet1.Icons.Add(FormatConditionIconSetIcon2)
        FormatConditionIconSet1.Icons.Add(FormatConditionIconSetIcon3)
        FormatConditionIconSet1.Name = "PositiveNegativeTriangles"
        FormatConditionIconSet1.ValueType = DevExpress.XtraEditors.FormatConditionValueType.Automatic
        FormatConditionRuleIconSet1.IconSet = FormatConditionIconSet1
        GridFormatRule1.Rule = FormatConditionRuleIconSet1
        Me.CurrencyView.FormatRules.Add(GridFormatRule1)
        Me.CurrencyView.GridControl = Me.CurrencyGrid
        Me.CurrencyView.Name = "CurrencyView"
        Me.CurrencyView.OptionsBehavior.KeepFocusedRowOnUpdate = False
        Me.CurrencyView.OptionsCustomization.AllowQuickHideColumns = False
        Me.CurrencyView.OptionsDetail.EnableMasterViewMode = False
        Me.CurrencyView.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.CurrencyView.OptionsView.ShowGroupPanel = False
        Me.CurrencyView.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "عنوان"
        Me.GridColumn1.FieldName = "Title"
        Me.GridColumn1.MinWidth = 29
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 70
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "قیمت"
        Me.GridColumn2.DisplayFormat.FormatString = "##,##"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "Price"
        Me.GridColumn2.MinWidth = 29
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 70
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "زمان"
        Me.GridColumn4.FieldName = "UpdateTime"
        Me.GridColumn4.MinWidth = 29
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 111
        '
        'SimpleButton2
        '
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(27, 47)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(46, 38)
        Me.SimpleButton2.StyleController = Me.MainLayout
        ToolTipTitleItem1.Text = "دوستان و همکاران خود را که به نرم افزار آکمه نیاز دارند را به ما معرفی نمایید"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.SimpleButton2.SuperTip = SuperToolTip1
        Me.SimpleButton2.TabIndex = 0
        '
        'MobileIntroCustomerTxt
        '
        Me.MobileIntroCustomerTxt.Location = New System.Drawing.Point(26, 139)
        Me.MobileIntroCustomerTxt.Name = "MobileIntroCustomerTxt"
        Me.MobileIntroCustomerTxt.Properties.Appearance.Options.UseTextOptions = True
        Me.MobileIntroCustomerTxt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MobileIntroCustomerTxt.Properties.Mask.AutoComplete = DevExpress.XtraEditors.Mask.AutoCompleteType.None
        Me.MobileIntroCustomerTxt.Properties.Mask.EditMask = "(\0)?9\d{9}"
        Me.MobileIntroCustomerTxt.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.MobileIntroCustomerTxt.Size = New System.Drawing.Size(285, 22)
        Me.MobileIntroCustomerTxt.StyleController = Me.MainLayout
        Me.MobileIntroCustomerTxt.TabIndex = 3
        '
        'NameIntroCustomerTXT
        '
        Me.NameIntroCustomerTXT.Location = New System.Drawing.Point(26, 91)
        Me.NameIntroCustomerTXT.Name = "NameIntroCustomerTXT"
        Me.NameIntroCustomerTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.NameIntroCustomerTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NameIntroCustomerTXT.Size = New System.Drawing.Size(285, 22)
        Me.NameIntroCustomerTXT.StyleController = Me.MainLayout
        Me.NameIntroCustomerTXT.TabIndex = 2
        '
        'SaveIntroCustomerBTN
        '
        Me.SaveIntroCustomerBTN.ImageOptions.Image = CType(resources.GetObject("SaveIntroCustomerBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveIntroCustomerBTN.Location = New System.Drawing.Point(178, 165)
        Me.SaveIntroCustomerBTN.Name = "SaveIntroCustomerBTN"
        Me.SaveIntroCustomerBTN.Size = New System.Drawing.Size(133, 36)
        Me.SaveIntroCustomerBTN.StyleController = Me.MainLayout
        Me.SaveIntroCustomerBTN.TabIndex = 4
        Me.SaveIntroCustomerBTN.Text = "ثبت اطلاعات"
        '
        'BlogTileControl
        '
        Me.BlogTileControl.ContextButtonOptions.BottomPanelPadding = New System.Windows.Forms.Padding(0)
        Me.BlogTileControl.ContextButtonOptions.FarPanelPadding = New System.Windows.Forms.Padding(0)
        Me.BlogTileControl.ContextButtonOptions.NearPanelPadding = New System.Windows.Forms.Padding(0)
        Me.BlogTileControl.ContextButtonOptions.TopPanelPadding = New System.Windows.Forms.Padding(0)
        ContextButton1.AlignmentOptions.Panel = DevExpress.Utils.ContextItemPanel.Center
        ContextButton1.AppearanceHover.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        ContextButton1.AppearanceHover.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ContextButton1.AppearanceHover.ForeColor = System.Drawing.Color.White
        ContextButton1.AppearanceHover.Options.UseBackColor = True
        ContextButton1.AppearanceHover.Options.UseFont = True
        ContextButton1.AppearanceHover.Options.UseForeColor = True
        ContextButton1.AppearanceNormal.BackColor = System.Drawing.Color.Red
        ContextButton1.AppearanceNormal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ContextButton1.AppearanceNormal.ForeColor = System.Drawing.Color.White
        ContextButton1.AppearanceNormal.Options.UseBackColor = True
        ContextButton1.AppearanceNormal.Options.UseFont = True
        ContextButton1.AppearanceNormal.Options.UseForeColor = True
        ContextButton1.Caption = "مشاهده"
        ContextButton1.Id = New System.Guid("74314158-74a6-4a9f-8920-c0bc68f40823")
        ContextButton1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ContextButton1.Name = "contextButton1"
        Me.BlogTileControl.ContextButtons.Add(ContextButton1)
        Me.BlogTileControl.Groups.Add(Me.TileGroup2)
        Me.BlogTileControl.LayoutMode = DevExpress.XtraEditors.TileControlLayoutMode.List
        Me.BlogTileControl.Location = New System.Drawing.Point(1045, 278)
        Me.BlogTileControl.MaxId = 1
        Me.BlogTileControl.MaximumSize = New System.Drawing.Size(343, 225)
        Me.BlogTileControl.MinimumSize = New System.Drawing.Size(229, 150)
        Me.BlogTileControl.Name = "BlogTileControl"
        Me.BlogTileControl.OptionsAdaptiveLayout.ItemMinSize = New System.Drawing.Size(200, 150)
        Me.BlogTileControl.Padding = New System.Windows.Forms.Padding(0)
        Me.BlogTileControl.RowCount = 0
        Me.BlogTileControl.SelectedItem = Me.BlogTileItem
        Me.BlogTileControl.Size = New System.Drawing.Size(319, 196)
        Me.BlogTileControl.TabIndex = 13
        '
        'TileGroup2
        '
        Me.TileGroup2.Items.Add(Me.BlogTileItem)
        Me.TileGroup2.Name = "TileGroup2"
        '
        'BlogTileItem
        '
        Me.BlogTileItem.BackgroundImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        Me.BlogTileItem.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement1.ImageOptions.ImageToTextIndent = 0
        TileItemElement1.Text = ""
        Me.BlogTileItem.Elements.Add(TileItemElement1)
        Me.BlogTileItem.EnableItemDoubleClickEvent = DevExpress.Utils.DefaultBoolean.[True]
        Me.BlogTileItem.Id = 0
        Me.BlogTileItem.Name = "BlogTileItem"
        Me.BlogTileItem.Padding = New System.Windows.Forms.Padding(0)
        '
        'btnReguestSupport
        '
        Me.btnReguestSupport.Enabled = False
        Me.btnReguestSupport.Location = New System.Drawing.Point(1045, 184)
        Me.btnReguestSupport.Name = "btnReguestSupport"
        Me.btnReguestSupport.Size = New System.Drawing.Size(319, 27)
        Me.btnReguestSupport.StyleController = Me.MainLayout
        Me.btnReguestSupport.TabIndex = 12
        Me.btnReguestSupport.Text = "تمدید پشتیبانی"
        '
        'prgSupportHID
        '
        Me.prgSupportHID.Location = New System.Drawing.Point(1045, 160)
        Me.prgSupportHID.Name = "prgSupportHID"
        Me.prgSupportHID.Properties.Maximum = 365
        Me.prgSupportHID.Properties.PercentView = False
        Me.prgSupportHID.Properties.ShowTitle = True
        Me.prgSupportHID.Properties.Step = 1
        Me.prgSupportHID.Size = New System.Drawing.Size(221, 20)
        Me.prgSupportHID.StyleController = Me.MainLayout
        Me.prgSupportHID.TabIndex = 11
        '
        'txtLockValidDate
        '
        Me.txtLockValidDate.Location = New System.Drawing.Point(1045, 114)
        Me.txtLockValidDate.Name = "txtLockValidDate"
        Me.txtLockValidDate.Size = New System.Drawing.Size(221, 22)
        Me.txtLockValidDate.StyleController = Me.MainLayout
        Me.txtLockValidDate.TabIndex = 10
        '
        'txtLockHID
        '
        Me.txtLockHID.Location = New System.Drawing.Point(1045, 68)
        Me.txtLockHID.Name = "txtLockHID"
        Me.txtLockHID.Size = New System.Drawing.Size(221, 22)
        Me.txtLockHID.StyleController = Me.MainLayout
        Me.txtLockHID.TabIndex = 8
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(1270, 48)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(94, 132)
        Me.PictureEdit1.StyleController = Me.MainLayout
        Me.PictureEdit1.TabIndex = 9
        '
        'VideoSchCtrl
        '
        Me.VideoSchCtrl.Client = Me.VideoGrid
        Me.VideoSchCtrl.Location = New System.Drawing.Point(356, 53)
        Me.VideoSchCtrl.Name = "VideoSchCtrl"
        Me.VideoSchCtrl.Properties.AutoHeight = False
        Me.VideoSchCtrl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.VideoSchCtrl.Properties.Client = Me.VideoGrid
        Me.VideoSchCtrl.Properties.ShowClearButton = False
        Me.VideoSchCtrl.Size = New System.Drawing.Size(644, 38)
        Me.VideoSchCtrl.StyleController = Me.MainLayout
        Me.VideoSchCtrl.TabIndex = 6
        '
        'VideoGrid
        '
        Me.VideoGrid.Location = New System.Drawing.Point(356, 95)
        Me.VideoGrid.MainView = Me.VideoTileView
        Me.VideoGrid.Name = "VideoGrid"
        Me.VideoGrid.Size = New System.Drawing.Size(644, 411)
        Me.VideoGrid.TabIndex = 7
        Me.VideoGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VideoTileView})
        '
        'VideoTileView
        '
        Me.VideoTileView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRow, Me.colTitle, Me.colComment, Me.colID, Me.colLink, Me.colCategory, Me.colDate, Me.colNew})
        ContextButton2.AlignmentOptions.Position = DevExpress.Utils.ContextItemPosition.Inner
        ContextButton2.Id = New System.Guid("0d3263d4-17f4-42ef-b42c-844c7ebc41ef")
        ContextButton2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ContextButton2.Name = "PlayVideoCtnBtn"
        Me.VideoTileView.ContextButtons.Add(ContextButton2)
        Me.VideoTileView.GridControl = Me.VideoGrid
        Me.VideoTileView.Name = "VideoTileView"
        Me.VideoTileView.OptionsTiles.AllowItemHover = True
        Me.VideoTileView.OptionsTiles.AllowPressAnimation = False
        Me.VideoTileView.OptionsTiles.IndentBetweenGroups = 0
        Me.VideoTileView.OptionsTiles.ItemPadding = New System.Windows.Forms.Padding(12, 8, 0, 8)
        Me.VideoTileView.OptionsTiles.ItemSize = New System.Drawing.Size(582, 78)
        Me.VideoTileView.OptionsTiles.LayoutMode = DevExpress.XtraGrid.Views.Tile.TileViewLayoutMode.List
        Me.VideoTileView.OptionsTiles.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VideoTileView.OptionsTiles.Padding = New System.Windows.Forms.Padding(0)
        Me.VideoTileView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colRow, DevExpress.Data.ColumnSortOrder.Ascending)})
        TableColumnDefinition1.Length.Value = 119.0R
        TableColumnDefinition2.Length.Value = 120.0R
        TableColumnDefinition3.Length.Value = 194.0R
        TableColumnDefinition4.Length.Value = 83.0R
        TableColumnDefinition5.Length.Value = 30.0R
        TableColumnDefinition6.Length.Value = 4.0R
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition1)
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition2)
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition3)
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition4)
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition5)
        Me.VideoTileView.TileColumns.Add(TableColumnDefinition6)
        Me.VideoTileView.TileRows.Add(TableRowDefinition1)
        Me.VideoTileView.TileRows.Add(TableRowDefinition2)
        Me.VideoTileView.TileRows.Add(TableRowDefinition3)
        TableSpan1.ColumnSpan = 4
        TableSpan1.RowIndex = 1
        TableSpan2.ColumnIndex = 5
        TableSpan2.RowSpan = 3
        TableSpan3.ColumnIndex = 4
        TableSpan3.RowSpan = 3
        TableSpan4.ColumnSpan = 4
        Me.VideoTileView.TileSpans.Add(TableSpan1)
        Me.VideoTileView.TileSpans.Add(TableSpan2)
        Me.VideoTileView.TileSpans.Add(TableSpan3)
        Me.VideoTileView.TileSpans.Add(TableSpan4)
        TileViewItemElement1.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileViewItemElement1.Appearance.Normal.Options.UseFont = True
        TileViewItemElement1.Column = Me.colRow
        TileViewItemElement1.ColumnIndex = 4
        TileViewItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement1.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement1.Text = "colRow"
        TileViewItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement2.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileViewItemElement2.Appearance.Normal.Options.UseFont = True
        TileViewItemElement2.Column = Me.colTitle
        TileViewItemElement2.ColumnIndex = 2
        TileViewItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement2.Text = "colTitle"
        TileViewItemElement2.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileViewItemElement3.Column = Me.colComment
        TileViewItemElement3.ColumnIndex = 2
        TileViewItemElement3.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement3.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement3.RowIndex = 1
        TileViewItemElement3.Text = "colComment"
        TileViewItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileViewItemElement4.Column = Me.colID
        TileViewItemElement4.ColumnIndex = 3
        TileViewItemElement4.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement4.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement4.RowIndex = 2
        TileViewItemElement4.Text = "colID"
        TileViewItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement5.Column = Me.colCategory
        TileViewItemElement5.ColumnIndex = 2
        TileViewItemElement5.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement5.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement5.RowIndex = 2
        TileViewItemElement5.Text = "colCategory"
        TileViewItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement6.Column = Me.colDate
        TileViewItemElement6.ColumnIndex = 1
        TileViewItemElement6.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement6.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement6.RowIndex = 2
        TileViewItemElement6.Text = "colDate"
        TileViewItemElement6.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement7.Column = Me.colLink
        TileViewItemElement7.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement7.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement7.RowIndex = 2
        TileViewItemElement7.Text = "colLink"
        TileViewItemElement7.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement8.Column = Me.colNew
        TileViewItemElement8.ColumnIndex = 5
        TileViewItemElement8.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement8.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement8.RowIndex = 1
        TileViewItemElement8.StretchVertical = True
        TileViewItemElement8.Text = "colNew"
        TileViewItemElement8.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement8.TextVisible = False
        TileViewItemElement8.Width = 3
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement1)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement2)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement3)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement4)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement5)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement6)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement7)
        Me.VideoTileView.TileTemplate.Add(TileViewItemElement8)
        '
        'CurrencyTotalGrid
        '
        Me.CurrencyTotalGrid.Location = New System.Drawing.Point(356, 53)
        Me.CurrencyTotalGrid.MainView = Me.CurrencyTotalView
        Me.CurrencyTotalGrid.Name = "CurrencyTotalGrid"
        Me.CurrencyTotalGrid.Size = New System.Drawing.Size(644, 453)
        Me.CurrencyTotalGrid.TabIndex = 17
        Me.CurrencyTotalGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CurrencyTotalView})
        '
        'CurrencyTotalView
        '
        Me.CurrencyTotalView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColTotaltitle, Me.colTotalPrice, Me.colTotalLowPrice, Me.colTotalHighPrice, Me.colTotalChangePrice, Me.colTotalChange, Me.colTotalUpdateTime})
        GridFormatRule2.Column = Me.colTotalChange
        GridFormatRule2.Name = "Format0"
        FormatConditionIconSet2.CategoryName = "Positive/Negative"
        FormatConditionIconSetIcon4.PredefinedName = "Triangles3_3.png"
        FormatConditionIconSetIcon4.Value = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        FormatConditionIconSetIcon4.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.Greater
        FormatConditionIconSetIcon5.PredefinedName = "Triangles3_2.png"
        FormatConditionIconSetIcon5.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.Greater
        FormatConditionIconSetIcon6.PredefinedName = "Triangles3_1.png"
        FormatConditionIconSet2.Icons.Add(FormatConditionIconSetIcon4)
        FormatConditionIconSet2.Icons.Add(FormatConditionIconSetIcon5)
        FormatConditionIconSet2.Icons.Add(FormatConditionIconSetIcon6)
        FormatConditionIconSet2.Name = "PositiveNegativeTriangles"
        FormatConditionIconSet2.ValueType = DevExpress.XtraEditors.FormatConditionValueType.Automatic
        FormatConditionRuleIconSet2.IconSet = FormatConditionIconSet2
        GridFormatRule2.Rule = FormatConditionRuleIconSet2
        Me.CurrencyTotalView.FormatRules.Add(GridFormatRule2)
        Me.CurrencyTotalView.GridControl = Me.CurrencyTotalGrid
        Me.CurrencyTotalView.Name = "CurrencyTotalView"
        Me.CurrencyTotalView.OptionsView.ShowAutoFilterRow = True
        Me.CurrencyTotalView.OptionsView.ShowGroupPanel = False
        '
        'ColTotaltitle
        '
        Me.ColTotaltitle.AppearanceCell.Options.UseTextOptions = True
        Me.ColTotaltitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColTotaltitle.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTotaltitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColTotaltitle.Caption = "عنوان"
        Me.ColTotaltitle.FieldName = "Title"
        Me.ColTotaltitle.MinWidth = 29
        Me.ColTotaltitle.Name = "ColTotaltitle"
        Me.ColTotaltitle.OptionsColumn.AllowEdit = False
        Me.ColTotaltitle.OptionsColumn.AllowFocus = False
        Me.ColTotaltitle.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColTotaltitle.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColTotaltitle.OptionsColumn.AllowMove = False
        Me.ColTotaltitle.Visible = True
        Me.ColTotaltitle.VisibleIndex = 0
        Me.ColTotaltitle.Width = 107
        '
        'colTotalPrice
        '
        Me.colTotalPrice.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalPrice.Caption = "قیمت زنده"
        Me.colTotalPrice.DisplayFormat.FormatString = "##,##"
        Me.colTotalPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalPrice.FieldName = "Price"
        Me.colTotalPrice.MinWidth = 29
        Me.colTotalPrice.Name = "colTotalPrice"
        Me.colTotalPrice.OptionsColumn.AllowEdit = False
        Me.colTotalPrice.OptionsColumn.AllowFocus = False
        Me.colTotalPrice.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalPrice.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalPrice.OptionsColumn.AllowMove = False
        Me.colTotalPrice.Visible = True
        Me.colTotalPrice.VisibleIndex = 1
        Me.colTotalPrice.Width = 107
        '
        'colTotalLowPrice
        '
        Me.colTotalLowPrice.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalLowPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalLowPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalLowPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalLowPrice.Caption = "کمترین قیمت"
        Me.colTotalLowPrice.DisplayFormat.FormatString = "##,##"
        Me.colTotalLowPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalLowPrice.FieldName = "LowPrice"
        Me.colTotalLowPrice.MinWidth = 29
        Me.colTotalLowPrice.Name = "colTotalLowPrice"
        Me.colTotalLowPrice.OptionsColumn.AllowEdit = False
        Me.colTotalLowPrice.OptionsColumn.AllowFocus = False
        Me.colTotalLowPrice.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalLowPrice.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalLowPrice.OptionsColumn.AllowMove = False
        Me.colTotalLowPrice.Visible = True
        Me.colTotalLowPrice.VisibleIndex = 2
        Me.colTotalLowPrice.Width = 107
        '
        'colTotalHighPrice
        '
        Me.colTotalHighPrice.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalHighPrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalHighPrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalHighPrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalHighPrice.Caption = "بیشترین قیمت"
        Me.colTotalHighPrice.DisplayFormat.FormatString = "##,##"
        Me.colTotalHighPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalHighPrice.FieldName = "HighPrice"
        Me.colTotalHighPrice.MinWidth = 29
        Me.colTotalHighPrice.Name = "colTotalHighPrice"
        Me.colTotalHighPrice.OptionsColumn.AllowEdit = False
        Me.colTotalHighPrice.OptionsColumn.AllowFocus = False
        Me.colTotalHighPrice.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalHighPrice.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalHighPrice.OptionsColumn.AllowMove = False
        Me.colTotalHighPrice.Visible = True
        Me.colTotalHighPrice.VisibleIndex = 3
        Me.colTotalHighPrice.Width = 107
        '
        'colTotalChangePrice
        '
        Me.colTotalChangePrice.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalChangePrice.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalChangePrice.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalChangePrice.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalChangePrice.Caption = "تغییر"
        Me.colTotalChangePrice.DisplayFormat.FormatString = "##,##"
        Me.colTotalChangePrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalChangePrice.FieldName = "ChangePrice"
        Me.colTotalChangePrice.MinWidth = 29
        Me.colTotalChangePrice.Name = "colTotalChangePrice"
        Me.colTotalChangePrice.OptionsColumn.AllowEdit = False
        Me.colTotalChangePrice.OptionsColumn.AllowFocus = False
        Me.colTotalChangePrice.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalChangePrice.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalChangePrice.OptionsColumn.AllowMove = False
        Me.colTotalChangePrice.Visible = True
        Me.colTotalChangePrice.VisibleIndex = 4
        Me.colTotalChangePrice.Width = 107
        '
        'colTotalUpdateTime
        '
        Me.colTotalUpdateTime.AppearanceCell.Options.UseTextOptions = True
        Me.colTotalUpdateTime.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTotalUpdateTime.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalUpdateTime.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalUpdateTime.Caption = "زمان"
        Me.colTotalUpdateTime.FieldName = "UpdateTime"
        Me.colTotalUpdateTime.MinWidth = 29
        Me.colTotalUpdateTime.Name = "colTotalUpdateTime"
        Me.colTotalUpdateTime.OptionsColumn.AllowEdit = False
        Me.colTotalUpdateTime.OptionsColumn.AllowFocus = False
        Me.colTotalUpdateTime.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalUpdateTime.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTotalUpdateTime.OptionsColumn.AllowMove = False
        Me.colTotalUpdateTime.Visible = True
        Me.colTotalUpdateTime.VisibleIndex = 6
        Me.colTotalUpdateTime.Width = 107
        '
        'UpdateGrid
        '
        Me.UpdateGrid.Location = New System.Drawing.Point(356, 53)
        Me.UpdateGrid.MainView = Me.UpdateView
        Me.UpdateGrid.Name = "UpdateGrid"
        Me.UpdateGrid.Size = New System.Drawing.Size(644, 474)
        Me.UpdateGrid.TabIndex = 15
        Me.UpdateGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.UpdateView})
        '
        'UpdateView
        '
        Me.UpdateView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCode, Me.colVersion, Me.colShamsiDate, Me.colItemTitle, Me.colItemComment})
        Me.UpdateView.GridControl = Me.UpdateGrid
        Me.UpdateView.GroupCount = 1
        Me.UpdateView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Max, "ShamsiDate", Nothing, "(تاریخ انتشار: {0})")})
        Me.UpdateView.Name = "UpdateView"
        Me.UpdateView.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[True]
        Me.UpdateView.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.[True]
        Me.UpdateView.OptionsBehavior.AutoExpandAllGroups = True
        Me.UpdateView.OptionsDetail.EnableMasterViewMode = False
        Me.UpdateView.OptionsView.GroupDrawMode = DevExpress.XtraGrid.Views.Grid.GroupDrawMode.Office
        Me.UpdateView.OptionsView.ShowGroupPanel = False
        Me.UpdateView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.UpdateView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colVersion, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'colCode
        '
        Me.colCode.Caption = "کد"
        Me.colCode.FieldName = "ID"
        Me.colCode.MinWidth = 29
        Me.colCode.Name = "colCode"
        Me.colCode.Width = 107
        '
        'colVersion
        '
        Me.colVersion.Caption = "نسخه"
        Me.colVersion.FieldName = "Version"
        Me.colVersion.GroupInterval = DevExpress.XtraGrid.ColumnGroupInterval.DisplayText
        Me.colVersion.MinWidth = 29
        Me.colVersion.Name = "colVersion"
        Me.colVersion.Visible = True
        Me.colVersion.VisibleIndex = 0
        Me.colVersion.Width = 107
        '
        'colShamsiDate
        '
        Me.colShamsiDate.Caption = "تاریخ انتشار"
        Me.colShamsiDate.FieldName = "ShamsiDate"
        Me.colShamsiDate.MinWidth = 29
        Me.colShamsiDate.Name = "colShamsiDate"
        Me.colShamsiDate.Width = 107
        '
        'colItemTitle
        '
        Me.colItemTitle.Caption = "عنوان"
        Me.colItemTitle.FieldName = "ItemTitle"
        Me.colItemTitle.MinWidth = 29
        Me.colItemTitle.Name = "colItemTitle"
        Me.colItemTitle.Visible = True
        Me.colItemTitle.VisibleIndex = 0
        Me.colItemTitle.Width = 107
        '
        'colItemComment
        '
        Me.colItemComment.Caption = "توضیحات"
        Me.colItemComment.FieldName = "ItemComment"
        Me.colItemComment.MinWidth = 29
        Me.colItemComment.Name = "colItemComment"
        Me.colItemComment.Width = 107
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.SimpleButton2
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(44, 42)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 292)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(305, 48)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.SplitterItem1, Me.SplitterItem2, Me.SplitterItem3, Me.SplitterItem4, Me.UpdatebtnLayout, Me.LayoutControlGroup6, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1390, 551)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LockLayout, Me.LayoutControlItem6, Me.LayoutControlItem7})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(1019, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(349, 215)
        Me.LayoutControlGroup2.Text = "مشخصات قفل سخت افزاری"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtLockHID
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 46)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(57, 46)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(225, 46)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "شماره قفل سخت افزاری"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(438, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtLockValidDate
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(0, 46)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(57, 46)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(225, 46)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.Text = "تاریخ اعتبار "
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(438, 17)
        '
        'LockLayout
        '
        Me.LockLayout.Control = Me.PictureEdit1
        Me.LockLayout.Location = New System.Drawing.Point(225, 0)
        Me.LockLayout.MaxSize = New System.Drawing.Size(114, 200)
        Me.LockLayout.MinSize = New System.Drawing.Size(57, 136)
        Me.LockLayout.Name = "LockLayout"
        Me.LockLayout.Size = New System.Drawing.Size(98, 136)
        Me.LockLayout.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LockLayout.TextSize = New System.Drawing.Size(0, 0)
        Me.LockLayout.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.prgSupportHID
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 92)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 44)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(57, 44)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(225, 44)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Text = "پشتیبانی"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(438, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnReguestSupport
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(119, 31)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(323, 31)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8, Me.EmptySpaceItem1})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(1019, 230)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(349, 261)
        Me.LayoutControlGroup4.Text = "آخرین مطالب ما را بخوانید"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.BlogTileControl
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(323, 200)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 200)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(323, 13)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11, Me.SimpleLabelItem2, Me.LayoutControlItem9, Me.LayoutControlItem14})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(315, 205)
        Me.LayoutControlGroup5.Text = "همکاری با آکمه"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem10.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlItem10.Control = Me.NameIntroCustomerTXT
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 21)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(289, 48)
        Me.LayoutControlItem10.Text = "نام و نام خانوادگی شخص مورد نظر"
        Me.LayoutControlItem10.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem10.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(166, 17)
        Me.LayoutControlItem10.TextToControlDistance = 5
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem11.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlItem11.Control = Me.MobileIntroCustomerTxt
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(289, 48)
        Me.LayoutControlItem11.Text = "تلفن همراه شخص مورد نظر"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(130, 17)
        Me.LayoutControlItem11.TextToControlDistance = 5
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AllowHotTrack = False
        Me.SimpleLabelItem2.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.SimpleLabelItem2.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem2.AppearanceItemCaption.Options.UseTextOptions = True
        Me.SimpleLabelItem2.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(289, 21)
        Me.SimpleLabelItem2.Text = "دوستان و همکاران خود را به ما معرفی کنید"
        Me.SimpleLabelItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(198, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SaveIntroCustomerBTN
        Me.LayoutControlItem9.Location = New System.Drawing.Point(152, 117)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(137, 40)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.InfoIntoCustomerBtn
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 117)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(152, 40)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(315, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 531)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 205)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(315, 15)
        '
        'SplitterItem3
        '
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(1004, 0)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(15, 531)
        '
        'SplitterItem4
        '
        Me.SplitterItem4.AllowHotTrack = True
        Me.SplitterItem4.Location = New System.Drawing.Point(1019, 215)
        Me.SplitterItem4.Name = "SplitterItem4"
        Me.SplitterItem4.Size = New System.Drawing.Size(349, 15)
        '
        'UpdatebtnLayout
        '
        Me.UpdatebtnLayout.Control = Me.btnUpdate
        Me.UpdatebtnLayout.Location = New System.Drawing.Point(1019, 491)
        Me.UpdatebtnLayout.Name = "UpdatebtnLayout"
        Me.UpdatebtnLayout.Size = New System.Drawing.Size(349, 40)
        Me.UpdatebtnLayout.TextSize = New System.Drawing.Size(0, 0)
        Me.UpdatebtnLayout.TextVisible = False
        Me.UpdatebtnLayout.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 220)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(315, 311)
        Me.LayoutControlGroup6.Text = "نرخ ارزها"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.CurrencyGrid
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(289, 263)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(330, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup3
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(674, 531)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.UpdateLayoutControl, Me.CurrencyLayoutTab})
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.SimpleLabelItem1})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(648, 478)
        Me.LayoutControlGroup3.Text = "ویدیو های آموزشی"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.VideoGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 42)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(648, 415)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.VideoSchCtrl
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 42)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(75, 42)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(648, 42)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 457)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(648, 21)
        Me.SimpleLabelItem1.Text = "پیشنهاد می گردد جهت درک بهتر مطالب آموزشی ، ویدیو ها را به ترتیب ردیف آن مشاهده نم" &
    "ایید ."
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(438, 17)
        '
        'UpdateLayoutControl
        '
        Me.UpdateLayoutControl.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UpdateGridLayout})
        Me.UpdateLayoutControl.Location = New System.Drawing.Point(0, 0)
        Me.UpdateLayoutControl.Name = "UpdateLayoutControl"
        Me.UpdateLayoutControl.Size = New System.Drawing.Size(648, 478)
        Me.UpdateLayoutControl.Text = "نسخه های بروز رسانی"
        '
        'UpdateGridLayout
        '
        Me.UpdateGridLayout.Control = Me.UpdateGrid
        Me.UpdateGridLayout.Location = New System.Drawing.Point(0, 0)
        Me.UpdateGridLayout.Name = "UpdateGridLayout"
        Me.UpdateGridLayout.Size = New System.Drawing.Size(648, 478)
        Me.UpdateGridLayout.TextSize = New System.Drawing.Size(0, 0)
        Me.UpdateGridLayout.TextVisible = False
        '
        'CurrencyLayoutTab
        '
        Me.CurrencyLayoutTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.SimpleLabelItem3})
        Me.CurrencyLayoutTab.Location = New System.Drawing.Point(0, 0)
        Me.CurrencyLayoutTab.Name = "CurrencyLayoutTab"
        Me.CurrencyLayoutTab.Size = New System.Drawing.Size(648, 478)
        Me.CurrencyLayoutTab.Text = "لیست ارزها"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.CurrencyTotalGrid
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(648, 457)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'SimpleLabelItem3
        '
        Me.SimpleLabelItem3.AllowHotTrack = False
        Me.SimpleLabelItem3.Location = New System.Drawing.Point(0, 457)
        Me.SimpleLabelItem3.Name = "SimpleLabelItem3"
        Me.SimpleLabelItem3.Size = New System.Drawing.Size(648, 21)
        Me.SimpleLabelItem3.Text = "نرخ ارزها هر 30 دقیقه یکبار بصورت اتوماتیک بروز رسانی می گردد"
        Me.SimpleLabelItem3.TextSize = New System.Drawing.Size(438, 17)
        '
        'HomePageForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1390, 551)
        Me.Controls.Add(Me.MainLayout)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "HomePageForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.CurrencyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MobileIntroCustomerTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameIntroCustomerTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prgSupportHID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLockValidDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLockHID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VideoSchCtrl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VideoGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VideoTileView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyTotalGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LockLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdatebtnLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateLayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateGridLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyLayoutTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
