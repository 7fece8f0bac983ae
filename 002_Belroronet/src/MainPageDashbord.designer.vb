<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainPageDashbord
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim TableColumnDefinition1 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition2 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableColumnDefinition3 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableRowDefinition1 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition2 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition3 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TileViewItemElement1 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesView2 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim TileViewItemElement2 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement3 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement4 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement5 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement9 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement10 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement11 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement12 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement13 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement14 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement15 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement16 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemFrame1 As DevExpress.XtraEditors.TileItemFrame = New DevExpress.XtraEditors.TileItemFrame()
        Dim TileItemElement17 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemFrame2 As DevExpress.XtraEditors.TileItemFrame = New DevExpress.XtraEditors.TileItemFrame()
        Dim TileItemElement18 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemFrame3 As DevExpress.XtraEditors.TileItemFrame = New DevExpress.XtraEditors.TileItemFrame()
        Dim TileItemElement19 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement20 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainPageDashbord))
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colFullName = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colPosition = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colCityAddress = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.DashboardList = New DevExpress.XtraGrid.GridControl()
        Me.DashboardTileView = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.SalesReturnCurrentMonthChart = New DevExpress.XtraCharts.ChartControl()
        Me.SalesCurrentMonthChart = New DevExpress.XtraCharts.ChartControl()
        Me.gcEmployee = New DevExpress.XtraGrid.GridControl()
        Me.tvEmployee = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.ProductTileControl = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup1 = New DevExpress.XtraEditors.TileGroup()
        Me.TotlalProductTileItem = New DevExpress.XtraEditors.TileItem()
        Me.SaleTotalTL = New DevExpress.XtraEditors.TileItem()
        Me.CostTotalTL = New DevExpress.XtraEditors.TileItem()
        Me.CreaditTotalTl = New DevExpress.XtraEditors.TileItem()
        Me.DebtorTotalTl = New DevExpress.XtraEditors.TileItem()
        Me.BanksRemainTI = New DevExpress.XtraEditors.TileItem()
        Me.AnimationTile = New DevExpress.XtraEditors.TileItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.DashboardBackstageViewControl1 = New DevExpress.DashboardWin.Bars.DashboardBackstageViewControl()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.RecentDashboardsControl1 = New DevExpress.DashboardWin.Bars.RecentDashboardsControl()
        Me.DashboardBackstageRecentTab1 = New DevExpress.DashboardWin.Bars.DashboardBackstageRecentTab()
        Me.DashboardBackstageNewButton1 = New DevExpress.DashboardWin.Bars.DashboardBackstageNewButton()
        Me.DashboardBackstageOpenButton1 = New DevExpress.DashboardWin.Bars.DashboardBackstageOpenButton()
        Me.DashboardBackstageSaveButton1 = New DevExpress.DashboardWin.Bars.DashboardBackstageSaveButton()
        Me.DashboardBackstageSaveAsButton1 = New DevExpress.DashboardWin.Bars.DashboardBackstageSaveAsButton()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.DashboardList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DashboardTileView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalesReturnCurrentMonthChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalesCurrentMonthChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tvEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DashboardBackstageViewControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DashboardBackstageViewControl1.SuspendLayout()
        Me.BackstageViewClientControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.FieldName = "Title"
        Me.TileViewColumn2.MinWidth = 25
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.VisibleIndex = 0
        Me.TileViewColumn2.Width = 94
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.FieldName = "Images"
        Me.TileViewColumn1.MinWidth = 25
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.VisibleIndex = 3
        Me.TileViewColumn1.Width = 94
        '
        'colFullName
        '
        Me.colFullName.FieldName = "Title"
        Me.colFullName.MinWidth = 25
        Me.colFullName.Name = "colFullName"
        Me.colFullName.Visible = True
        Me.colFullName.VisibleIndex = 0
        Me.colFullName.Width = 94
        '
        'colPosition
        '
        Me.colPosition.DisplayFormat.FormatString = "C"
        Me.colPosition.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPosition.FieldName = "Amount"
        Me.colPosition.MinWidth = 25
        Me.colPosition.Name = "colPosition"
        Me.colPosition.Visible = True
        Me.colPosition.VisibleIndex = 1
        Me.colPosition.Width = 94
        '
        'colCityAddress
        '
        Me.colCityAddress.DisplayFormat.FormatString = "P"
        Me.colCityAddress.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCityAddress.FieldName = "Per"
        Me.colCityAddress.MinWidth = 25
        Me.colCityAddress.Name = "colCityAddress"
        Me.colCityAddress.OptionsColumn.ReadOnly = True
        Me.colCityAddress.Visible = True
        Me.colCityAddress.VisibleIndex = 2
        Me.colCityAddress.Width = 94
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.DashboardList)
        Me.LayoutControl1.Controls.Add(Me.SalesReturnCurrentMonthChart)
        Me.LayoutControl1.Controls.Add(Me.SalesCurrentMonthChart)
        Me.LayoutControl1.Controls.Add(Me.gcEmployee)
        Me.LayoutControl1.Controls.Add(Me.ProductTileControl)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(978, 200, 812, 534)
        Me.LayoutControl1.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1039, 633)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'DashboardList
        '
        Me.DashboardList.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(5)
        Me.DashboardList.Location = New System.Drawing.Point(12, 347)
        Me.DashboardList.MainView = Me.DashboardTileView
        Me.DashboardList.Margin = New System.Windows.Forms.Padding(4)
        Me.DashboardList.Name = "DashboardList"
        Me.DashboardList.Size = New System.Drawing.Size(505, 274)
        Me.DashboardList.TabIndex = 13
        Me.DashboardList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DashboardTileView})
        '
        'DashboardTileView
        '
        Me.DashboardTileView.Appearance.EmptySpace.BackColor = System.Drawing.Color.White
        Me.DashboardTileView.Appearance.EmptySpace.Options.UseBackColor = True
        Me.DashboardTileView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TileViewColumn2, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5})
        Me.DashboardTileView.DetailHeight = 437
        Me.DashboardTileView.GridControl = Me.DashboardList
        Me.DashboardTileView.Name = "DashboardTileView"
        Me.DashboardTileView.OptionsTiles.ItemSize = New System.Drawing.Size(200, 60)
        Me.DashboardTileView.OptionsTiles.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.DashboardTileView.TileColumns.Add(TableColumnDefinition1)
        Me.DashboardTileView.TileColumns.Add(TableColumnDefinition2)
        Me.DashboardTileView.TileColumns.Add(TableColumnDefinition3)
        Me.DashboardTileView.TileRows.Add(TableRowDefinition1)
        Me.DashboardTileView.TileRows.Add(TableRowDefinition2)
        Me.DashboardTileView.TileRows.Add(TableRowDefinition3)
        TileViewItemElement1.Column = Me.TileViewColumn2
        TileViewItemElement1.ColumnIndex = 1
        TileViewItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement1.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileViewItemElement1.RowIndex = 1
        TileViewItemElement1.Text = "TileViewColumn2"
        TileViewItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        Me.DashboardTileView.TileTemplate.Add(TileViewItemElement1)
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.DisplayFormat.FormatString = "C"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn3.FieldName = "ID"
        Me.TileViewColumn3.MinWidth = 25
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.VisibleIndex = 1
        Me.TileViewColumn3.Width = 94
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.DisplayFormat.FormatString = "P"
        Me.TileViewColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn4.FieldName = "UseCurrentDatabase"
        Me.TileViewColumn4.MinWidth = 25
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.ReadOnly = True
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.VisibleIndex = 2
        Me.TileViewColumn4.Width = 94
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.FieldName = "XMLdata"
        Me.TileViewColumn5.MinWidth = 25
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.VisibleIndex = 3
        Me.TileViewColumn5.Width = 94
        '
        'SalesReturnCurrentMonthChart
        '
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Label.TextPattern = "{V:c}"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.SalesReturnCurrentMonthChart.Diagram = XyDiagram1
        Me.SalesReturnCurrentMonthChart.Legend.Name = "Default Legend"
        Me.SalesReturnCurrentMonthChart.Legend.TextVisible = False
        Me.SalesReturnCurrentMonthChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.SalesReturnCurrentMonthChart.Location = New System.Drawing.Point(521, 162)
        Me.SalesReturnCurrentMonthChart.Name = "SalesReturnCurrentMonthChart"
        Series1.ArgumentDataMember = "Day"
        Series1.Name = "Series 1"
        Series1.ValueDataMembersSerializable = "Amount"
        SideBySideBarSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(24, Byte), Integer))
        Series1.View = SideBySideBarSeriesView1
        Me.SalesReturnCurrentMonthChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.SalesReturnCurrentMonthChart.Size = New System.Drawing.Size(506, 181)
        Me.SalesReturnCurrentMonthChart.TabIndex = 12
        Me.SalesReturnCurrentMonthChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'SalesCurrentMonthChart
        '
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.SalesCurrentMonthChart.Diagram = XyDiagram2
        Me.SalesCurrentMonthChart.Legend.Name = "Default Legend"
        Me.SalesCurrentMonthChart.Legend.TextVisible = False
        Me.SalesCurrentMonthChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.SalesCurrentMonthChart.Location = New System.Drawing.Point(12, 162)
        Me.SalesCurrentMonthChart.Name = "SalesCurrentMonthChart"
        Series2.ArgumentDataMember = "Day"
        Series2.Name = "Series 1"
        Series2.ToolTipPointPattern = "{A}{V:C}"
        Series2.ValueDataMembersSerializable = "Amount"
        SideBySideBarSeriesView2.Color = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(148, Byte), Integer))
        Series2.View = SideBySideBarSeriesView2
        Me.SalesCurrentMonthChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.SalesCurrentMonthChart.Size = New System.Drawing.Size(505, 181)
        Me.SalesCurrentMonthChart.TabIndex = 11
        Me.SalesCurrentMonthChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle2})
        '
        'gcEmployee
        '
        Me.gcEmployee.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(5)
        Me.gcEmployee.Location = New System.Drawing.Point(521, 347)
        Me.gcEmployee.MainView = Me.tvEmployee
        Me.gcEmployee.Margin = New System.Windows.Forms.Padding(4)
        Me.gcEmployee.Name = "gcEmployee"
        Me.gcEmployee.Size = New System.Drawing.Size(506, 274)
        Me.gcEmployee.TabIndex = 9
        Me.gcEmployee.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.tvEmployee})
        '
        'tvEmployee
        '
        Me.tvEmployee.Appearance.EmptySpace.BackColor = System.Drawing.Color.White
        Me.tvEmployee.Appearance.EmptySpace.Options.UseBackColor = True
        Me.tvEmployee.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFullName, Me.colPosition, Me.colCityAddress, Me.TileViewColumn1})
        Me.tvEmployee.DetailHeight = 437
        Me.tvEmployee.GridControl = Me.gcEmployee
        Me.tvEmployee.Name = "tvEmployee"
        Me.tvEmployee.OptionsBehavior.AllowSmoothScrolling = True
        Me.tvEmployee.OptionsTiles.IndentBetweenGroups = 58
        Me.tvEmployee.OptionsTiles.ItemBorderVisibility = DevExpress.XtraEditors.TileItemBorderVisibility.Never
        Me.tvEmployee.OptionsTiles.ItemSize = New System.Drawing.Size(175, 200)
        Me.tvEmployee.OptionsTiles.Padding = New System.Windows.Forms.Padding(7)
        TileViewItemElement2.Column = Me.TileViewColumn1
        TileViewItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileViewItemElement2.ImageOptions.ImageBorder = DevExpress.XtraEditors.TileItemElementImageBorderMode.Ellipse
        TileViewItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileViewItemElement2.ImageOptions.ImageSize = New System.Drawing.Size(120, 120)
        TileViewItemElement2.Text = "TileViewColumn1"
        TileViewItemElement3.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        TileViewItemElement3.Appearance.Normal.Options.UseFont = True
        TileViewItemElement3.Column = Me.colFullName
        TileViewItemElement3.Text = "colFullName"
        TileViewItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement3.TextLocation = New System.Drawing.Point(0, 40)
        TileViewItemElement4.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        TileViewItemElement4.Appearance.Normal.ForeColor = System.Drawing.Color.Gray
        TileViewItemElement4.Appearance.Normal.Options.UseFont = True
        TileViewItemElement4.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement4.Column = Me.colPosition
        TileViewItemElement4.Text = "colPosition"
        TileViewItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement4.TextLocation = New System.Drawing.Point(0, 65)
        TileViewItemElement5.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        TileViewItemElement5.Appearance.Normal.ForeColor = System.Drawing.Color.Gray
        TileViewItemElement5.Appearance.Normal.Options.UseFont = True
        TileViewItemElement5.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement5.Column = Me.colCityAddress
        TileViewItemElement5.Text = "colCityAddress"
        TileViewItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement5.TextLocation = New System.Drawing.Point(0, 90)
        Me.tvEmployee.TileTemplate.Add(TileViewItemElement2)
        Me.tvEmployee.TileTemplate.Add(TileViewItemElement3)
        Me.tvEmployee.TileTemplate.Add(TileViewItemElement4)
        Me.tvEmployee.TileTemplate.Add(TileViewItemElement5)
        '
        'ProductTileControl
        '
        Me.ProductTileControl.AllowDrag = False
        Me.ProductTileControl.AllowGlyphSkinning = True
        Me.ProductTileControl.AllowSelectedItem = True
        Me.ProductTileControl.AppearanceItem.Hovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.ProductTileControl.AppearanceItem.Hovered.Options.UseBackColor = True
        Me.ProductTileControl.AppearanceItem.Hovered.Options.UseFont = True
        Me.ProductTileControl.AppearanceItem.Normal.BackColor = System.Drawing.Color.White
        Me.ProductTileControl.AppearanceItem.Normal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.ProductTileControl.AppearanceItem.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ProductTileControl.AppearanceItem.Normal.Options.UseBackColor = True
        Me.ProductTileControl.AppearanceItem.Normal.Options.UseBorderColor = True
        Me.ProductTileControl.AppearanceItem.Normal.Options.UseForeColor = True
        Me.ProductTileControl.AppearanceItem.Pressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.ProductTileControl.AppearanceItem.Pressed.ForeColor = System.Drawing.Color.Gainsboro
        Me.ProductTileControl.AppearanceItem.Pressed.Options.UseBackColor = True
        Me.ProductTileControl.AppearanceItem.Pressed.Options.UseForeColor = True
        Me.ProductTileControl.AppearanceItem.Selected.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.ProductTileControl.AppearanceItem.Selected.BorderColor = System.Drawing.Color.Transparent
        Me.ProductTileControl.AppearanceItem.Selected.ForeColor = System.Drawing.Color.White
        Me.ProductTileControl.AppearanceItem.Selected.Options.UseBackColor = True
        Me.ProductTileControl.AppearanceItem.Selected.Options.UseBorderColor = True
        Me.ProductTileControl.AppearanceItem.Selected.Options.UseForeColor = True
        Me.ProductTileControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ProductTileControl.ContextButtonOptions.AllowGlyphSkinning = True
        Me.ProductTileControl.Groups.Add(Me.TileGroup1)
        Me.ProductTileControl.HorizontalContentAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ProductTileControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProductTileControl.IndentBetweenItems = 10
        Me.ProductTileControl.ItemPadding = New System.Windows.Forms.Padding(7, 7, 7, 4)
        Me.ProductTileControl.ItemSize = 90
        Me.ProductTileControl.LayoutMode = DevExpress.XtraEditors.TileControlLayoutMode.List
        Me.ProductTileControl.Location = New System.Drawing.Point(12, 12)
        Me.ProductTileControl.MaxId = 13
        Me.ProductTileControl.MaximumSize = New System.Drawing.Size(0, 95)
        Me.ProductTileControl.MinimumSize = New System.Drawing.Size(0, 95)
        Me.ProductTileControl.Name = "ProductTileControl"
        Me.ProductTileControl.Padding = New System.Windows.Forms.Padding(5)
        Me.ProductTileControl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ProductTileControl.Size = New System.Drawing.Size(1015, 95)
        Me.ProductTileControl.TabIndex = 5
        Me.ProductTileControl.Text = "TileControl1"
        '
        'TileGroup1
        '
        Me.TileGroup1.Items.Add(Me.TotlalProductTileItem)
        Me.TileGroup1.Items.Add(Me.SaleTotalTL)
        Me.TileGroup1.Items.Add(Me.CostTotalTL)
        Me.TileGroup1.Items.Add(Me.CreaditTotalTl)
        Me.TileGroup1.Items.Add(Me.DebtorTotalTl)
        Me.TileGroup1.Items.Add(Me.BanksRemainTI)
        Me.TileGroup1.Items.Add(Me.AnimationTile)
        Me.TileGroup1.Name = "TileGroup1"
        Me.TileGroup1.Text = "محصولات"
        '
        'TotlalProductTileItem
        '
        TileItemElement1.Appearance.Normal.FontSizeDelta = 120
        TileItemElement1.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement1.Appearance.Normal.Options.UseFont = True
        TileItemElement1.Appearance.Normal.Options.UseForeColor = True
        TileItemElement1.Text = "element1"
        TileItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement1.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        TileItemElement2.Text = "element2"
        TileItemElement2.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        TileItemElement3.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        TileItemElement3.ImageOptions.SvgImageSize = New System.Drawing.Size(55, 55)
        TileItemElement3.Text = ""
        TileItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleRight
        Me.TotlalProductTileItem.Elements.Add(TileItemElement1)
        Me.TotlalProductTileItem.Elements.Add(TileItemElement2)
        Me.TotlalProductTileItem.Elements.Add(TileItemElement3)
        Me.TotlalProductTileItem.Id = 0
        Me.TotlalProductTileItem.Name = "TotlalProductTileItem"
        '
        'SaleTotalTL
        '
        TileItemElement4.Appearance.Normal.FontSizeDelta = 120
        TileItemElement4.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement4.Appearance.Normal.Options.UseFont = True
        TileItemElement4.Appearance.Normal.Options.UseForeColor = True
        TileItemElement4.Text = "element1"
        TileItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement4.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement5.ImageOptions.SvgImageSize = New System.Drawing.Size(40, 40)
        TileItemElement5.Text = "element2"
        TileItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        TileItemElement6.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        TileItemElement6.ImageOptions.SvgImageSize = New System.Drawing.Size(55, 55)
        TileItemElement6.Text = ""
        TileItemElement6.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        Me.SaleTotalTL.Elements.Add(TileItemElement4)
        Me.SaleTotalTL.Elements.Add(TileItemElement5)
        Me.SaleTotalTL.Elements.Add(TileItemElement6)
        Me.SaleTotalTL.Id = 6
        Me.SaleTotalTL.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.SaleTotalTL.Name = "SaleTotalTL"
        '
        'CostTotalTL
        '
        TileItemElement7.Appearance.Normal.FontSizeDelta = 120
        TileItemElement7.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement7.Appearance.Normal.Options.UseFont = True
        TileItemElement7.Appearance.Normal.Options.UseForeColor = True
        TileItemElement7.Text = "element1"
        TileItemElement7.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement7.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement8.Text = "element2"
        TileItemElement8.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        TileItemElement9.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        TileItemElement9.ImageOptions.SvgImageSize = New System.Drawing.Size(50, 50)
        TileItemElement9.Text = ""
        TileItemElement9.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        Me.CostTotalTL.Elements.Add(TileItemElement7)
        Me.CostTotalTL.Elements.Add(TileItemElement8)
        Me.CostTotalTL.Elements.Add(TileItemElement9)
        Me.CostTotalTL.Id = 7
        Me.CostTotalTL.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.CostTotalTL.Name = "CostTotalTL"
        '
        'CreaditTotalTl
        '
        TileItemElement10.Appearance.Normal.FontSizeDelta = 120
        TileItemElement10.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement10.Appearance.Normal.Options.UseFont = True
        TileItemElement10.Appearance.Normal.Options.UseForeColor = True
        TileItemElement10.Text = "element1"
        TileItemElement10.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement10.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement11.Text = "element2"
        TileItemElement11.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.CreaditTotalTl.Elements.Add(TileItemElement10)
        Me.CreaditTotalTl.Elements.Add(TileItemElement11)
        Me.CreaditTotalTl.Id = 8
        Me.CreaditTotalTl.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.CreaditTotalTl.Name = "CreaditTotalTl"
        '
        'DebtorTotalTl
        '
        TileItemElement12.Appearance.Normal.FontSizeDelta = 120
        TileItemElement12.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement12.Appearance.Normal.Options.UseFont = True
        TileItemElement12.Appearance.Normal.Options.UseForeColor = True
        TileItemElement12.Text = "element1"
        TileItemElement12.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement12.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement13.Text = "element2"
        TileItemElement13.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.DebtorTotalTl.Elements.Add(TileItemElement12)
        Me.DebtorTotalTl.Elements.Add(TileItemElement13)
        Me.DebtorTotalTl.Id = 9
        Me.DebtorTotalTl.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.DebtorTotalTl.Name = "DebtorTotalTl"
        '
        'BanksRemainTI
        '
        TileItemElement14.Appearance.Normal.FontSizeDelta = 120
        TileItemElement14.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement14.Appearance.Normal.Options.UseFont = True
        TileItemElement14.Appearance.Normal.Options.UseForeColor = True
        TileItemElement14.Text = "element1"
        TileItemElement14.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopRight
        TileItemElement14.TextLocation = New System.Drawing.Point(-2, -10)
        TileItemElement15.Text = "element2"
        TileItemElement15.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.BanksRemainTI.Elements.Add(TileItemElement14)
        Me.BanksRemainTI.Elements.Add(TileItemElement15)
        Me.BanksRemainTI.Id = 11
        Me.BanksRemainTI.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.BanksRemainTI.Name = "BanksRemainTI"
        '
        'AnimationTile
        '
        Me.AnimationTile.CurrentFrameIndex = 1
        TileItemElement16.Appearance.Normal.FontSizeDelta = 120
        TileItemElement16.Appearance.Normal.ForeColor = System.Drawing.Color.Blue
        TileItemElement16.Appearance.Normal.Options.UseFont = True
        TileItemElement16.Appearance.Normal.Options.UseForeColor = True
        TileItemElement16.Text = "element1"
        TileItemElement16.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.AnimationTile.Elements.Add(TileItemElement16)
        TileItemElement17.Appearance.Normal.FontSizeDelta = 120
        TileItemElement17.Appearance.Normal.ForeColor = System.Drawing.Color.Orange
        TileItemElement17.Appearance.Normal.Options.UseFont = True
        TileItemElement17.Appearance.Normal.Options.UseForeColor = True
        TileItemElement17.Text = "element1"
        TileItemElement17.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemFrame1.Elements.Add(TileItemElement17)
        TileItemElement18.Appearance.Normal.FontSizeDelta = 120
        TileItemElement18.Appearance.Normal.ForeColor = System.Drawing.Color.Blue
        TileItemElement18.Appearance.Normal.Options.UseFont = True
        TileItemElement18.Appearance.Normal.Options.UseForeColor = True
        TileItemElement18.Text = "element1"
        TileItemElement18.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemFrame2.Elements.Add(TileItemElement18)
        TileItemElement19.Appearance.Normal.FontSizeDelta = 128
        TileItemElement19.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        TileItemElement19.Appearance.Normal.Options.UseFont = True
        TileItemElement19.Appearance.Normal.Options.UseForeColor = True
        TileItemElement19.Text = "element1"
        TileItemElement19.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement19.TextLocation = New System.Drawing.Point(-2, -12)
        TileItemElement20.Text = "element2"
        TileItemElement20.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        TileItemFrame3.Elements.Add(TileItemElement19)
        TileItemFrame3.Elements.Add(TileItemElement20)
        Me.AnimationTile.Frames.Add(TileItemFrame1)
        Me.AnimationTile.Frames.Add(TileItemFrame2)
        Me.AnimationTile.Frames.Add(TileItemFrame3)
        Me.AnimationTile.Id = 12
        Me.AnimationTile.ItemSize = DevExpress.XtraEditors.TileItemSize.Medium
        Me.AnimationTile.Name = "AnimationTile"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem6, Me.LayoutControlItem3, Me.LayoutControlItem8, Me.LayoutControlItem1, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1039, 633)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ProductTileControl
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 200)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(24, 100)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1019, 135)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "کارت ها"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.gcEmployee
        Me.LayoutControlItem6.Location = New System.Drawing.Point(509, 335)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(510, 278)
        Me.LayoutControlItem6.Text = "لیست بازاریاب ها"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SalesCurrentMonthChart
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 150)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(509, 185)
        Me.LayoutControlItem3.Text = "نمودار فروش روزانه"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.SalesReturnCurrentMonthChart
        Me.LayoutControlItem8.Location = New System.Drawing.Point(509, 150)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(510, 185)
        Me.LayoutControlItem8.Text = "نمودار مرجوعی روزانه"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DashboardList
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 335)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(509, 278)
        Me.LayoutControlItem1.Text = "لیست داشبورد های طراحی شده "
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 135)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(1019, 15)
        '
        'DashboardBackstageViewControl1
        '
        Me.DashboardBackstageViewControl1.Controls.Add(Me.BackstageViewClientControl1)
        Me.DashboardBackstageViewControl1.DashboardRecentTab = Me.DashboardBackstageRecentTab1
        Me.DashboardBackstageViewControl1.Items.Add(Me.DashboardBackstageNewButton1)
        Me.DashboardBackstageViewControl1.Items.Add(Me.DashboardBackstageOpenButton1)
        Me.DashboardBackstageViewControl1.Items.Add(Me.DashboardBackstageSaveButton1)
        Me.DashboardBackstageViewControl1.Items.Add(Me.DashboardBackstageSaveAsButton1)
        Me.DashboardBackstageViewControl1.Items.Add(Me.DashboardBackstageRecentTab1)
        Me.DashboardBackstageViewControl1.Location = New System.Drawing.Point(0, 0)
        Me.DashboardBackstageViewControl1.Name = "DashboardBackstageViewControl1"
        Me.DashboardBackstageViewControl1.SelectedTab = Me.DashboardBackstageRecentTab1
        Me.DashboardBackstageViewControl1.SelectedTabIndex = 4
        Me.DashboardBackstageViewControl1.Size = New System.Drawing.Size(240, 150)
        Me.DashboardBackstageViewControl1.TabIndex = 3
        '
        'BackstageViewClientControl1
        '
        Me.BackstageViewClientControl1.Controls.Add(Me.RecentDashboardsControl1)
        Me.BackstageViewClientControl1.Location = New System.Drawing.Point(0, 0)
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        Me.BackstageViewClientControl1.Size = New System.Drawing.Size(0, 0)
        Me.BackstageViewClientControl1.TabIndex = 1
        '
        'RecentDashboardsControl1
        '
        Me.RecentDashboardsControl1.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.RecentDashboardsControl1.Appearance.Options.UseForeColor = True
        Me.RecentDashboardsControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecentDashboardsControl1.Location = New System.Drawing.Point(0, 0)
        Me.RecentDashboardsControl1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RecentDashboardsControl1.Name = "RecentDashboardsControl1"
        Me.RecentDashboardsControl1.ServiceProvider = Nothing
        Me.RecentDashboardsControl1.Size = New System.Drawing.Size(0, 0)
        Me.RecentDashboardsControl1.TabIndex = 0
        '
        'DashboardBackstageRecentTab1
        '
        Me.DashboardBackstageRecentTab1.ContentControl = Me.BackstageViewClientControl1
        Me.DashboardBackstageRecentTab1.Name = "DashboardBackstageRecentTab1"
        Me.DashboardBackstageRecentTab1.RecentDashboardsControl = Me.RecentDashboardsControl1
        Me.DashboardBackstageRecentTab1.Selected = True
        '
        'DashboardBackstageNewButton1
        '
        Me.DashboardBackstageNewButton1.Glyph = CType(resources.GetObject("DashboardBackstageNewButton1.Glyph"), System.Drawing.Image)
        Me.DashboardBackstageNewButton1.Name = "DashboardBackstageNewButton1"
        Me.DashboardBackstageNewButton1.ServiceProvider = Nothing
        '
        'DashboardBackstageOpenButton1
        '
        Me.DashboardBackstageOpenButton1.Glyph = CType(resources.GetObject("DashboardBackstageOpenButton1.Glyph"), System.Drawing.Image)
        Me.DashboardBackstageOpenButton1.Name = "DashboardBackstageOpenButton1"
        Me.DashboardBackstageOpenButton1.ServiceProvider = Nothing
        '
        'DashboardBackstageSaveButton1
        '
        Me.DashboardBackstageSaveButton1.Glyph = CType(resources.GetObject("DashboardBackstageSaveButton1.Glyph"), System.Drawing.Image)
        Me.DashboardBackstageSaveButton1.Name = "DashboardBackstageSaveButton1"
        Me.DashboardBackstageSaveButton1.ServiceProvider = Nothing
        '
        'DashboardBackstageSaveAsButton1
        '
        Me.DashboardBackstageSaveAsButton1.Glyph = CType(resources.GetObject("DashboardBackstageSaveAsButton1.Glyph"), System.Drawing.Image)
        Me.DashboardBackstageSaveAsButton1.Name = "DashboardBackstageSaveAsButton1"
        Me.DashboardBackstageSaveAsButton1.ServiceProvider = Nothing
        '
        'MainPageDashbord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1039, 633)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.DashboardBackstageViewControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainPageDashbord"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.Text = "داشبورد"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.DashboardList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardTileView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalesReturnCurrentMonthChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalesCurrentMonthChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tvEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DashboardBackstageViewControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DashboardBackstageViewControl1.ResumeLayout(False)
        Me.BackstageViewClientControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ProductTileControl As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup1 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TotlalProductTileItem As DevExpress.XtraEditors.TileItem
    Friend WithEvents SaleTotalTL As DevExpress.XtraEditors.TileItem
    Friend WithEvents CostTotalTL As DevExpress.XtraEditors.TileItem
    Friend WithEvents CreaditTotalTl As DevExpress.XtraEditors.TileItem
    Friend WithEvents DebtorTotalTl As DevExpress.XtraEditors.TileItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents gcEmployee As DevExpress.XtraGrid.GridControl
    Private WithEvents tvEmployee As DevExpress.XtraGrid.Views.Tile.TileView
    Private WithEvents colFullName As DevExpress.XtraGrid.Columns.TileViewColumn
    Private WithEvents colPosition As DevExpress.XtraGrid.Columns.TileViewColumn
    Private WithEvents colCityAddress As DevExpress.XtraGrid.Columns.TileViewColumn
    Private WithEvents TileViewColumn1 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DashboardBackstageViewControl1 As DevExpress.DashboardWin.Bars.DashboardBackstageViewControl
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents RecentDashboardsControl1 As DevExpress.DashboardWin.Bars.RecentDashboardsControl
    Friend WithEvents DashboardBackstageRecentTab1 As DevExpress.DashboardWin.Bars.DashboardBackstageRecentTab
    Friend WithEvents DashboardBackstageNewButton1 As DevExpress.DashboardWin.Bars.DashboardBackstageNewButton
    Friend WithEvents DashboardBackstageOpenButton1 As DevExpress.DashboardWin.Bars.DashboardBackstageOpenButton
    Friend WithEvents DashboardBackstageSaveButton1 As DevExpress.DashboardWin.Bars.DashboardBackstageSaveButton
    Friend WithEvents DashboardBackstageSaveAsButton1 As DevExpress.DashboardWin.Bars.DashboardBackstageSaveAsButton
    Friend WithEvents BanksRemainTI As DevExpress.XtraEditors.TileItem
    Friend WithEvents AnimationTile As DevExpress.XtraEditors.TileItem
    Friend WithEvents SalesCurrentMonthChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SalesReturnCurrentMonthChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents DashboardList As DevExpress.XtraGrid.GridControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DashboardTileView As DevExpress.XtraGrid.Views.Tile.TileView
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
End Class
