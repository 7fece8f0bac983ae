Partial Class GoodCardForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GoodCardForm))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.RefreshBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SaleChart = New DevExpress.XtraCharts.ChartControl()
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
        Me.TotalRemainVgrid = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.category2 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.row = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.row1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.category3 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.row2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.row3 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.category4 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.row4 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.row5 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.category5 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.row6 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.row7 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.InvoiceAmountVgrid = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.CategoryRow1 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.EditorRow1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow3 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow4 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow5 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow6 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.CategoryRow2 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.EditorRow7 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.EditorRow8 = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.InvoiceQtyVgrid = New DevExpress.XtraVerticalGrid.VGridControl()
        Me.category = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.colSellQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colFromSellQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colBuyQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colFromBuyQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colTransferOutQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colTransferInQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.category1 = New DevExpress.XtraVerticalGrid.Rows.CategoryRow()
        Me.colBuyTempQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.colSellTempQty = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.InventoryDetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.InventoryDetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.InvoiceDetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.InvoiceDetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.InventoryGrid = New DevExpress.XtraGrid.GridControl()
        Me.InventoryView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn50 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn51 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn52 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn53 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn54 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn55 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SellTempGrid = New DevExpress.XtraGrid.GridControl()
        Me.SellTempView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.WarehouseCountingGrid = New DevExpress.XtraGrid.GridControl()
        Me.WarehouseCountingView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn46 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BuyTempGrid = New DevExpress.XtraGrid.GridControl()
        Me.BuyTempView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TransferGrid = New DevExpress.XtraGrid.GridControl()
        Me.TransferView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NotInventoryGrid = New DevExpress.XtraGrid.GridControl()
        Me.NotInventoryView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colInvoiceDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvoiceSerialNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomerName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNetQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTotalFeeNoMaliat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainTabGroup = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.DetailRemainTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InventoryDetailLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TransferAndInvoiceTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SellTempLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BuyTempLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WarehouseCountingLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InventoryNoInvoiceList = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.InventoryGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.SaleChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalRemainVgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceAmountVgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceQtyVgrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryDetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceDetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellTempGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellTempView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarehouseCountingGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarehouseCountingView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyTempGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyTempView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransferGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransferView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotInventoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotInventoryView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTabGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailRemainTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryDetailLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransferAndInvoiceTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SellTempLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyTempLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarehouseCountingLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryNoInvoiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InventoryGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.RefreshBtn)
        Me.MainLayout.Controls.Add(Me.SaleChart)
        Me.MainLayout.Controls.Add(Me.GoodInfo)
        Me.MainLayout.Controls.Add(Me.TotalRemainVgrid)
        Me.MainLayout.Controls.Add(Me.InvoiceAmountVgrid)
        Me.MainLayout.Controls.Add(Me.InvoiceQtyVgrid)
        Me.MainLayout.Controls.Add(Me.TitleBox)
        Me.MainLayout.Controls.Add(Me.InventoryDetailGrid)
        Me.MainLayout.Controls.Add(Me.InvoiceDetailGrid)
        Me.MainLayout.Controls.Add(Me.InventoryGrid)
        Me.MainLayout.Controls.Add(Me.SellTempGrid)
        Me.MainLayout.Controls.Add(Me.WarehouseCountingGrid)
        Me.MainLayout.Controls.Add(Me.BuyTempGrid)
        Me.MainLayout.Controls.Add(Me.TransferGrid)
        Me.MainLayout.Controls.Add(Me.NotInventoryGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.BackColor = System.Drawing.Color.LightGray
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.Options.UseBackColor = True
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.Options.UseFont = True
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.Options.UseTextOptions = True
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainLayout.OptionsPrint.AppearanceGroupCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1225, 615)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'RefreshBtn
        '
        Me.RefreshBtn.ImageOptions.Image = CType(resources.GetObject("RefreshBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBtn.Location = New System.Drawing.Point(12, 12)
        Me.RefreshBtn.Name = "RefreshBtn"
        Me.RefreshBtn.Size = New System.Drawing.Size(89, 27)
        Me.RefreshBtn.StyleController = Me.MainLayout
        Me.RefreshBtn.TabIndex = 19
        Me.RefreshBtn.Text = "بازخوانی"
        '
        'SaleChart
        '
        XyDiagram1.AxisX.DateTimeScaleOptions.AggregateFunction = DevExpress.XtraCharts.AggregateFunction.Maximum
        XyDiagram1.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.SaleChart.Diagram = XyDiagram1
        Me.SaleChart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.SaleChart.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.SaleChart.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.SaleChart.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBox
        Me.SaleChart.Legend.Name = "Default Legend"
        Me.SaleChart.Location = New System.Drawing.Point(12, 43)
        Me.SaleChart.Name = "SaleChart"
        Series1.ArgumentDataMember = "dt"
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series1.CrosshairLabelPattern = "فروش : {V:C}"
        Series1.LegendName = "Default Legend"
        Series1.Name = "فروش"
        Series1.ToolTipSeriesPattern = "{V:C}"
        Series1.ValueDataMembersSerializable = "SellAmount"
        Series2.ArgumentDataMember = "dt"
        Series2.CrosshairLabelPattern = "مرجوعی از : {V:C}"
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series2.Name = "مرجوعی از"
        Series2.ToolTipPointPattern = "{V:C}"
        Series2.ToolTipSeriesPattern = "{V:C}"
        Series2.ValueDataMembersSerializable = "ReturnAmount"
        Me.SaleChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        Me.SaleChart.Size = New System.Drawing.Size(437, 253)
        Me.SaleChart.TabIndex = 14
        ChartTitle1.Text = "فروش ماهانه سال جاری"
        ChartTitle1.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.SaleChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'GoodInfo
        '
        Me.GoodInfo.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.GoodInfo.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.GoodInfo.Location = New System.Drawing.Point(1009, 43)
        Me.GoodInfo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GoodInfo.Name = "GoodInfo"
        Me.GoodInfo.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GoodInfo.OptionsBehavior.Editable = False
        Me.GoodInfo.OptionsBehavior.SmartExpand = False
        Me.GoodInfo.OptionsView.AutoScaleBands = True
        Me.GoodInfo.OptionsView.FixedLineWidth = 1
        Me.GoodInfo.OptionsView.MinRowAutoHeight = 12
        Me.GoodInfo.OptionsView.ShowFocusedFrame = False
        Me.GoodInfo.RecordWidth = 96
        Me.GoodInfo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodInfo.RowHeaderWidth = 104
        Me.GoodInfo.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoSummary, Me.GoodInfoInfoTitle})
        Me.GoodInfo.Size = New System.Drawing.Size(204, 253)
        Me.GoodInfo.TabIndex = 2
        Me.GoodInfo.TabStop = False
        Me.GoodInfo.TreeButtonStyle = DevExpress.XtraVerticalGrid.TreeButtonStyle.OutlookHorz
        '
        'GoodInfoSummary
        '
        Me.GoodInfoSummary.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoRemain, Me.GoodInfoLastFee, Me.GoodInfoLastDate, Me.GoodInfoLastSeller, Me.GoodInfoLastNetFee})
        Me.GoodInfoSummary.Height = 26
        Me.GoodInfoSummary.Name = "GoodInfoSummary"
        Me.GoodInfoSummary.Properties.Caption = "وضعیت"
        '
        'GoodInfoRemain
        '
        Me.GoodInfoRemain.Height = 25
        Me.GoodInfoRemain.Name = "GoodInfoRemain"
        Me.GoodInfoRemain.Properties.Caption = "موجودی"
        Me.GoodInfoRemain.Properties.FieldName = "MixRemain"
        '
        'GoodInfoLastFee
        '
        Me.GoodInfoLastFee.Height = 20
        Me.GoodInfoLastFee.Name = "GoodInfoLastFee"
        Me.GoodInfoLastFee.Properties.Caption = "خرید"
        Me.GoodInfoLastFee.Properties.FieldName = "LastFeeNoCost"
        Me.GoodInfoLastFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoLastDate
        '
        Me.GoodInfoLastDate.Name = "GoodInfoLastDate"
        Me.GoodInfoLastDate.Properties.Caption = "تاریخ"
        Me.GoodInfoLastDate.Properties.FieldName = "LastDate"
        '
        'GoodInfoLastSeller
        '
        Me.GoodInfoLastSeller.Height = 20
        Me.GoodInfoLastSeller.Name = "GoodInfoLastSeller"
        Me.GoodInfoLastSeller.Properties.Caption = "فروشنده"
        Me.GoodInfoLastSeller.Properties.FieldName = "LastSeller"
        '
        'GoodInfoLastNetFee
        '
        Me.GoodInfoLastNetFee.Height = 22
        Me.GoodInfoLastNetFee.Name = "GoodInfoLastNetFee"
        Me.GoodInfoLastNetFee.Properties.Caption = "خرید خالص"
        Me.GoodInfoLastNetFee.Properties.FieldName = "LastFee"
        Me.GoodInfoLastNetFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastNetFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoInfoTitle
        '
        Me.GoodInfoInfoTitle.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoComment, Me.GoodInfoTerm, Me.GoodInfoGroup1, Me.GoodInfoGroup2, Me.GoodInfoUserPrice, Me.GoodInfoWeight})
        Me.GoodInfoInfoTitle.Height = 23
        Me.GoodInfoInfoTitle.Name = "GoodInfoInfoTitle"
        Me.GoodInfoInfoTitle.Properties.Caption = "مشخصات"
        '
        'GoodInfoComment
        '
        Me.GoodInfoComment.Name = "GoodInfoComment"
        Me.GoodInfoComment.Properties.Caption = "توضیحات"
        Me.GoodInfoComment.Properties.FieldName = "Comment"
        '
        'GoodInfoTerm
        '
        Me.GoodInfoTerm.Name = "GoodInfoTerm"
        Me.GoodInfoTerm.Properties.Caption = "شرایط"
        Me.GoodInfoTerm.Properties.FieldName = "Term"
        '
        'GoodInfoGroup1
        '
        Me.GoodInfoGroup1.Height = 22
        Me.GoodInfoGroup1.Name = "GoodInfoGroup1"
        Me.GoodInfoGroup1.Properties.Caption = "گروه1"
        Me.GoodInfoGroup1.Properties.FieldName = "GroupName1"
        '
        'GoodInfoGroup2
        '
        Me.GoodInfoGroup2.Expanded = False
        Me.GoodInfoGroup2.Name = "GoodInfoGroup2"
        Me.GoodInfoGroup2.Properties.Caption = "گروه2"
        Me.GoodInfoGroup2.Properties.FieldName = "GroupName2"
        '
        'GoodInfoUserPrice
        '
        Me.GoodInfoUserPrice.Expanded = False
        Me.GoodInfoUserPrice.Height = 20
        Me.GoodInfoUserPrice.Name = "GoodInfoUserPrice"
        Me.GoodInfoUserPrice.Properties.Caption = "مصرف کننده"
        Me.GoodInfoUserPrice.Properties.FieldName = "UserPrice"
        Me.GoodInfoUserPrice.Properties.Format.FormatString = "c"
        Me.GoodInfoUserPrice.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoWeight
        '
        Me.GoodInfoWeight.Name = "GoodInfoWeight"
        Me.GoodInfoWeight.Properties.Caption = "وزن"
        Me.GoodInfoWeight.Properties.FieldName = "Weight"
        Me.GoodInfoWeight.Properties.Format.FormatString = "f3"
        Me.GoodInfoWeight.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'TotalRemainVgrid
        '
        Me.TotalRemainVgrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotalRemainVgrid.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.TotalRemainVgrid.Location = New System.Drawing.Point(453, 43)
        Me.TotalRemainVgrid.Name = "TotalRemainVgrid"
        Me.TotalRemainVgrid.RecordWidth = 88
        Me.TotalRemainVgrid.RowHeaderWidth = 112
        Me.TotalRemainVgrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.category2, Me.row, Me.row1, Me.category3, Me.row2, Me.row3, Me.category4, Me.row4, Me.row5, Me.category5, Me.row6, Me.row7})
        Me.TotalRemainVgrid.Size = New System.Drawing.Size(202, 253)
        Me.TotalRemainVgrid.TabIndex = 8
        '
        'category2
        '
        Me.category2.Name = "category2"
        Me.category2.Properties.Caption = "موجودی کل"
        '
        'row
        '
        Me.row.Name = "row"
        Me.row.Properties.Caption = "موجودی حسابداری"
        Me.row.Properties.FieldName = "AccountingRemain"
        Me.row.Properties.Format.FormatString = "f"
        Me.row.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'row1
        '
        Me.row1.Name = "row1"
        Me.row1.Properties.Caption = "موجودی فیزیکی"
        Me.row1.Properties.FieldName = "InventoryRemain"
        Me.row1.Properties.Format.FormatString = "f"
        Me.row1.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'category3
        '
        Me.category3.Name = "category3"
        Me.category3.Properties.Caption = "انبارداری"
        '
        'row2
        '
        Me.row2.Name = "row2"
        Me.row2.Properties.Caption = "تعداد کل رسید"
        Me.row2.Properties.FieldName = "InventoryInQty"
        Me.row2.Properties.Format.FormatString = "f"
        Me.row2.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'row3
        '
        Me.row3.Name = "row3"
        Me.row3.Properties.Caption = "تعداد کل حواله"
        Me.row3.Properties.FieldName = "InventoryOutQty"
        Me.row3.Properties.Format.FormatString = "f"
        Me.row3.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'category4
        '
        Me.category4.Name = "category4"
        Me.category4.Properties.Caption = "حسابداری"
        '
        'row4
        '
        Me.row4.Name = "row4"
        Me.row4.Properties.Caption = "تعداد کل ورودی"
        Me.row4.Properties.FieldName = "AccountingInQty"
        Me.row4.Properties.Format.FormatString = "f"
        Me.row4.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'row5
        '
        Me.row5.Name = "row5"
        Me.row5.Properties.Caption = "تعداد کل خروجی"
        Me.row5.Properties.FieldName = "AccountingOutQty"
        '
        'category5
        '
        Me.category5.Name = "category5"
        Me.category5.Properties.Caption = "انبارگردانی"
        '
        'row6
        '
        Me.row6.Name = "row6"
        Me.row6.Properties.Caption = "حسابداری"
        Me.row6.Properties.FieldName = "WarehouseCountingQty"
        Me.row6.Properties.Format.FormatString = "f"
        Me.row6.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'row7
        '
        Me.row7.Name = "row7"
        Me.row7.Properties.Caption = "فیزیکی"
        Me.row7.Properties.FieldName = "WarehouseCountingInvQty"
        Me.row7.Properties.Format.FormatString = "f"
        Me.row7.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'InvoiceAmountVgrid
        '
        Me.InvoiceAmountVgrid.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.InvoiceAmountVgrid.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.InvoiceAmountVgrid.Location = New System.Drawing.Point(659, 43)
        Me.InvoiceAmountVgrid.Name = "InvoiceAmountVgrid"
        Me.InvoiceAmountVgrid.OptionsBehavior.AutoSelectAllInEditor = False
        Me.InvoiceAmountVgrid.OptionsBehavior.Editable = False
        Me.InvoiceAmountVgrid.OptionsBehavior.SmartExpand = False
        Me.InvoiceAmountVgrid.OptionsView.AutoScaleBands = True
        Me.InvoiceAmountVgrid.OptionsView.FixedLineWidth = 1
        Me.InvoiceAmountVgrid.OptionsView.MinRowAutoHeight = 12
        Me.InvoiceAmountVgrid.OptionsView.ShowFocusedFrame = False
        Me.InvoiceAmountVgrid.RecordWidth = 115
        Me.InvoiceAmountVgrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.InvoiceAmountVgrid.RowHeaderWidth = 85
        Me.InvoiceAmountVgrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.CategoryRow1, Me.EditorRow1, Me.EditorRow2, Me.EditorRow3, Me.EditorRow4, Me.EditorRow5, Me.EditorRow6, Me.CategoryRow2, Me.EditorRow7, Me.EditorRow8})
        Me.InvoiceAmountVgrid.Size = New System.Drawing.Size(188, 253)
        Me.InvoiceAmountVgrid.TabIndex = 6
        Me.InvoiceAmountVgrid.TabStop = False
        Me.InvoiceAmountVgrid.TreeButtonStyle = DevExpress.XtraVerticalGrid.TreeButtonStyle.OutlookHorz
        '
        'CategoryRow1
        '
        Me.CategoryRow1.Height = 22
        Me.CategoryRow1.Name = "CategoryRow1"
        Me.CategoryRow1.Properties.Caption = "فاکتورها - مبلغ"
        '
        'EditorRow1
        '
        Me.EditorRow1.Name = "EditorRow1"
        Me.EditorRow1.Properties.Caption = "فروش"
        Me.EditorRow1.Properties.FieldName = "Sell"
        Me.EditorRow1.Properties.Format.FormatString = "c"
        Me.EditorRow1.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.EditorRow1.Properties.RowEdit = Me.RepositoryItemTextEdit1
        '
        'EditorRow2
        '
        Me.EditorRow2.Name = "EditorRow2"
        Me.EditorRow2.Properties.Caption = "مرجوعی از"
        Me.EditorRow2.Properties.FieldName = "FromSell"
        Me.EditorRow2.Properties.Format.FormatString = "c"
        Me.EditorRow2.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'EditorRow3
        '
        Me.EditorRow3.Name = "EditorRow3"
        Me.EditorRow3.Properties.Caption = "خرید"
        Me.EditorRow3.Properties.FieldName = "Buy"
        Me.EditorRow3.Properties.Format.FormatString = "c"
        Me.EditorRow3.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'EditorRow4
        '
        Me.EditorRow4.Name = "EditorRow4"
        Me.EditorRow4.Properties.Caption = "مرجوعی به"
        Me.EditorRow4.Properties.FieldName = "FromBuy"
        Me.EditorRow4.Properties.Format.FormatString = "c"
        Me.EditorRow4.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'EditorRow5
        '
        Me.EditorRow5.Name = "EditorRow5"
        Me.EditorRow5.Properties.Caption = "حواله"
        Me.EditorRow5.Properties.FieldName = "TransferOut"
        Me.EditorRow5.Properties.Format.FormatString = "c"
        Me.EditorRow5.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'EditorRow6
        '
        Me.EditorRow6.Name = "EditorRow6"
        Me.EditorRow6.Properties.Caption = "رسید"
        Me.EditorRow6.Properties.FieldName = "TransferIn"
        Me.EditorRow6.Properties.Format.FormatString = "c"
        Me.EditorRow6.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'CategoryRow2
        '
        Me.CategoryRow2.Name = "CategoryRow2"
        Me.CategoryRow2.Properties.Caption = "پیش فاکتور ها - مبلغ"
        '
        'EditorRow7
        '
        Me.EditorRow7.Name = "EditorRow7"
        Me.EditorRow7.Properties.Caption = "پیش خرید"
        Me.EditorRow7.Properties.FieldName = "BuyTemp"
        Me.EditorRow7.Properties.Format.FormatString = "c"
        Me.EditorRow7.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'EditorRow8
        '
        Me.EditorRow8.Name = "EditorRow8"
        Me.EditorRow8.Properties.Caption = "پیش فروش"
        Me.EditorRow8.Properties.FieldName = "SellTemp"
        Me.EditorRow8.Properties.Format.FormatString = "c"
        Me.EditorRow8.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'InvoiceQtyVgrid
        '
        Me.InvoiceQtyVgrid.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.InvoiceQtyVgrid.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.InvoiceQtyVgrid.Location = New System.Drawing.Point(851, 43)
        Me.InvoiceQtyVgrid.Name = "InvoiceQtyVgrid"
        Me.InvoiceQtyVgrid.RecordWidth = 97
        Me.InvoiceQtyVgrid.RowHeaderWidth = 103
        Me.InvoiceQtyVgrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.category, Me.colSellQty, Me.colFromSellQty, Me.colBuyQty, Me.colFromBuyQty, Me.colTransferOutQty, Me.colTransferInQty, Me.category1, Me.colBuyTempQty, Me.colSellTempQty})
        Me.InvoiceQtyVgrid.Size = New System.Drawing.Size(154, 253)
        Me.InvoiceQtyVgrid.TabIndex = 5
        '
        'category
        '
        Me.category.Height = 22
        Me.category.Name = "category"
        Me.category.Properties.Caption = "فاکتورها - تعداد"
        '
        'colSellQty
        '
        Me.colSellQty.Name = "colSellQty"
        Me.colSellQty.Properties.Caption = "فروش"
        Me.colSellQty.Properties.FieldName = "Sell"
        Me.colSellQty.Properties.Format.FormatString = "f"
        Me.colSellQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colFromSellQty
        '
        Me.colFromSellQty.Name = "colFromSellQty"
        Me.colFromSellQty.Properties.Caption = "مرجوعی از"
        Me.colFromSellQty.Properties.FieldName = "FromSell"
        Me.colFromSellQty.Properties.Format.FormatString = "f"
        Me.colFromSellQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colBuyQty
        '
        Me.colBuyQty.Name = "colBuyQty"
        Me.colBuyQty.Properties.Caption = "خرید"
        Me.colBuyQty.Properties.FieldName = "Buy"
        Me.colBuyQty.Properties.Format.FormatString = "f"
        Me.colBuyQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colFromBuyQty
        '
        Me.colFromBuyQty.Name = "colFromBuyQty"
        Me.colFromBuyQty.Properties.Caption = "مرجوعی به"
        Me.colFromBuyQty.Properties.FieldName = "FromBuy"
        Me.colFromBuyQty.Properties.Format.FormatString = "f"
        Me.colFromBuyQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colTransferOutQty
        '
        Me.colTransferOutQty.Name = "colTransferOutQty"
        Me.colTransferOutQty.Properties.Caption = "حواله"
        Me.colTransferOutQty.Properties.FieldName = "TransferOut"
        Me.colTransferOutQty.Properties.Format.FormatString = "f"
        Me.colTransferOutQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colTransferInQty
        '
        Me.colTransferInQty.Name = "colTransferInQty"
        Me.colTransferInQty.Properties.Caption = "رسید"
        Me.colTransferInQty.Properties.FieldName = "TransferIn"
        Me.colTransferInQty.Properties.Format.FormatString = "f"
        Me.colTransferInQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'category1
        '
        Me.category1.Name = "category1"
        Me.category1.Properties.Caption = "پیش فاکتور ها - تعداد"
        '
        'colBuyTempQty
        '
        Me.colBuyTempQty.Name = "colBuyTempQty"
        Me.colBuyTempQty.OptionsRow.AllowFocus = False
        Me.colBuyTempQty.Properties.Caption = "پیش خرید"
        Me.colBuyTempQty.Properties.FieldName = "BuyTemp"
        Me.colBuyTempQty.Properties.Format.FormatString = "f"
        Me.colBuyTempQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'colSellTempQty
        '
        Me.colSellTempQty.Name = "colSellTempQty"
        Me.colSellTempQty.OptionsRow.AllowFocus = False
        Me.colSellTempQty.Properties.Caption = "پیش فروش"
        Me.colSellTempQty.Properties.FieldName = "SellTemp"
        Me.colSellTempQty.Properties.Format.FormatString = "f"
        Me.colSellTempQty.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'TitleBox
        '
        Me.TitleBox.Location = New System.Drawing.Point(105, 12)
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Size = New System.Drawing.Size(1071, 22)
        Me.TitleBox.StyleController = Me.MainLayout
        Me.TitleBox.TabIndex = 4
        '
        'InventoryDetailGrid
        '
        Me.InventoryDetailGrid.Location = New System.Drawing.Point(613, 376)
        Me.InventoryDetailGrid.MainView = Me.InventoryDetailView
        Me.InventoryDetailGrid.Name = "InventoryDetailGrid"
        Me.InventoryDetailGrid.Size = New System.Drawing.Size(588, 215)
        Me.InventoryDetailGrid.TabIndex = 10
        Me.InventoryDetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.InventoryDetailView})
        '
        'InventoryDetailView
        '
        Me.InventoryDetailView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.InventoryDetailView.GridControl = Me.InventoryDetailGrid
        Me.InventoryDetailView.Name = "InventoryDetailView"
        Me.InventoryDetailView.OptionsView.ShowAutoFilterRow = True
        Me.InventoryDetailView.OptionsView.ShowFooter = True
        Me.InventoryDetailView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "موجودی"
        Me.GridColumn7.DisplayFormat.FormatString = "f"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.FieldName = "Remain"
        Me.GridColumn7.MinWidth = 25
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Remain", "{0:f}")})
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 98
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "انبار"
        Me.GridColumn8.FieldName = "WareHouseName"
        Me.GridColumn8.MinWidth = 25
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 96
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "رنگ"
        Me.GridColumn9.FieldName = "ColorName"
        Me.GridColumn9.MinWidth = 25
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowFocus = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 96
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.Caption = "سایز"
        Me.GridColumn10.FieldName = "SizeName"
        Me.GridColumn10.MinWidth = 25
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowFocus = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 96
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn11.Caption = "تاریخ انقضا"
        Me.GridColumn11.FieldName = "DateExpire"
        Me.GridColumn11.MinWidth = 25
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowFocus = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 3
        Me.GridColumn11.Width = 96
        '
        'GridColumn12
        '
        Me.GridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn12.Caption = "سریال"
        Me.GridColumn12.FieldName = "SerialNo"
        Me.GridColumn12.MinWidth = 25
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowFocus = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 4
        Me.GridColumn12.Width = 94
        '
        'InvoiceDetailGrid
        '
        Me.InvoiceDetailGrid.Location = New System.Drawing.Point(24, 376)
        Me.InvoiceDetailGrid.MainView = Me.InvoiceDetailView
        Me.InvoiceDetailGrid.Name = "InvoiceDetailGrid"
        Me.InvoiceDetailGrid.Size = New System.Drawing.Size(585, 215)
        Me.InvoiceDetailGrid.TabIndex = 9
        Me.InvoiceDetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.InvoiceDetailView})
        '
        'InvoiceDetailView
        '
        Me.InvoiceDetailView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6})
        Me.InvoiceDetailView.GridControl = Me.InvoiceDetailGrid
        Me.InvoiceDetailView.Name = "InvoiceDetailView"
        Me.InvoiceDetailView.OptionsView.ShowAutoFilterRow = True
        Me.InvoiceDetailView.OptionsView.ShowFooter = True
        Me.InvoiceDetailView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "موجودی"
        Me.GridColumn1.DisplayFormat.FormatString = "f"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn1.FieldName = "Remain"
        Me.GridColumn1.MinWidth = 25
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Remain", "{0:f}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 5
        Me.GridColumn1.Width = 98
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "انبار"
        Me.GridColumn2.FieldName = "WareHouseName"
        Me.GridColumn2.MinWidth = 25
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 96
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "رنگ"
        Me.GridColumn3.FieldName = "ColorName"
        Me.GridColumn3.MinWidth = 25
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 96
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "سایز"
        Me.GridColumn4.FieldName = "SizeName"
        Me.GridColumn4.MinWidth = 25
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 96
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "تاریخ انقضا"
        Me.GridColumn5.FieldName = "DateExpire"
        Me.GridColumn5.MinWidth = 25
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 96
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "سریال"
        Me.GridColumn6.FieldName = "SerialNo"
        Me.GridColumn6.MinWidth = 25
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 94
        '
        'InventoryGrid
        '
        Me.InventoryGrid.Location = New System.Drawing.Point(24, 356)
        Me.InventoryGrid.MainView = Me.InventoryView
        Me.InventoryGrid.Name = "InventoryGrid"
        Me.InventoryGrid.Size = New System.Drawing.Size(1177, 235)
        Me.InventoryGrid.TabIndex = 18
        Me.InventoryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.InventoryView})
        '
        'InventoryView
        '
        Me.InventoryView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn47, Me.GridColumn48, Me.GridColumn49, Me.GridColumn50, Me.GridColumn51, Me.GridColumn52, Me.GridColumn53, Me.GridColumn54, Me.GridColumn55})
        Me.InventoryView.GridControl = Me.InventoryGrid
        Me.InventoryView.Name = "InventoryView"
        Me.InventoryView.OptionsView.ShowAutoFilterRow = True
        Me.InventoryView.OptionsView.ShowFooter = True
        Me.InventoryView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn47
        '
        Me.GridColumn47.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn47.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn47.Caption = "تاریخ انبارداری"
        Me.GridColumn47.FieldName = "ShamsiDate"
        Me.GridColumn47.MinWidth = 25
        Me.GridColumn47.Name = "GridColumn47"
        Me.GridColumn47.OptionsColumn.AllowEdit = False
        Me.GridColumn47.OptionsColumn.AllowFocus = False
        Me.GridColumn47.Visible = True
        Me.GridColumn47.VisibleIndex = 0
        Me.GridColumn47.Width = 94
        '
        'GridColumn48
        '
        Me.GridColumn48.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn48.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn48.Caption = "سریال انبارداری"
        Me.GridColumn48.FieldName = "InventorySerial"
        Me.GridColumn48.MinWidth = 25
        Me.GridColumn48.Name = "GridColumn48"
        Me.GridColumn48.OptionsColumn.AllowEdit = False
        Me.GridColumn48.OptionsColumn.AllowFocus = False
        Me.GridColumn48.Visible = True
        Me.GridColumn48.VisibleIndex = 1
        Me.GridColumn48.Width = 94
        '
        'GridColumn49
        '
        Me.GridColumn49.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn49.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn49.Caption = "نوع"
        Me.GridColumn49.FieldName = "TypeTitle"
        Me.GridColumn49.MinWidth = 25
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.OptionsColumn.AllowEdit = False
        Me.GridColumn49.OptionsColumn.AllowFocus = False
        Me.GridColumn49.Visible = True
        Me.GridColumn49.VisibleIndex = 2
        Me.GridColumn49.Width = 94
        '
        'GridColumn50
        '
        Me.GridColumn50.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn50.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn50.Caption = "تعداد "
        Me.GridColumn50.DisplayFormat.FormatString = "f"
        Me.GridColumn50.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn50.FieldName = "NetQuantity"
        Me.GridColumn50.MinWidth = 25
        Me.GridColumn50.Name = "GridColumn50"
        Me.GridColumn50.OptionsColumn.AllowEdit = False
        Me.GridColumn50.OptionsColumn.AllowFocus = False
        Me.GridColumn50.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NetQuantity", "{0:f}")})
        Me.GridColumn50.Visible = True
        Me.GridColumn50.VisibleIndex = 3
        Me.GridColumn50.Width = 94
        '
        'GridColumn51
        '
        Me.GridColumn51.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn51.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn51.Caption = "انبار"
        Me.GridColumn51.FieldName = "WarehouseName"
        Me.GridColumn51.MinWidth = 25
        Me.GridColumn51.Name = "GridColumn51"
        Me.GridColumn51.OptionsColumn.AllowEdit = False
        Me.GridColumn51.OptionsColumn.AllowFocus = False
        Me.GridColumn51.Visible = True
        Me.GridColumn51.VisibleIndex = 4
        Me.GridColumn51.Width = 94
        '
        'GridColumn52
        '
        Me.GridColumn52.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn52.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn52.Caption = "رنگ"
        Me.GridColumn52.FieldName = "ColorName"
        Me.GridColumn52.MinWidth = 25
        Me.GridColumn52.Name = "GridColumn52"
        Me.GridColumn52.OptionsColumn.AllowEdit = False
        Me.GridColumn52.OptionsColumn.AllowFocus = False
        Me.GridColumn52.Visible = True
        Me.GridColumn52.VisibleIndex = 5
        Me.GridColumn52.Width = 94
        '
        'GridColumn53
        '
        Me.GridColumn53.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn53.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn53.Caption = "سایز"
        Me.GridColumn53.FieldName = "SizeName"
        Me.GridColumn53.MinWidth = 25
        Me.GridColumn53.Name = "GridColumn53"
        Me.GridColumn53.OptionsColumn.AllowEdit = False
        Me.GridColumn53.OptionsColumn.AllowFocus = False
        Me.GridColumn53.Visible = True
        Me.GridColumn53.VisibleIndex = 6
        Me.GridColumn53.Width = 94
        '
        'GridColumn54
        '
        Me.GridColumn54.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn54.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn54.Caption = "تاریخ انقضا"
        Me.GridColumn54.FieldName = "DateExpire"
        Me.GridColumn54.MinWidth = 25
        Me.GridColumn54.Name = "GridColumn54"
        Me.GridColumn54.OptionsColumn.AllowEdit = False
        Me.GridColumn54.OptionsColumn.AllowFocus = False
        Me.GridColumn54.Visible = True
        Me.GridColumn54.VisibleIndex = 7
        Me.GridColumn54.Width = 94
        '
        'GridColumn55
        '
        Me.GridColumn55.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn55.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn55.Caption = "سریال کالا"
        Me.GridColumn55.FieldName = "SerialNo"
        Me.GridColumn55.MinWidth = 25
        Me.GridColumn55.Name = "GridColumn55"
        Me.GridColumn55.OptionsColumn.AllowEdit = False
        Me.GridColumn55.OptionsColumn.AllowFocus = False
        Me.GridColumn55.Visible = True
        Me.GridColumn55.VisibleIndex = 8
        Me.GridColumn55.Width = 94
        '
        'SellTempGrid
        '
        Me.SellTempGrid.Location = New System.Drawing.Point(24, 356)
        Me.SellTempGrid.MainView = Me.SellTempView
        Me.SellTempGrid.Name = "SellTempGrid"
        Me.SellTempGrid.Size = New System.Drawing.Size(1177, 235)
        Me.SellTempGrid.TabIndex = 15
        Me.SellTempGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.SellTempView})
        '
        'SellTempView
        '
        Me.SellTempView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23})
        Me.SellTempView.GridControl = Me.SellTempGrid
        Me.SellTempView.Name = "SellTempView"
        Me.SellTempView.OptionsView.ShowAutoFilterRow = True
        Me.SellTempView.OptionsView.ShowFooter = True
        Me.SellTempView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn18
        '
        Me.GridColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn18.Caption = "تاریخ فاکتور"
        Me.GridColumn18.FieldName = "InvoiceDate"
        Me.GridColumn18.MinWidth = 25
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.AllowFocus = False
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 0
        Me.GridColumn18.Width = 94
        '
        'GridColumn19
        '
        Me.GridColumn19.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn19.Caption = "سریال فاکتور"
        Me.GridColumn19.FieldName = "InvoiceSerialNo"
        Me.GridColumn19.MinWidth = 25
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.AllowFocus = False
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 1
        Me.GridColumn19.Width = 94
        '
        'GridColumn20
        '
        Me.GridColumn20.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn20.Caption = "مشترک"
        Me.GridColumn20.FieldName = "CustomerName"
        Me.GridColumn20.MinWidth = 25
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.AllowFocus = False
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 2
        Me.GridColumn20.Width = 94
        '
        'GridColumn21
        '
        Me.GridColumn21.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.Caption = "تعداد "
        Me.GridColumn21.DisplayFormat.FormatString = "f"
        Me.GridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.FieldName = "Quantity"
        Me.GridColumn21.MinWidth = 25
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.OptionsColumn.AllowEdit = False
        Me.GridColumn21.OptionsColumn.AllowFocus = False
        Me.GridColumn21.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantity", "{0:f}")})
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 3
        Me.GridColumn21.Width = 94
        '
        'GridColumn22
        '
        Me.GridColumn22.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn22.Caption = "فی"
        Me.GridColumn22.DisplayFormat.FormatString = "c"
        Me.GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.FieldName = "Fee"
        Me.GridColumn22.MinWidth = 25
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.OptionsColumn.AllowEdit = False
        Me.GridColumn22.OptionsColumn.AllowFocus = False
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 4
        Me.GridColumn22.Width = 94
        '
        'GridColumn23
        '
        Me.GridColumn23.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn23.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn23.Caption = "مبلغ کل بدون مالیات"
        Me.GridColumn23.DisplayFormat.FormatString = "c"
        Me.GridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.FieldName = "TotalFeeNoMaliat"
        Me.GridColumn23.MinWidth = 25
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.OptionsColumn.AllowEdit = False
        Me.GridColumn23.OptionsColumn.AllowFocus = False
        Me.GridColumn23.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalFeeNoMaliat", "{0:c}")})
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 5
        Me.GridColumn23.Width = 94
        '
        'WarehouseCountingGrid
        '
        Me.WarehouseCountingGrid.Location = New System.Drawing.Point(24, 356)
        Me.WarehouseCountingGrid.MainView = Me.WarehouseCountingView
        Me.WarehouseCountingGrid.Name = "WarehouseCountingGrid"
        Me.WarehouseCountingGrid.Size = New System.Drawing.Size(1177, 235)
        Me.WarehouseCountingGrid.TabIndex = 17
        Me.WarehouseCountingGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.WarehouseCountingView})
        '
        'WarehouseCountingView
        '
        Me.WarehouseCountingView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn44, Me.GridColumn45, Me.GridColumn38, Me.GridColumn39, Me.GridColumn43, Me.GridColumn35, Me.GridColumn34, Me.GridColumn33, Me.GridColumn36, Me.GridColumn37, Me.GridColumn40, Me.GridColumn41, Me.GridColumn42, Me.GridColumn46})
        Me.WarehouseCountingView.GridControl = Me.WarehouseCountingGrid
        Me.WarehouseCountingView.Name = "WarehouseCountingView"
        Me.WarehouseCountingView.OptionsView.ShowAutoFilterRow = True
        Me.WarehouseCountingView.OptionsView.ShowFooter = True
        Me.WarehouseCountingView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn30
        '
        Me.GridColumn30.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn30.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn30.Caption = "سریال"
        Me.GridColumn30.FieldName = "Id"
        Me.GridColumn30.MinWidth = 25
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.OptionsColumn.AllowEdit = False
        Me.GridColumn30.OptionsColumn.AllowFocus = False
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 0
        Me.GridColumn30.Width = 56
        '
        'GridColumn31
        '
        Me.GridColumn31.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn31.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn31.Caption = "تاریخ"
        Me.GridColumn31.FieldName = "ShamsiDate"
        Me.GridColumn31.MinWidth = 25
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.OptionsColumn.AllowEdit = False
        Me.GridColumn31.OptionsColumn.AllowFocus = False
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 1
        Me.GridColumn31.Width = 68
        '
        'GridColumn32
        '
        Me.GridColumn32.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn32.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn32.Caption = "توضیحات"
        Me.GridColumn32.FieldName = "Comment"
        Me.GridColumn32.MinWidth = 25
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.OptionsColumn.AllowEdit = False
        Me.GridColumn32.OptionsColumn.AllowFocus = False
        Me.GridColumn32.Width = 94
        '
        'GridColumn44
        '
        Me.GridColumn44.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn44.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn44.Caption = "سایز"
        Me.GridColumn44.FieldName = "SizeName"
        Me.GridColumn44.MinWidth = 25
        Me.GridColumn44.Name = "GridColumn44"
        Me.GridColumn44.OptionsColumn.AllowEdit = False
        Me.GridColumn44.OptionsColumn.AllowFocus = False
        Me.GridColumn44.Visible = True
        Me.GridColumn44.VisibleIndex = 3
        Me.GridColumn44.Width = 60
        '
        'GridColumn45
        '
        Me.GridColumn45.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn45.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn45.Caption = "رنگ"
        Me.GridColumn45.FieldName = "ColorName"
        Me.GridColumn45.MinWidth = 25
        Me.GridColumn45.Name = "GridColumn45"
        Me.GridColumn45.OptionsColumn.AllowEdit = False
        Me.GridColumn45.OptionsColumn.AllowFocus = False
        Me.GridColumn45.Visible = True
        Me.GridColumn45.VisibleIndex = 2
        Me.GridColumn45.Width = 63
        '
        'GridColumn38
        '
        Me.GridColumn38.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn38.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn38.Caption = "سریال"
        Me.GridColumn38.FieldName = "SerialNo"
        Me.GridColumn38.MinWidth = 25
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.OptionsColumn.AllowEdit = False
        Me.GridColumn38.OptionsColumn.AllowFocus = False
        Me.GridColumn38.Visible = True
        Me.GridColumn38.VisibleIndex = 5
        Me.GridColumn38.Width = 57
        '
        'GridColumn39
        '
        Me.GridColumn39.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn39.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn39.Caption = "تاریخ انقضا"
        Me.GridColumn39.FieldName = "DateExpire"
        Me.GridColumn39.MinWidth = 25
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.OptionsColumn.AllowEdit = False
        Me.GridColumn39.OptionsColumn.AllowFocus = False
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 4
        Me.GridColumn39.Width = 79
        '
        'GridColumn43
        '
        Me.GridColumn43.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn43.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn43.Caption = "انبار"
        Me.GridColumn43.FieldName = "WareHouseName"
        Me.GridColumn43.MinWidth = 25
        Me.GridColumn43.Name = "GridColumn43"
        Me.GridColumn43.OptionsColumn.AllowEdit = False
        Me.GridColumn43.OptionsColumn.AllowFocus = False
        Me.GridColumn43.Visible = True
        Me.GridColumn43.VisibleIndex = 6
        Me.GridColumn43.Width = 83
        '
        'GridColumn35
        '
        Me.GridColumn35.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn35.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn35.Caption = "تعداد واقعی"
        Me.GridColumn35.DisplayFormat.FormatString = "f"
        Me.GridColumn35.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn35.FieldName = "RealQty"
        Me.GridColumn35.MinWidth = 25
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.OptionsColumn.AllowEdit = False
        Me.GridColumn35.OptionsColumn.AllowFocus = False
        Me.GridColumn35.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "RealQty", "{0:f}")})
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 7
        Me.GridColumn35.Width = 62
        '
        'GridColumn34
        '
        Me.GridColumn34.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn34.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn34.Caption = "مانده حسابداری"
        Me.GridColumn34.DisplayFormat.FormatString = "f"
        Me.GridColumn34.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn34.FieldName = "RemainQty"
        Me.GridColumn34.MinWidth = 25
        Me.GridColumn34.Name = "GridColumn34"
        Me.GridColumn34.OptionsColumn.AllowEdit = False
        Me.GridColumn34.OptionsColumn.AllowFocus = False
        Me.GridColumn34.Visible = True
        Me.GridColumn34.VisibleIndex = 9
        Me.GridColumn34.Width = 89
        '
        'GridColumn33
        '
        Me.GridColumn33.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn33.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn33.Caption = "تعداد حسابداری"
        Me.GridColumn33.DisplayFormat.FormatString = "f"
        Me.GridColumn33.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn33.FieldName = "Quantity"
        Me.GridColumn33.MinWidth = 25
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.OptionsColumn.AllowEdit = False
        Me.GridColumn33.OptionsColumn.AllowFocus = False
        Me.GridColumn33.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantity", "{0:f}")})
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 8
        Me.GridColumn33.Width = 85
        '
        'GridColumn36
        '
        Me.GridColumn36.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn36.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn36.Caption = "مانده فیزیکی"
        Me.GridColumn36.DisplayFormat.FormatString = "f"
        Me.GridColumn36.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn36.FieldName = "RemainInvQty"
        Me.GridColumn36.MinWidth = 25
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.OptionsColumn.AllowEdit = False
        Me.GridColumn36.OptionsColumn.AllowFocus = False
        Me.GridColumn36.Visible = True
        Me.GridColumn36.VisibleIndex = 10
        Me.GridColumn36.Width = 81
        '
        'GridColumn37
        '
        Me.GridColumn37.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn37.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn37.Caption = "تعداد فیزیکی"
        Me.GridColumn37.DisplayFormat.FormatString = "f"
        Me.GridColumn37.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn37.FieldName = "InvQuantity"
        Me.GridColumn37.MinWidth = 25
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.OptionsColumn.AllowEdit = False
        Me.GridColumn37.OptionsColumn.AllowFocus = False
        Me.GridColumn37.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "InvQuantity", "{0:f}")})
        Me.GridColumn37.Visible = True
        Me.GridColumn37.VisibleIndex = 11
        Me.GridColumn37.Width = 79
        '
        'GridColumn40
        '
        Me.GridColumn40.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn40.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn40.Caption = "واحد"
        Me.GridColumn40.FieldName = "Unit"
        Me.GridColumn40.MinWidth = 25
        Me.GridColumn40.Name = "GridColumn40"
        Me.GridColumn40.OptionsColumn.AllowEdit = False
        Me.GridColumn40.OptionsColumn.AllowFocus = False
        Me.GridColumn40.Visible = True
        Me.GridColumn40.VisibleIndex = 12
        Me.GridColumn40.Width = 63
        '
        'GridColumn41
        '
        Me.GridColumn41.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn41.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn41.Caption = "نسبت واحد"
        Me.GridColumn41.DisplayFormat.FormatString = "f"
        Me.GridColumn41.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn41.FieldName = "UnitRate"
        Me.GridColumn41.MinWidth = 25
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.OptionsColumn.AllowEdit = False
        Me.GridColumn41.OptionsColumn.AllowFocus = False
        Me.GridColumn41.Width = 94
        '
        'GridColumn42
        '
        Me.GridColumn42.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn42.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn42.Caption = "فی"
        Me.GridColumn42.DisplayFormat.FormatString = "c"
        Me.GridColumn42.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn42.FieldName = "Fee"
        Me.GridColumn42.MinWidth = 25
        Me.GridColumn42.Name = "GridColumn42"
        Me.GridColumn42.OptionsColumn.AllowEdit = False
        Me.GridColumn42.OptionsColumn.AllowFocus = False
        Me.GridColumn42.Visible = True
        Me.GridColumn42.VisibleIndex = 13
        Me.GridColumn42.Width = 95
        '
        'GridColumn46
        '
        Me.GridColumn46.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn46.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn46.Caption = "مبلغ کل"
        Me.GridColumn46.DisplayFormat.FormatString = "c"
        Me.GridColumn46.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn46.FieldName = "TotalFee"
        Me.GridColumn46.MinWidth = 25
        Me.GridColumn46.Name = "GridColumn46"
        Me.GridColumn46.OptionsColumn.AllowEdit = False
        Me.GridColumn46.OptionsColumn.AllowFocus = False
        Me.GridColumn46.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalFee", "{0:c}")})
        Me.GridColumn46.Visible = True
        Me.GridColumn46.VisibleIndex = 14
        Me.GridColumn46.Width = 134
        '
        'BuyTempGrid
        '
        Me.BuyTempGrid.Location = New System.Drawing.Point(24, 356)
        Me.BuyTempGrid.MainView = Me.BuyTempView
        Me.BuyTempGrid.Name = "BuyTempGrid"
        Me.BuyTempGrid.Size = New System.Drawing.Size(1177, 235)
        Me.BuyTempGrid.TabIndex = 16
        Me.BuyTempGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BuyTempView})
        '
        'BuyTempView
        '
        Me.BuyTempView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn24, Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29})
        Me.BuyTempView.GridControl = Me.BuyTempGrid
        Me.BuyTempView.Name = "BuyTempView"
        Me.BuyTempView.OptionsView.ShowAutoFilterRow = True
        Me.BuyTempView.OptionsView.ShowFooter = True
        Me.BuyTempView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn24
        '
        Me.GridColumn24.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn24.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn24.Caption = "تاریخ فاکتور"
        Me.GridColumn24.FieldName = "InvoiceDate"
        Me.GridColumn24.MinWidth = 25
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.OptionsColumn.AllowEdit = False
        Me.GridColumn24.OptionsColumn.AllowFocus = False
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 0
        Me.GridColumn24.Width = 94
        '
        'GridColumn25
        '
        Me.GridColumn25.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn25.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn25.Caption = "سریال فاکتور"
        Me.GridColumn25.FieldName = "InvoiceSerialNo"
        Me.GridColumn25.MinWidth = 25
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.OptionsColumn.AllowEdit = False
        Me.GridColumn25.OptionsColumn.AllowFocus = False
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 1
        Me.GridColumn25.Width = 94
        '
        'GridColumn26
        '
        Me.GridColumn26.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn26.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn26.Caption = "مشترک"
        Me.GridColumn26.FieldName = "CustomerName"
        Me.GridColumn26.MinWidth = 25
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.OptionsColumn.AllowEdit = False
        Me.GridColumn26.OptionsColumn.AllowFocus = False
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 2
        Me.GridColumn26.Width = 94
        '
        'GridColumn27
        '
        Me.GridColumn27.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn27.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn27.Caption = "تعداد "
        Me.GridColumn27.DisplayFormat.FormatString = "f"
        Me.GridColumn27.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn27.FieldName = "Quantity"
        Me.GridColumn27.MinWidth = 25
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.OptionsColumn.AllowEdit = False
        Me.GridColumn27.OptionsColumn.AllowFocus = False
        Me.GridColumn27.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantity", "{0:f}")})
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 3
        Me.GridColumn27.Width = 94
        '
        'GridColumn28
        '
        Me.GridColumn28.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn28.Caption = "فی"
        Me.GridColumn28.DisplayFormat.FormatString = "c"
        Me.GridColumn28.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn28.FieldName = "Fee"
        Me.GridColumn28.MinWidth = 25
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.OptionsColumn.AllowEdit = False
        Me.GridColumn28.OptionsColumn.AllowFocus = False
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 4
        Me.GridColumn28.Width = 94
        '
        'GridColumn29
        '
        Me.GridColumn29.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn29.Caption = "مبلغ کل بدون مالیات"
        Me.GridColumn29.DisplayFormat.FormatString = "c"
        Me.GridColumn29.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn29.FieldName = "TotalFeeNoMaliat"
        Me.GridColumn29.MinWidth = 25
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.OptionsColumn.AllowEdit = False
        Me.GridColumn29.OptionsColumn.AllowFocus = False
        Me.GridColumn29.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalFeeNoMaliat", "{0:c}")})
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 5
        Me.GridColumn29.Width = 94
        '
        'TransferGrid
        '
        Me.TransferGrid.Location = New System.Drawing.Point(24, 356)
        Me.TransferGrid.MainView = Me.TransferView
        Me.TransferGrid.Name = "TransferGrid"
        Me.TransferGrid.Size = New System.Drawing.Size(482, 235)
        Me.TransferGrid.TabIndex = 12
        Me.TransferGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TransferView})
        '
        'TransferView
        '
        Me.TransferView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn13, Me.GridColumn14, Me.GridColumn16, Me.GridColumn15, Me.GridColumn17})
        Me.TransferView.GridControl = Me.TransferGrid
        Me.TransferView.Name = "TransferView"
        Me.TransferView.OptionsView.ShowAutoFilterRow = True
        Me.TransferView.OptionsView.ShowFooter = True
        Me.TransferView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn13.Caption = "تاریخ انتقال انبار"
        Me.GridColumn13.FieldName = "InvoiceDate"
        Me.GridColumn13.MinWidth = 25
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowFocus = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 0
        Me.GridColumn13.Width = 94
        '
        'GridColumn14
        '
        Me.GridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn14.Caption = "سریال انتقال انبار"
        Me.GridColumn14.FieldName = "InvoiceSerialNo"
        Me.GridColumn14.MinWidth = 25
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 1
        Me.GridColumn14.Width = 94
        '
        'GridColumn16
        '
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "تعداد موثر"
        Me.GridColumn16.DisplayFormat.FormatString = "f"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "NetQuantity"
        Me.GridColumn16.MinWidth = 25
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.AllowFocus = False
        Me.GridColumn16.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NetQuantity", "{0:f}")})
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 3
        Me.GridColumn16.Width = 94
        '
        'GridColumn15
        '
        Me.GridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn15.Caption = "نوع"
        Me.GridColumn15.FieldName = "InvoiceType"
        Me.GridColumn15.MinWidth = 25
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.AllowFocus = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 2
        Me.GridColumn15.Width = 94
        '
        'GridColumn17
        '
        Me.GridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn17.Caption = "انبار"
        Me.GridColumn17.FieldName = "WareHouse"
        Me.GridColumn17.MinWidth = 25
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.AllowFocus = False
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 4
        Me.GridColumn17.Width = 94
        '
        'NotInventoryGrid
        '
        Me.NotInventoryGrid.Location = New System.Drawing.Point(510, 356)
        Me.NotInventoryGrid.MainView = Me.NotInventoryView
        Me.NotInventoryGrid.Name = "NotInventoryGrid"
        Me.NotInventoryGrid.Size = New System.Drawing.Size(691, 235)
        Me.NotInventoryGrid.TabIndex = 11
        Me.NotInventoryGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.NotInventoryView})
        '
        'NotInventoryView
        '
        Me.NotInventoryView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colInvoiceDate, Me.colInvoiceSerialNo, Me.colCustomerName, Me.colNetQuantity, Me.colFee, Me.colTotalFeeNoMaliat})
        Me.NotInventoryView.GridControl = Me.NotInventoryGrid
        Me.NotInventoryView.Name = "NotInventoryView"
        Me.NotInventoryView.OptionsView.ShowAutoFilterRow = True
        Me.NotInventoryView.OptionsView.ShowFooter = True
        Me.NotInventoryView.OptionsView.ShowGroupPanel = False
        '
        'colInvoiceDate
        '
        Me.colInvoiceDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colInvoiceDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInvoiceDate.Caption = "تاریخ فاکتور"
        Me.colInvoiceDate.FieldName = "InvoiceDate"
        Me.colInvoiceDate.MinWidth = 25
        Me.colInvoiceDate.Name = "colInvoiceDate"
        Me.colInvoiceDate.OptionsColumn.AllowEdit = False
        Me.colInvoiceDate.OptionsColumn.AllowFocus = False
        Me.colInvoiceDate.Visible = True
        Me.colInvoiceDate.VisibleIndex = 0
        Me.colInvoiceDate.Width = 94
        '
        'colInvoiceSerialNo
        '
        Me.colInvoiceSerialNo.AppearanceHeader.Options.UseTextOptions = True
        Me.colInvoiceSerialNo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInvoiceSerialNo.Caption = "سریال فاکتور"
        Me.colInvoiceSerialNo.FieldName = "InvoiceSerialNo"
        Me.colInvoiceSerialNo.MinWidth = 25
        Me.colInvoiceSerialNo.Name = "colInvoiceSerialNo"
        Me.colInvoiceSerialNo.OptionsColumn.AllowEdit = False
        Me.colInvoiceSerialNo.OptionsColumn.AllowFocus = False
        Me.colInvoiceSerialNo.Visible = True
        Me.colInvoiceSerialNo.VisibleIndex = 1
        Me.colInvoiceSerialNo.Width = 94
        '
        'colCustomerName
        '
        Me.colCustomerName.AppearanceHeader.Options.UseTextOptions = True
        Me.colCustomerName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCustomerName.Caption = "مشترک"
        Me.colCustomerName.FieldName = "CustomerName"
        Me.colCustomerName.MinWidth = 25
        Me.colCustomerName.Name = "colCustomerName"
        Me.colCustomerName.OptionsColumn.AllowEdit = False
        Me.colCustomerName.OptionsColumn.AllowFocus = False
        Me.colCustomerName.Visible = True
        Me.colCustomerName.VisibleIndex = 2
        Me.colCustomerName.Width = 94
        '
        'colNetQuantity
        '
        Me.colNetQuantity.AppearanceHeader.Options.UseTextOptions = True
        Me.colNetQuantity.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNetQuantity.Caption = "تعداد موثر"
        Me.colNetQuantity.DisplayFormat.FormatString = "f"
        Me.colNetQuantity.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNetQuantity.FieldName = "NetQuantity"
        Me.colNetQuantity.MinWidth = 25
        Me.colNetQuantity.Name = "colNetQuantity"
        Me.colNetQuantity.OptionsColumn.AllowEdit = False
        Me.colNetQuantity.OptionsColumn.AllowFocus = False
        Me.colNetQuantity.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "NetQuantity", "{0:f}")})
        Me.colNetQuantity.Visible = True
        Me.colNetQuantity.VisibleIndex = 3
        Me.colNetQuantity.Width = 94
        '
        'colFee
        '
        Me.colFee.AppearanceHeader.Options.UseTextOptions = True
        Me.colFee.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFee.Caption = "فی"
        Me.colFee.DisplayFormat.FormatString = "c"
        Me.colFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFee.FieldName = "Fee"
        Me.colFee.MinWidth = 25
        Me.colFee.Name = "colFee"
        Me.colFee.OptionsColumn.AllowEdit = False
        Me.colFee.OptionsColumn.AllowFocus = False
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 4
        Me.colFee.Width = 94
        '
        'colTotalFeeNoMaliat
        '
        Me.colTotalFeeNoMaliat.AppearanceHeader.Options.UseTextOptions = True
        Me.colTotalFeeNoMaliat.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTotalFeeNoMaliat.Caption = "مبلغ کل بدون مالیات"
        Me.colTotalFeeNoMaliat.DisplayFormat.FormatString = "c"
        Me.colTotalFeeNoMaliat.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTotalFeeNoMaliat.FieldName = "TotalFeeNoMaliat"
        Me.colTotalFeeNoMaliat.MinWidth = 25
        Me.colTotalFeeNoMaliat.Name = "colTotalFeeNoMaliat"
        Me.colTotalFeeNoMaliat.OptionsColumn.AllowEdit = False
        Me.colTotalFeeNoMaliat.OptionsColumn.AllowFocus = False
        Me.colTotalFeeNoMaliat.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalFeeNoMaliat", "{0:c}")})
        Me.colTotalFeeNoMaliat.Visible = True
        Me.colTotalFeeNoMaliat.VisibleIndex = 5
        Me.colTotalFeeNoMaliat.Width = 94
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.TitleLay, Me.LayoutControlItem4, Me.MainTabGroup, Me.LayoutControlItem9, Me.SplitterItem1, Me.LayoutControlItem12})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1225, 615)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.InvoiceQtyVgrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(839, 31)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(158, 257)
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.InvoiceAmountVgrid
        Me.LayoutControlItem2.Location = New System.Drawing.Point(647, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(192, 257)
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.GoodInfo
        Me.LayoutControlItem3.Location = New System.Drawing.Point(997, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(208, 257)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'TitleLay
        '
        Me.TitleLay.Control = Me.TitleBox
        Me.TitleLay.Location = New System.Drawing.Point(93, 0)
        Me.TitleLay.Name = "TitleLay"
        Me.TitleLay.Size = New System.Drawing.Size(1112, 31)
        Me.TitleLay.Text = "نام کالا"
        Me.TitleLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.TitleLay.TextSize = New System.Drawing.Size(32, 17)
        Me.TitleLay.TextToControlDistance = 5
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.TotalRemainVgrid
        Me.LayoutControlItem4.Location = New System.Drawing.Point(441, 31)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(206, 257)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'MainTabGroup
        '
        Me.MainTabGroup.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainTabGroup.Location = New System.Drawing.Point(0, 303)
        Me.MainTabGroup.Name = "MainTabGroup"
        Me.MainTabGroup.SelectedTabPage = Me.TransferAndInvoiceTab
        Me.MainTabGroup.SelectedTabPageIndex = 1
        Me.MainTabGroup.Size = New System.Drawing.Size(1205, 292)
        Me.MainTabGroup.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DetailRemainTab, Me.TransferAndInvoiceTab, Me.SellTempLay, Me.BuyTempLay, Me.WarehouseCountingLay, Me.InventoryNoInvoiceList})
        '
        'DetailRemainTab
        '
        Me.DetailRemainTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.InventoryDetailLay})
        Me.DetailRemainTab.Location = New System.Drawing.Point(0, 0)
        Me.DetailRemainTab.Name = "DetailRemainTab"
        Me.DetailRemainTab.Size = New System.Drawing.Size(1181, 239)
        Me.DetailRemainTab.Text = "جزئیات موجودی"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.InvoiceDetailGrid
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(589, 239)
        Me.LayoutControlItem5.Text = "جزئیات موجودی حسابداری"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(127, 17)
        '
        'InventoryDetailLay
        '
        Me.InventoryDetailLay.Control = Me.InventoryDetailGrid
        Me.InventoryDetailLay.Location = New System.Drawing.Point(589, 0)
        Me.InventoryDetailLay.Name = "InventoryDetailLay"
        Me.InventoryDetailLay.Size = New System.Drawing.Size(592, 239)
        Me.InventoryDetailLay.Text = "جزئیات موجودی فیزیکی"
        Me.InventoryDetailLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.InventoryDetailLay.TextSize = New System.Drawing.Size(127, 17)
        '
        'TransferAndInvoiceTab
        '
        Me.TransferAndInvoiceTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem7})
        Me.TransferAndInvoiceTab.Location = New System.Drawing.Point(0, 0)
        Me.TransferAndInvoiceTab.Name = "TransferAndInvoiceTab"
        Me.TransferAndInvoiceTab.Size = New System.Drawing.Size(1181, 239)
        Me.TransferAndInvoiceTab.Text = "لیست فاکتور ها و انتقالات انبار فاقد سند انبارداری"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.NotInventoryGrid
        Me.LayoutControlItem6.Location = New System.Drawing.Point(486, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(695, 239)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.TransferGrid
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(486, 239)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'SellTempLay
        '
        Me.SellTempLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8})
        Me.SellTempLay.Location = New System.Drawing.Point(0, 0)
        Me.SellTempLay.Name = "SellTempLay"
        Me.SellTempLay.Size = New System.Drawing.Size(1181, 239)
        Me.SellTempLay.Text = "پیش فروش ها"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.SellTempGrid
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(1181, 239)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'BuyTempLay
        '
        Me.BuyTempLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10})
        Me.BuyTempLay.Location = New System.Drawing.Point(0, 0)
        Me.BuyTempLay.Name = "BuyTempLay"
        Me.BuyTempLay.Size = New System.Drawing.Size(1181, 239)
        Me.BuyTempLay.Text = "پیش خرید ها"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.BuyTempGrid
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1181, 239)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'WarehouseCountingLay
        '
        Me.WarehouseCountingLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11})
        Me.WarehouseCountingLay.Location = New System.Drawing.Point(0, 0)
        Me.WarehouseCountingLay.Name = "WarehouseCountingLay"
        Me.WarehouseCountingLay.Size = New System.Drawing.Size(1181, 239)
        Me.WarehouseCountingLay.Text = "انبارگردانی ها"
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.WarehouseCountingGrid
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(1181, 239)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'InventoryNoInvoiceList
        '
        Me.InventoryNoInvoiceList.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InventoryGridLay})
        Me.InventoryNoInvoiceList.Location = New System.Drawing.Point(0, 0)
        Me.InventoryNoInvoiceList.Name = "InventoryNoInvoiceList"
        Me.InventoryNoInvoiceList.Size = New System.Drawing.Size(1181, 239)
        Me.InventoryNoInvoiceList.Text = "لیست رسید و حواله های فاقد فاکتور"
        '
        'InventoryGridLay
        '
        Me.InventoryGridLay.Control = Me.InventoryGrid
        Me.InventoryGridLay.Location = New System.Drawing.Point(0, 0)
        Me.InventoryGridLay.Name = "InventoryGridLay"
        Me.InventoryGridLay.Size = New System.Drawing.Size(1181, 239)
        Me.InventoryGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.InventoryGridLay.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SaleChart
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(441, 257)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 288)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(1205, 15)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.RefreshBtn
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(93, 31)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'GoodCardForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1225, 615)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "GoodCardForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "کارت حساب کالا"
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaleChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalRemainVgrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceAmountVgrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceQtyVgrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryDetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryDetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceDetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceDetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellTempGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellTempView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarehouseCountingGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarehouseCountingView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyTempGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyTempView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransferGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransferView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotInventoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotInventoryView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTabGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailRemainTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryDetailLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransferAndInvoiceTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SellTempLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyTempLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarehouseCountingLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryNoInvoiceList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventoryGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
