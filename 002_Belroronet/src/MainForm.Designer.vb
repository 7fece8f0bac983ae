Partial Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim ChartControlCommandGalleryItemGroup2DColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DColumn()
        Dim CreateBarChartItem1 As DevExpress.XtraCharts.UI.CreateBarChartItem = New DevExpress.XtraCharts.UI.CreateBarChartItem()
        Dim CreateFullStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedBarChartItem()
        Dim CreateSideBySideFullStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideFullStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideFullStackedBarChartItem()
        Dim CreateSideBySideStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideStackedBarChartItem()
        Dim CreateStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateStackedBarChartItem()
        Dim ChartControlCommandGalleryItemGroup3DColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DColumn()
        Dim CreateBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateBar3DChartItem = New DevExpress.XtraCharts.UI.CreateBar3DChartItem()
        Dim CreateFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedBar3DChartItem()
        Dim CreateManhattanBarChartItem1 As DevExpress.XtraCharts.UI.CreateManhattanBarChartItem = New DevExpress.XtraCharts.UI.CreateManhattanBarChartItem()
        Dim CreateSideBySideFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideFullStackedBar3DChartItem()
        Dim CreateSideBySideStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideStackedBar3DChartItem()
        Dim CreateStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateStackedBar3DChartItem()
        Dim ChartControlCommandGalleryItemGroupCylinderColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupCylinderColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupCylinderColumn()
        Dim CreateCylinderBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderBar3DChartItem = New DevExpress.XtraCharts.UI.CreateCylinderBar3DChartItem()
        Dim CreateCylinderFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateCylinderFullStackedBar3DChartItem()
        Dim CreateCylinderManhattanBarChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderManhattanBarChartItem = New DevExpress.XtraCharts.UI.CreateCylinderManhattanBarChartItem()
        Dim CreateCylinderSideBySideFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderSideBySideFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateCylinderSideBySideFullStackedBar3DChartItem()
        Dim CreateCylinderSideBySideStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderSideBySideStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateCylinderSideBySideStackedBar3DChartItem()
        Dim CreateCylinderStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateCylinderStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateCylinderStackedBar3DChartItem()
        Dim ChartControlCommandGalleryItemGroupConeColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupConeColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupConeColumn()
        Dim CreateConeBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateConeBar3DChartItem = New DevExpress.XtraCharts.UI.CreateConeBar3DChartItem()
        Dim CreateConeFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateConeFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateConeFullStackedBar3DChartItem()
        Dim CreateConeManhattanBarChartItem1 As DevExpress.XtraCharts.UI.CreateConeManhattanBarChartItem = New DevExpress.XtraCharts.UI.CreateConeManhattanBarChartItem()
        Dim CreateConeSideBySideFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateConeSideBySideFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateConeSideBySideFullStackedBar3DChartItem()
        Dim CreateConeSideBySideStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateConeSideBySideStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateConeSideBySideStackedBar3DChartItem()
        Dim CreateConeStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreateConeStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreateConeStackedBar3DChartItem()
        Dim ChartControlCommandGalleryItemGroupPyramidColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPyramidColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPyramidColumn()
        Dim CreatePyramidBar3DChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidBar3DChartItem = New DevExpress.XtraCharts.UI.CreatePyramidBar3DChartItem()
        Dim CreatePyramidFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreatePyramidFullStackedBar3DChartItem()
        Dim CreatePyramidManhattanBarChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidManhattanBarChartItem = New DevExpress.XtraCharts.UI.CreatePyramidManhattanBarChartItem()
        Dim CreatePyramidSideBySideFullStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidSideBySideFullStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreatePyramidSideBySideFullStackedBar3DChartItem()
        Dim CreatePyramidSideBySideStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidSideBySideStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreatePyramidSideBySideStackedBar3DChartItem()
        Dim CreatePyramidStackedBar3DChartItem1 As DevExpress.XtraCharts.UI.CreatePyramidStackedBar3DChartItem = New DevExpress.XtraCharts.UI.CreatePyramidStackedBar3DChartItem()
        Dim ChartControlCommandGalleryItemGroup2DLine1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DLine = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DLine()
        Dim CreateLineChartItem1 As DevExpress.XtraCharts.UI.CreateLineChartItem = New DevExpress.XtraCharts.UI.CreateLineChartItem()
        Dim CreateFullStackedLineChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedLineChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedLineChartItem()
        Dim CreateScatterLineChartItem1 As DevExpress.XtraCharts.UI.CreateScatterLineChartItem = New DevExpress.XtraCharts.UI.CreateScatterLineChartItem()
        Dim CreateSplineChartItem1 As DevExpress.XtraCharts.UI.CreateSplineChartItem = New DevExpress.XtraCharts.UI.CreateSplineChartItem()
        Dim CreateStackedLineChartItem1 As DevExpress.XtraCharts.UI.CreateStackedLineChartItem = New DevExpress.XtraCharts.UI.CreateStackedLineChartItem()
        Dim CreateStepLineChartItem1 As DevExpress.XtraCharts.UI.CreateStepLineChartItem = New DevExpress.XtraCharts.UI.CreateStepLineChartItem()
        Dim ChartControlCommandGalleryItemGroup3DLine1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DLine = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DLine()
        Dim CreateLine3DChartItem1 As DevExpress.XtraCharts.UI.CreateLine3DChartItem = New DevExpress.XtraCharts.UI.CreateLine3DChartItem()
        Dim CreateFullStackedLine3DChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedLine3DChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedLine3DChartItem()
        Dim CreateSpline3DChartItem1 As DevExpress.XtraCharts.UI.CreateSpline3DChartItem = New DevExpress.XtraCharts.UI.CreateSpline3DChartItem()
        Dim CreateStackedLine3DChartItem1 As DevExpress.XtraCharts.UI.CreateStackedLine3DChartItem = New DevExpress.XtraCharts.UI.CreateStackedLine3DChartItem()
        Dim CreateStepLine3DChartItem1 As DevExpress.XtraCharts.UI.CreateStepLine3DChartItem = New DevExpress.XtraCharts.UI.CreateStepLine3DChartItem()
        Dim ChartControlCommandGalleryItemGroup2DPie1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DPie = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DPie()
        Dim CreatePieChartItem1 As DevExpress.XtraCharts.UI.CreatePieChartItem = New DevExpress.XtraCharts.UI.CreatePieChartItem()
        Dim CreateDoughnutChartItem1 As DevExpress.XtraCharts.UI.CreateDoughnutChartItem = New DevExpress.XtraCharts.UI.CreateDoughnutChartItem()
        Dim CreateNestedDoughnutChartItem1 As DevExpress.XtraCharts.UI.CreateNestedDoughnutChartItem = New DevExpress.XtraCharts.UI.CreateNestedDoughnutChartItem()
        Dim ChartControlCommandGalleryItemGroup3DPie1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DPie = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DPie()
        Dim CreatePie3DChartItem1 As DevExpress.XtraCharts.UI.CreatePie3DChartItem = New DevExpress.XtraCharts.UI.CreatePie3DChartItem()
        Dim CreateDoughnut3DChartItem1 As DevExpress.XtraCharts.UI.CreateDoughnut3DChartItem = New DevExpress.XtraCharts.UI.CreateDoughnut3DChartItem()
        Dim ChartControlCommandGalleryItemGroup2DBar1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DBar = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DBar()
        Dim CreateRotatedBarChartItem1 As DevExpress.XtraCharts.UI.CreateRotatedBarChartItem = New DevExpress.XtraCharts.UI.CreateRotatedBarChartItem()
        Dim CreateRotatedFullStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateRotatedFullStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateRotatedFullStackedBarChartItem()
        Dim CreateRotatedSideBySideFullStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateRotatedSideBySideFullStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateRotatedSideBySideFullStackedBarChartItem()
        Dim CreateRotatedSideBySideStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateRotatedSideBySideStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateRotatedSideBySideStackedBarChartItem()
        Dim CreateRotatedStackedBarChartItem1 As DevExpress.XtraCharts.UI.CreateRotatedStackedBarChartItem = New DevExpress.XtraCharts.UI.CreateRotatedStackedBarChartItem()
        Dim ChartControlCommandGalleryItemGroup2DArea1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DArea = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DArea()
        Dim CreateAreaChartItem1 As DevExpress.XtraCharts.UI.CreateAreaChartItem = New DevExpress.XtraCharts.UI.CreateAreaChartItem()
        Dim CreateFullStackedAreaChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedAreaChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedAreaChartItem()
        Dim CreateFullStackedSplineAreaChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedSplineAreaChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedSplineAreaChartItem()
        Dim CreateFullStackedStepAreaChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedStepAreaChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedStepAreaChartItem()
        Dim CreateSplineAreaChartItem1 As DevExpress.XtraCharts.UI.CreateSplineAreaChartItem = New DevExpress.XtraCharts.UI.CreateSplineAreaChartItem()
        Dim CreateStackedAreaChartItem1 As DevExpress.XtraCharts.UI.CreateStackedAreaChartItem = New DevExpress.XtraCharts.UI.CreateStackedAreaChartItem()
        Dim CreateStackedStepAreaChartItem1 As DevExpress.XtraCharts.UI.CreateStackedStepAreaChartItem = New DevExpress.XtraCharts.UI.CreateStackedStepAreaChartItem()
        Dim CreateStackedSplineAreaChartItem1 As DevExpress.XtraCharts.UI.CreateStackedSplineAreaChartItem = New DevExpress.XtraCharts.UI.CreateStackedSplineAreaChartItem()
        Dim CreateStepAreaChartItem1 As DevExpress.XtraCharts.UI.CreateStepAreaChartItem = New DevExpress.XtraCharts.UI.CreateStepAreaChartItem()
        Dim ChartControlCommandGalleryItemGroup3DArea1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DArea = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup3DArea()
        Dim CreateArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateArea3DChartItem = New DevExpress.XtraCharts.UI.CreateArea3DChartItem()
        Dim CreateFullStackedArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedArea3DChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedArea3DChartItem()
        Dim CreateFullStackedSplineArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateFullStackedSplineArea3DChartItem = New DevExpress.XtraCharts.UI.CreateFullStackedSplineArea3DChartItem()
        Dim CreateSplineArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateSplineArea3DChartItem = New DevExpress.XtraCharts.UI.CreateSplineArea3DChartItem()
        Dim CreateStackedArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateStackedArea3DChartItem = New DevExpress.XtraCharts.UI.CreateStackedArea3DChartItem()
        Dim CreateStackedSplineArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateStackedSplineArea3DChartItem = New DevExpress.XtraCharts.UI.CreateStackedSplineArea3DChartItem()
        Dim CreateStepArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateStepArea3DChartItem = New DevExpress.XtraCharts.UI.CreateStepArea3DChartItem()
        Dim ChartControlCommandGalleryItemGroupPoint1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPoint = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPoint()
        Dim CreatePointChartItem1 As DevExpress.XtraCharts.UI.CreatePointChartItem = New DevExpress.XtraCharts.UI.CreatePointChartItem()
        Dim CreateBubbleChartItem1 As DevExpress.XtraCharts.UI.CreateBubbleChartItem = New DevExpress.XtraCharts.UI.CreateBubbleChartItem()
        Dim ChartControlCommandGalleryItemGroupFunnel1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupFunnel = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupFunnel()
        Dim CreateFunnelChartItem1 As DevExpress.XtraCharts.UI.CreateFunnelChartItem = New DevExpress.XtraCharts.UI.CreateFunnelChartItem()
        Dim CreateFunnel3DChartItem1 As DevExpress.XtraCharts.UI.CreateFunnel3DChartItem = New DevExpress.XtraCharts.UI.CreateFunnel3DChartItem()
        Dim ChartControlCommandGalleryItemGroupFinancial1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupFinancial = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupFinancial()
        Dim CreateStockChartItem1 As DevExpress.XtraCharts.UI.CreateStockChartItem = New DevExpress.XtraCharts.UI.CreateStockChartItem()
        Dim CreateCandleStickChartItem1 As DevExpress.XtraCharts.UI.CreateCandleStickChartItem = New DevExpress.XtraCharts.UI.CreateCandleStickChartItem()
        Dim ChartControlCommandGalleryItemGroupRadar1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupRadar = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupRadar()
        Dim CreateRadarPointChartItem1 As DevExpress.XtraCharts.UI.CreateRadarPointChartItem = New DevExpress.XtraCharts.UI.CreateRadarPointChartItem()
        Dim CreateRadarLineChartItem1 As DevExpress.XtraCharts.UI.CreateRadarLineChartItem = New DevExpress.XtraCharts.UI.CreateRadarLineChartItem()
        Dim CreateRadarAreaChartItem1 As DevExpress.XtraCharts.UI.CreateRadarAreaChartItem = New DevExpress.XtraCharts.UI.CreateRadarAreaChartItem()
        Dim CreateRadarRangeAreaChartItem1 As DevExpress.XtraCharts.UI.CreateRadarRangeAreaChartItem = New DevExpress.XtraCharts.UI.CreateRadarRangeAreaChartItem()
        Dim CreateScatterRadarLineChartItem1 As DevExpress.XtraCharts.UI.CreateScatterRadarLineChartItem = New DevExpress.XtraCharts.UI.CreateScatterRadarLineChartItem()
        Dim ChartControlCommandGalleryItemGroupPolar1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPolar = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupPolar()
        Dim CreatePolarPointChartItem1 As DevExpress.XtraCharts.UI.CreatePolarPointChartItem = New DevExpress.XtraCharts.UI.CreatePolarPointChartItem()
        Dim CreatePolarLineChartItem1 As DevExpress.XtraCharts.UI.CreatePolarLineChartItem = New DevExpress.XtraCharts.UI.CreatePolarLineChartItem()
        Dim CreatePolarAreaChartItem1 As DevExpress.XtraCharts.UI.CreatePolarAreaChartItem = New DevExpress.XtraCharts.UI.CreatePolarAreaChartItem()
        Dim CreatePolarRangeAreaChartItem1 As DevExpress.XtraCharts.UI.CreatePolarRangeAreaChartItem = New DevExpress.XtraCharts.UI.CreatePolarRangeAreaChartItem()
        Dim CreateScatterPolarLineChartItem1 As DevExpress.XtraCharts.UI.CreateScatterPolarLineChartItem = New DevExpress.XtraCharts.UI.CreateScatterPolarLineChartItem()
        Dim ChartControlCommandGalleryItemGroupRange1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupRange = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupRange()
        Dim CreateRangeBarChartItem1 As DevExpress.XtraCharts.UI.CreateRangeBarChartItem = New DevExpress.XtraCharts.UI.CreateRangeBarChartItem()
        Dim CreateSideBySideRangeBarChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideRangeBarChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideRangeBarChartItem()
        Dim CreateRangeAreaChartItem1 As DevExpress.XtraCharts.UI.CreateRangeAreaChartItem = New DevExpress.XtraCharts.UI.CreateRangeAreaChartItem()
        Dim CreateRangeArea3DChartItem1 As DevExpress.XtraCharts.UI.CreateRangeArea3DChartItem = New DevExpress.XtraCharts.UI.CreateRangeArea3DChartItem()
        Dim ChartControlCommandGalleryItemGroupGantt1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupGantt = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroupGantt()
        Dim CreateGanttChartItem1 As DevExpress.XtraCharts.UI.CreateGanttChartItem = New DevExpress.XtraCharts.UI.CreateGanttChartItem()
        Dim CreateSideBySideGanttChartItem1 As DevExpress.XtraCharts.UI.CreateSideBySideGanttChartItem = New DevExpress.XtraCharts.UI.CreateSideBySideGanttChartItem()
        Dim SkinPaddingEdges1 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        Dim SkinPaddingEdges2 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.CurrrentUserLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.TodayLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.TimeLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.MessageLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.DemoVersionLbl = New DevExpress.XtraBars.BarStaticItem()
        Me.FiscalListCMB = New DevExpress.XtraBars.BarEditItem()
        Me.FiscalYearRepoCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.CheckOutAlarmBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.CheckResiveAlaramBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.GhestAlarmBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewTaskBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BelroroBastanBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ClearCacheBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.MainRibbon = New CustomRibbonControl()
        Me.ManagerDashboardBSV = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.CostBackStageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BankCashBackStageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.SaleBackStageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.ChecksBackStageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BenefitBackStageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.VisitorBackstageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.GoodsBackstageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.PersonBackstageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.SateCityZoneBackstageVC = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.CostBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BankAndCashBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.SalesBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.ChecksBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BenefitBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.VisitorBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.GoodsBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.PersonBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.StateCityZoneBST = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackUpBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.LogOutBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.ExitBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.FForoshBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.FKharidBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.FMarjoBeBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.FMarjoAzBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.TransferWarehoseBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.AnbarListItem = New DevExpress.XtraBars.BarListItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.AnbarSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.BankSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.AccountListBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CashRemainBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.CashListSumItem = New DevExpress.XtraBars.BarSubItem()
        Me.CheckOutSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.CheckInSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.GhestSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.CostSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.DocSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.RooznamehSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.PersonAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonGroupAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ZoneAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ActivityAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostGroupBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsGroupAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.WarehouseAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CostInvoiceAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.UpAccountAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ContactAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.TaskAddBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.VisitorReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.DocReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.InvoiceReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.OtherReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.TaxReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.TransferReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.PrintReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.PrintChequeSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.AccessSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PassSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ProgramSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AppreanceSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GridColorSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.UserMenuSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.LockInfoSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ActivationCodeSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AndroidSettingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.TaskListBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.TelBookBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarcodePrintBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrinterBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InvoiceViewBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DocViewBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DocLockBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InvoiceViewNoBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditGoodBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditPersonBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PrinterSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.AboutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.HelpBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MaximumWindowsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CloseWindowsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.WebSiteBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MSG = New DevExpress.XtraBars.BarButtonItem()
        Me.CashToBankBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonToBankDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankToCostDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankToCashDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.OtherDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GhestDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.UserDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MergDocBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CashToPersonBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonToCashBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PayChequsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ReceiveChequsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonToBankBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankToPersonBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonToPersonBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ReceiveChequesToPersonBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonGroupVoucher = New DevExpress.XtraBars.BarButtonItem()
        Me.ReceiveChequesBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.KharjCheckBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PayChequesBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CashToCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PayChequeToCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BankToCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.KharjCheckToCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonToCostBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinRibbonGalleryBarItem()
        Me.SkinPaletteRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem()
        Me.UserDocSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.ShowInfoBox = New DevExpress.XtraBars.BarCheckItem()
        Me.InventoryOutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InventoryInBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.InventoryReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.InventoryStockListSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.ShortCutBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.PersonListSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.VisitScaduleBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.FHavalehBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.FResidBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.ChangeFontBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GridFontsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MapBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewPricingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.PricingReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.PricingReportGoodSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.GoodsQuotaBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AddCarBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.NewDistributionListBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DistributionReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.DashboardDesignBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GoodsCategoryBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.MainDashboardBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.AccountsTreeBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProject = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPartners = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTarazReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBrowseAccount = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnOpeningBalance = New DevExpress.XtraBars.BarButtonItem()
        Me.PrintInfoBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.WarehouseCountingListBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.WarehouseCountingSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.MovadianSettingBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.TaxInvoiceBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopSettingBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.LogsReportBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.EshopNotSendListBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopSentDataBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopInvoiceNoDownloadBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopInvoiceListBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopNewUsersListBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.eShopPersonListBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.SalesReportSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.eShopHelpBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.MovadianHelpBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.CloseFiscalYearBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.DefaultAccSettingBtn = New DevExpress.XtraBars.BarButtonItem()
        Me.OptionRB = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.FactorRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AnbarRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PersonRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BankRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CheckOutRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CheckInRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GhestInRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CostRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CashRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RooznameRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DocumentRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PersonDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BankDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ChequesDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CostDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GhestDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OtherDocRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DefitionRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PersonDefineRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CostDefineRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BankDefineRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GoodsDefineRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OtherDefinRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CarDefineRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ReportRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.GoodsReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.VisitorReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DocumentReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.InvoiceReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OtherReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.TaxReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PrintReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SettingRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GridFontBTN = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OtherRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.DistributionRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PricingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup16 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup17 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AccountRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.AccountPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ProjectRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.InventoryRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AnbarTransferRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.InventoryRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.WarehouseCountingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.MovadianRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.MovadianSettingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.MovadianInvoiceRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.eShopRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.eShopSettingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.eShopInvoiceRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.eShopUserRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.eShopReportRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.CommandBarGalleryDropDown1 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown2 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown3 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown4 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown5 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown6 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CommandBarGalleryDropDown7 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.ScaduleNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.AutoHideContainer1 = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.Infobox = New DevExpress.XtraEditors.MemoEdit()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.bgwFirstBackUp = New System.ComponentModel.BackgroundWorker()
        Me.bgwSecondBackUp = New System.ComponentModel.BackgroundWorker()
        Me.bgwEshopAutoSync = New System.ComponentModel.BackgroundWorker()
        CType(Me.FiscalYearRepoCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManagerDashboardBSV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ManagerDashboardBSV.SuspendLayout()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Infobox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.CurrrentUserLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TodayLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.TimeLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.MessageLBL)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.DemoVersionLbl)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.FiscalListCMB, True)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.CheckOutAlarmBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.CheckResiveAlaramBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem3)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.GhestAlarmBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.NewTaskBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BelroroBastanBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.ClearCacheBtn)
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.MainRibbon
        '
        'CurrrentUserLBL
        '
        Me.CurrrentUserLBL.Id = 4
        Me.CurrrentUserLBL.Name = "CurrrentUserLBL"
        '
        'TodayLBL
        '
        resources.ApplyResources(Me.TodayLBL, "TodayLBL")
        Me.TodayLBL.Id = 5
        Me.TodayLBL.Name = "TodayLBL"
        '
        'TimeLBL
        '
        resources.ApplyResources(Me.TimeLBL, "TimeLBL")
        Me.TimeLBL.Id = 6
        Me.TimeLBL.Name = "TimeLBL"
        '
        'MessageLBL
        '
        Me.MessageLBL.Id = 7
        Me.MessageLBL.Name = "MessageLBL"
        '
        'DemoVersionLbl
        '
        resources.ApplyResources(Me.DemoVersionLbl, "DemoVersionLbl")
        Me.DemoVersionLbl.Id = 8
        Me.DemoVersionLbl.Name = "DemoVersionLbl"
        Me.DemoVersionLbl.Width = 120
        '
        'FiscalListCMB
        '
        resources.ApplyResources(Me.FiscalListCMB, "FiscalListCMB")
        Me.FiscalListCMB.CaptionAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.FiscalListCMB.Edit = Me.FiscalYearRepoCMB
        Me.FiscalListCMB.Id = 180
        Me.FiscalListCMB.Name = "FiscalListCMB"
        '
        'FiscalYearRepoCMB
        '
        Me.FiscalYearRepoCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("FiscalYearRepoCMB.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.FiscalYearRepoCMB.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("FiscalYearRepoCMB.Columns"), resources.GetString("FiscalYearRepoCMB.Columns1"))})
        Me.FiscalYearRepoCMB.DisplayMember = "Title"
        Me.FiscalYearRepoCMB.KeyMember = "Id"
        Me.FiscalYearRepoCMB.Name = "FiscalYearRepoCMB"
        Me.FiscalYearRepoCMB.ShowFooter = False
        Me.FiscalYearRepoCMB.ShowHeader = False
        Me.FiscalYearRepoCMB.ValueMember = "Id"
        '
        'CheckOutAlarmBTN
        '
        Me.CheckOutAlarmBTN.Id = 132
        Me.CheckOutAlarmBTN.ItemAppearance.Normal.BackColor = CType(resources.GetObject("CheckOutAlarmBTN.ItemAppearance.Normal.BackColor"), System.Drawing.Color)
        Me.CheckOutAlarmBTN.ItemAppearance.Normal.ForeColor = CType(resources.GetObject("CheckOutAlarmBTN.ItemAppearance.Normal.ForeColor"), System.Drawing.Color)
        Me.CheckOutAlarmBTN.ItemAppearance.Normal.Options.UseBackColor = True
        Me.CheckOutAlarmBTN.ItemAppearance.Normal.Options.UseForeColor = True
        Me.CheckOutAlarmBTN.Name = "CheckOutAlarmBTN"
        Me.CheckOutAlarmBTN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarStaticItem2
        '
        resources.ApplyResources(Me.BarStaticItem2, "BarStaticItem2")
        Me.BarStaticItem2.Id = 136
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'CheckResiveAlaramBTN
        '
        Me.CheckResiveAlaramBTN.Id = 131
        Me.CheckResiveAlaramBTN.ItemAppearance.Normal.BackColor = CType(resources.GetObject("CheckResiveAlaramBTN.ItemAppearance.Normal.BackColor"), System.Drawing.Color)
        Me.CheckResiveAlaramBTN.ItemAppearance.Normal.ForeColor = CType(resources.GetObject("CheckResiveAlaramBTN.ItemAppearance.Normal.ForeColor"), System.Drawing.Color)
        Me.CheckResiveAlaramBTN.ItemAppearance.Normal.Options.UseBackColor = True
        Me.CheckResiveAlaramBTN.ItemAppearance.Normal.Options.UseForeColor = True
        Me.CheckResiveAlaramBTN.Name = "CheckResiveAlaramBTN"
        Me.CheckResiveAlaramBTN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Id = 137
        Me.BarStaticItem3.Name = "BarStaticItem3"
        '
        'GhestAlarmBTN
        '
        Me.GhestAlarmBTN.Id = 133
        Me.GhestAlarmBTN.ItemAppearance.Normal.BackColor = CType(resources.GetObject("GhestAlarmBTN.ItemAppearance.Normal.BackColor"), System.Drawing.Color)
        Me.GhestAlarmBTN.ItemAppearance.Normal.ForeColor = CType(resources.GetObject("GhestAlarmBTN.ItemAppearance.Normal.ForeColor"), System.Drawing.Color)
        Me.GhestAlarmBTN.ItemAppearance.Normal.Options.UseBackColor = True
        Me.GhestAlarmBTN.ItemAppearance.Normal.Options.UseForeColor = True
        Me.GhestAlarmBTN.Name = "GhestAlarmBTN"
        Me.GhestAlarmBTN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'NewTaskBTN
        '
        Me.NewTaskBTN.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.NewTaskBTN.Id = 138
        Me.NewTaskBTN.ImageOptions.Image = CType(resources.GetObject("NewTaskBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewTaskBTN.Name = "NewTaskBTN"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        resources.ApplyResources(Me.BarStaticItem1, "BarStaticItem1")
        Me.BarStaticItem1.Id = 126
        Me.BarStaticItem1.ItemInMenuAppearance.Normal.Font = CType(resources.GetObject("BarStaticItem1.ItemInMenuAppearance.Normal.Font"), System.Drawing.Font)
        Me.BarStaticItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'BelroroBastanBTN
        '
        Me.BelroroBastanBTN.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        resources.ApplyResources(Me.BelroroBastanBTN, "BelroroBastanBTN")
        Me.BelroroBastanBTN.Id = 145
        Me.BelroroBastanBTN.Name = "BelroroBastanBTN"
        '
        'ClearCacheBtn
        '
        Me.ClearCacheBtn.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ClearCacheBtn.Id = 183
        Me.ClearCacheBtn.ImageOptions.SvgImage = CType(resources.GetObject("ClearCacheBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ClearCacheBtn.Name = "ClearCacheBtn"
        resources.ApplyResources(Me.ClearCacheBtn, "ClearCacheBtn")
        '
        'MainRibbon
        '
        Me.MainRibbon.ApplicationButtonDropDownControl = Me.ManagerDashboardBSV
        Me.MainRibbon.ApplicationButtonImageOptions.Image = CType(resources.GetObject("MainRibbon.ApplicationButtonImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.MainRibbon, "MainRibbon")
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.BackUpBBI, Me.LogOutBBI, Me.ExitBBI, Me.CurrrentUserLBL, Me.TodayLBL, Me.TimeLBL, Me.MessageLBL, Me.DemoVersionLbl, Me.FForoshBBI, Me.FKharidBBI, Me.FMarjoBeBBI, Me.FMarjoAzBBI, Me.TransferWarehoseBBI, Me.AnbarListItem, Me.BarSubItem1, Me.AnbarSubItem, Me.BankSubItem, Me.AccountListBTN, Me.CashRemainBtn, Me.CashListSumItem, Me.CheckOutSubItem, Me.CheckInSubItem, Me.GhestSubItem, Me.CostSubItem, Me.DocSubItem, Me.RooznamehSubItem, Me.PersonAddBTN, Me.PersonGroupAddBTN, Me.ZoneAddBTN, Me.ActivityAddBTN, Me.CostAddBTN, Me.CostGroupBTN, Me.BankAddBTN, Me.GoodsAddBTN, Me.GoodsGroupAddBTN, Me.WarehouseAddBTN, Me.CostInvoiceAddBTN, Me.UpAccountAddBTN, Me.ContactAddBTN, Me.TaskAddBTN, Me.GoodsReportSubItem, Me.VisitorReportSubItem, Me.DocReportSubItem, Me.InvoiceReportSubItem, Me.OtherReportSubItem, Me.TaxReportSubItem, Me.TransferReportSubItem, Me.PrintReportSubItem, Me.PrintChequeSubItem, Me.AccessSettingBTN, Me.PassSettingBTN, Me.ProgramSettingBTN, Me.AppreanceSettingBTN, Me.GridColorSettingBTN, Me.PrintSettingBTN, Me.UserMenuSettingBTN, Me.LockInfoSettingBTN, Me.ActivationCodeSettingBTN, Me.AndroidSettingBTN, Me.TaskListBTN, Me.TelBookBTN, Me.BarcodePrintBTN, Me.PrinterBTN, Me.InvoiceViewBTN, Me.DocViewBTN, Me.DocLockBTN, Me.InvoiceViewNoBTN, Me.EditGoodBTN, Me.EditPersonBTN, Me.PrinterSubItem, Me.AboutBTN, Me.HelpBTN, Me.MaximumWindowsBTN, Me.CloseWindowsBTN, Me.WebSiteBTN, Me.MSG, Me.CashToBankBTN, Me.PersonToBankDocBTN, Me.BankToCostDocBTN, Me.BankToCashDocBTN, Me.OtherDocBTN, Me.GhestDocBTN, Me.UserDocBTN, Me.MergDocBTN, Me.CashToPersonBTN, Me.PersonToCashBTN, Me.PayChequsBTN, Me.ReceiveChequsBTN, Me.PersonToBankBTN, Me.BankToPersonBTN, Me.PersonToPersonBTN, Me.ReceiveChequesToPersonBtn, Me.PersonGroupVoucher, Me.ReceiveChequesBTN, Me.KharjCheckBTN, Me.PayChequesBTN, Me.CashToCostBTN, Me.PayChequeToCostBTN, Me.BankToCostBTN, Me.KharjCheckToCostBTN, Me.PersonToCostBTN, Me.SkinRibbonGalleryBarItem1, Me.SkinPaletteRibbonGalleryBarItem1, Me.UserDocSubItem, Me.ShowInfoBox, Me.InventoryOutBTN, Me.InventoryInBTN, Me.InventoryReportSubItem, Me.InventoryStockListSubItem, Me.ShortCutBTN, Me.BarButtonItem1, Me.PersonListSubItem, Me.BarStaticItem1, Me.BarHeaderItem1, Me.VisitScaduleBTN, Me.FHavalehBBI, Me.FResidBBI, Me.CheckResiveAlaramBTN, Me.CheckOutAlarmBTN, Me.GhestAlarmBTN, Me.BarStaticItem2, Me.BarStaticItem3, Me.NewTaskBTN, Me.ChangeFontBTN, Me.GridFontsBTN, Me.MapBTN, Me.NewPricingBTN, Me.PricingReportSubItem, Me.BelroroBastanBTN, Me.PricingReportGoodSubItem, Me.GoodsQuotaBTN, Me.AddCarBTN, Me.NewDistributionListBTN, Me.DistributionReportSubItem, Me.DashboardDesignBTN, Me.GoodsCategoryBTN, Me.MainDashboardBTN, Me.AccountsTreeBTN, Me.btnProject, Me.btnPartners, Me.btnTarazReport, Me.btnBrowseAccount, Me.BtnOpeningBalance, Me.PrintInfoBTN, Me.BarButtonItem2, Me.WarehouseCountingListBTN, Me.WarehouseCountingSubItem, Me.MovadianSettingBtn, Me.TaxInvoiceBtn, Me.eShopSettingBtn, Me.LogsReportBtn, Me.EshopNotSendListBtn, Me.eShopSentDataBtn, Me.eShopInvoiceNoDownloadBtn, Me.eShopInvoiceListBtn, Me.eShopNewUsersListBtn, Me.eShopPersonListBtn, Me.SalesReportSubItem, Me.eShopHelpBtn, Me.MovadianHelpBtn, Me.BarSubItem2, Me.BarLinkContainerItem1, Me.FiscalListCMB, Me.BarEditItem1, Me.CloseFiscalYearBtn, Me.ClearCacheBtn, Me.DefaultAccSettingBtn})
        Me.MainRibbon.MaxItemId = 185
        Me.MainRibbon.MdiMergeStyle = DevExpress.XtraBars.Ribbon.RibbonMdiMergeStyle.OnlyWhenMaximized
        Me.MainRibbon.Name = "MainRibbon"
        Me.MainRibbon.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.OptionRB, Me.DocumentRP, Me.DefitionRP, Me.ReportRP, Me.SettingRP, Me.OtherRP, Me.AccountRP, Me.InventoryRP, Me.MovadianRP, Me.eShopRP})
        Me.MainRibbon.QuickToolbarItemLinks.Add(Me.ExitBBI)
        Me.MainRibbon.QuickToolbarItemLinks.Add(Me.LogOutBBI)
        Me.MainRibbon.QuickToolbarItemLinks.Add(Me.BackUpBBI)
        Me.MainRibbon.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.FiscalYearRepoCMB, Me.RepositoryItemComboBox1})
        Me.MainRibbon.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
        Me.MainRibbon.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainRibbon.StatusBar = Me.RibbonStatusBar1
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'ManagerDashboardBSV
        '
        Me.ManagerDashboardBSV.Controls.Add(Me.CostBackStageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.BankCashBackStageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.SaleBackStageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.ChecksBackStageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.BenefitBackStageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.VisitorBackstageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.GoodsBackstageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.PersonBackstageVC)
        Me.ManagerDashboardBSV.Controls.Add(Me.SateCityZoneBackstageVC)
        Me.ManagerDashboardBSV.Items.Add(Me.CostBST)
        Me.ManagerDashboardBSV.Items.Add(Me.BankAndCashBST)
        Me.ManagerDashboardBSV.Items.Add(Me.SalesBST)
        Me.ManagerDashboardBSV.Items.Add(Me.ChecksBST)
        Me.ManagerDashboardBSV.Items.Add(Me.BenefitBST)
        Me.ManagerDashboardBSV.Items.Add(Me.VisitorBST)
        Me.ManagerDashboardBSV.Items.Add(Me.GoodsBST)
        Me.ManagerDashboardBSV.Items.Add(Me.PersonBST)
        Me.ManagerDashboardBSV.Items.Add(Me.StateCityZoneBST)
        resources.ApplyResources(Me.ManagerDashboardBSV, "ManagerDashboardBSV")
        Me.ManagerDashboardBSV.Name = "ManagerDashboardBSV"
        Me.ManagerDashboardBSV.OwnerControl = Me.MainRibbon
        Me.ManagerDashboardBSV.SelectedTab = Me.CostBST
        Me.ManagerDashboardBSV.SelectedTabIndex = 0
        '
        'CostBackStageVC
        '
        resources.ApplyResources(Me.CostBackStageVC, "CostBackStageVC")
        Me.CostBackStageVC.Name = "CostBackStageVC"
        '
        'BankCashBackStageVC
        '
        resources.ApplyResources(Me.BankCashBackStageVC, "BankCashBackStageVC")
        Me.BankCashBackStageVC.Name = "BankCashBackStageVC"
        '
        'SaleBackStageVC
        '
        resources.ApplyResources(Me.SaleBackStageVC, "SaleBackStageVC")
        Me.SaleBackStageVC.Name = "SaleBackStageVC"
        '
        'ChecksBackStageVC
        '
        resources.ApplyResources(Me.ChecksBackStageVC, "ChecksBackStageVC")
        Me.ChecksBackStageVC.Name = "ChecksBackStageVC"
        '
        'BenefitBackStageVC
        '
        resources.ApplyResources(Me.BenefitBackStageVC, "BenefitBackStageVC")
        Me.BenefitBackStageVC.Name = "BenefitBackStageVC"
        '
        'VisitorBackstageVC
        '
        resources.ApplyResources(Me.VisitorBackstageVC, "VisitorBackstageVC")
        Me.VisitorBackstageVC.Name = "VisitorBackstageVC"
        '
        'GoodsBackstageVC
        '
        resources.ApplyResources(Me.GoodsBackstageVC, "GoodsBackstageVC")
        Me.GoodsBackstageVC.Name = "GoodsBackstageVC"
        '
        'PersonBackstageVC
        '
        resources.ApplyResources(Me.PersonBackstageVC, "PersonBackstageVC")
        Me.PersonBackstageVC.Name = "PersonBackstageVC"
        '
        'SateCityZoneBackstageVC
        '
        resources.ApplyResources(Me.SateCityZoneBackstageVC, "SateCityZoneBackstageVC")
        Me.SateCityZoneBackstageVC.Name = "SateCityZoneBackstageVC"
        '
        'CostBST
        '
        resources.ApplyResources(Me.CostBST, "CostBST")
        Me.CostBST.ContentControl = Me.CostBackStageVC
        Me.CostBST.Name = "CostBST"
        Me.CostBST.Selected = True
        '
        'BankAndCashBST
        '
        resources.ApplyResources(Me.BankAndCashBST, "BankAndCashBST")
        Me.BankAndCashBST.ContentControl = Me.BankCashBackStageVC
        Me.BankAndCashBST.Name = "BankAndCashBST"
        '
        'SalesBST
        '
        resources.ApplyResources(Me.SalesBST, "SalesBST")
        Me.SalesBST.ContentControl = Me.SaleBackStageVC
        Me.SalesBST.Name = "SalesBST"
        '
        'ChecksBST
        '
        resources.ApplyResources(Me.ChecksBST, "ChecksBST")
        Me.ChecksBST.ContentControl = Me.ChecksBackStageVC
        Me.ChecksBST.Name = "ChecksBST"
        '
        'BenefitBST
        '
        resources.ApplyResources(Me.BenefitBST, "BenefitBST")
        Me.BenefitBST.ContentControl = Me.BenefitBackStageVC
        Me.BenefitBST.Name = "BenefitBST"
        '
        'VisitorBST
        '
        resources.ApplyResources(Me.VisitorBST, "VisitorBST")
        Me.VisitorBST.ContentControl = Me.VisitorBackstageVC
        Me.VisitorBST.Name = "VisitorBST"
        '
        'GoodsBST
        '
        resources.ApplyResources(Me.GoodsBST, "GoodsBST")
        Me.GoodsBST.ContentControl = Me.GoodsBackstageVC
        Me.GoodsBST.Name = "GoodsBST"
        '
        'PersonBST
        '
        resources.ApplyResources(Me.PersonBST, "PersonBST")
        Me.PersonBST.ContentControl = Me.PersonBackstageVC
        Me.PersonBST.Name = "PersonBST"
        '
        'StateCityZoneBST
        '
        resources.ApplyResources(Me.StateCityZoneBST, "StateCityZoneBST")
        Me.StateCityZoneBST.ContentControl = Me.SateCityZoneBackstageVC
        Me.StateCityZoneBST.Name = "StateCityZoneBST"
        '
        'BackUpBBI
        '
        resources.ApplyResources(Me.BackUpBBI, "BackUpBBI")
        Me.BackUpBBI.Id = 1
        Me.BackUpBBI.ImageOptions.SvgImage = CType(resources.GetObject("BackUpBBI.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BackUpBBI.Name = "BackUpBBI"
        '
        'LogOutBBI
        '
        resources.ApplyResources(Me.LogOutBBI, "LogOutBBI")
        Me.LogOutBBI.Id = 2
        Me.LogOutBBI.ImageOptions.SvgImage = CType(resources.GetObject("LogOutBBI.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LogOutBBI.Name = "LogOutBBI"
        '
        'ExitBBI
        '
        resources.ApplyResources(Me.ExitBBI, "ExitBBI")
        Me.ExitBBI.Id = 3
        Me.ExitBBI.ImageOptions.SvgImage = CType(resources.GetObject("ExitBBI.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ExitBBI.Name = "ExitBBI"
        '
        'FForoshBBI
        '
        resources.ApplyResources(Me.FForoshBBI, "FForoshBBI")
        Me.FForoshBBI.Id = 9
        Me.FForoshBBI.ImageOptions.Image = CType(resources.GetObject("FForoshBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FForoshBBI.ImageOptions.LargeImage = CType(resources.GetObject("FForoshBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FForoshBBI.Name = "FForoshBBI"
        Me.FForoshBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'FKharidBBI
        '
        resources.ApplyResources(Me.FKharidBBI, "FKharidBBI")
        Me.FKharidBBI.Id = 10
        Me.FKharidBBI.ImageOptions.Image = CType(resources.GetObject("FKharidBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FKharidBBI.ImageOptions.LargeImage = CType(resources.GetObject("FKharidBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FKharidBBI.Name = "FKharidBBI"
        Me.FKharidBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'FMarjoBeBBI
        '
        resources.ApplyResources(Me.FMarjoBeBBI, "FMarjoBeBBI")
        Me.FMarjoBeBBI.Id = 11
        Me.FMarjoBeBBI.ImageOptions.Image = CType(resources.GetObject("FMarjoBeBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FMarjoBeBBI.ImageOptions.LargeImage = CType(resources.GetObject("FMarjoBeBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FMarjoBeBBI.Name = "FMarjoBeBBI"
        Me.FMarjoBeBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'FMarjoAzBBI
        '
        resources.ApplyResources(Me.FMarjoAzBBI, "FMarjoAzBBI")
        Me.FMarjoAzBBI.Id = 12
        Me.FMarjoAzBBI.ImageOptions.Image = CType(resources.GetObject("FMarjoAzBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FMarjoAzBBI.ImageOptions.LargeImage = CType(resources.GetObject("FMarjoAzBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FMarjoAzBBI.Name = "FMarjoAzBBI"
        Me.FMarjoAzBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'TransferWarehoseBBI
        '
        resources.ApplyResources(Me.TransferWarehoseBBI, "TransferWarehoseBBI")
        Me.TransferWarehoseBBI.Enabled = False
        Me.TransferWarehoseBBI.Id = 13
        Me.TransferWarehoseBBI.ImageOptions.Image = CType(resources.GetObject("TransferWarehoseBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.TransferWarehoseBBI.ImageOptions.LargeImage = CType(resources.GetObject("TransferWarehoseBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TransferWarehoseBBI.Name = "TransferWarehoseBBI"
        Me.TransferWarehoseBBI.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'AnbarListItem
        '
        resources.ApplyResources(Me.AnbarListItem, "AnbarListItem")
        Me.AnbarListItem.Id = 14
        Me.AnbarListItem.ImageOptions.Image = CType(resources.GetObject("AnbarListItem.ImageOptions.Image"), System.Drawing.Image)
        Me.AnbarListItem.ImageOptions.LargeImage = CType(resources.GetObject("AnbarListItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AnbarListItem.Name = "AnbarListItem"
        '
        'BarSubItem1
        '
        resources.ApplyResources(Me.BarSubItem1, "BarSubItem1")
        Me.BarSubItem1.Id = 16
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'AnbarSubItem
        '
        resources.ApplyResources(Me.AnbarSubItem, "AnbarSubItem")
        Me.AnbarSubItem.Id = 17
        Me.AnbarSubItem.ImageOptions.Image = CType(resources.GetObject("AnbarSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.AnbarSubItem.ImageOptions.LargeImage = CType(resources.GetObject("AnbarSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AnbarSubItem.Name = "AnbarSubItem"
        '
        'BankSubItem
        '
        resources.ApplyResources(Me.BankSubItem, "BankSubItem")
        Me.BankSubItem.Id = 19
        Me.BankSubItem.ImageOptions.LargeImage = My.Resources.Resources.bank12
        Me.BankSubItem.Name = "BankSubItem"
        '
        'AccountListBTN
        '
        resources.ApplyResources(Me.AccountListBTN, "AccountListBTN")
        Me.AccountListBTN.Id = 21
        Me.AccountListBTN.ImageOptions.Image = CType(resources.GetObject("AccountListBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AccountListBTN.ImageOptions.LargeImage = CType(resources.GetObject("AccountListBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AccountListBTN.Name = "AccountListBTN"
        '
        'CashRemainBtn
        '
        resources.ApplyResources(Me.CashRemainBtn, "CashRemainBtn")
        Me.CashRemainBtn.Id = 22
        Me.CashRemainBtn.ImageOptions.Image = CType(resources.GetObject("CashRemainBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CashRemainBtn.ImageOptions.LargeImage = CType(resources.GetObject("CashRemainBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CashRemainBtn.Name = "CashRemainBtn"
        '
        'CashListSumItem
        '
        resources.ApplyResources(Me.CashListSumItem, "CashListSumItem")
        Me.CashListSumItem.Id = 24
        Me.CashListSumItem.ImageOptions.Image = CType(resources.GetObject("CashListSumItem.ImageOptions.Image"), System.Drawing.Image)
        Me.CashListSumItem.ImageOptions.LargeImage = CType(resources.GetObject("CashListSumItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CashListSumItem.Name = "CashListSumItem"
        '
        'CheckOutSubItem
        '
        resources.ApplyResources(Me.CheckOutSubItem, "CheckOutSubItem")
        Me.CheckOutSubItem.Id = 26
        Me.CheckOutSubItem.Name = "CheckOutSubItem"
        '
        'CheckInSubItem
        '
        resources.ApplyResources(Me.CheckInSubItem, "CheckInSubItem")
        Me.CheckInSubItem.Id = 28
        Me.CheckInSubItem.Name = "CheckInSubItem"
        '
        'GhestSubItem
        '
        resources.ApplyResources(Me.GhestSubItem, "GhestSubItem")
        Me.GhestSubItem.Id = 29
        Me.GhestSubItem.Name = "GhestSubItem"
        '
        'CostSubItem
        '
        resources.ApplyResources(Me.CostSubItem, "CostSubItem")
        Me.CostSubItem.Id = 30
        Me.CostSubItem.Name = "CostSubItem"
        '
        'DocSubItem
        '
        resources.ApplyResources(Me.DocSubItem, "DocSubItem")
        Me.DocSubItem.Id = 31
        Me.DocSubItem.ImageOptions.Image = CType(resources.GetObject("DocSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.DocSubItem.ImageOptions.LargeImage = CType(resources.GetObject("DocSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DocSubItem.Name = "DocSubItem"
        '
        'RooznamehSubItem
        '
        resources.ApplyResources(Me.RooznamehSubItem, "RooznamehSubItem")
        Me.RooznamehSubItem.Id = 32
        Me.RooznamehSubItem.ImageOptions.Image = CType(resources.GetObject("RooznamehSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.RooznamehSubItem.ImageOptions.LargeImage = CType(resources.GetObject("RooznamehSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RooznamehSubItem.Name = "RooznamehSubItem"
        '
        'PersonAddBTN
        '
        resources.ApplyResources(Me.PersonAddBTN, "PersonAddBTN")
        Me.PersonAddBTN.Id = 33
        Me.PersonAddBTN.ImageOptions.Image = CType(resources.GetObject("PersonAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PersonAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("PersonAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PersonAddBTN.Name = "PersonAddBTN"
        '
        'PersonGroupAddBTN
        '
        resources.ApplyResources(Me.PersonGroupAddBTN, "PersonGroupAddBTN")
        Me.PersonGroupAddBTN.Id = 34
        Me.PersonGroupAddBTN.ImageOptions.Image = CType(resources.GetObject("PersonGroupAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PersonGroupAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("PersonGroupAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PersonGroupAddBTN.Name = "PersonGroupAddBTN"
        '
        'ZoneAddBTN
        '
        resources.ApplyResources(Me.ZoneAddBTN, "ZoneAddBTN")
        Me.ZoneAddBTN.Id = 35
        Me.ZoneAddBTN.ImageOptions.Image = CType(resources.GetObject("ZoneAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ZoneAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("ZoneAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ZoneAddBTN.Name = "ZoneAddBTN"
        '
        'ActivityAddBTN
        '
        resources.ApplyResources(Me.ActivityAddBTN, "ActivityAddBTN")
        Me.ActivityAddBTN.Id = 36
        Me.ActivityAddBTN.ImageOptions.Image = CType(resources.GetObject("ActivityAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ActivityAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("ActivityAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ActivityAddBTN.Name = "ActivityAddBTN"
        '
        'CostAddBTN
        '
        resources.ApplyResources(Me.CostAddBTN, "CostAddBTN")
        Me.CostAddBTN.Id = 37
        Me.CostAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("CostAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CostAddBTN.Name = "CostAddBTN"
        '
        'CostGroupBTN
        '
        resources.ApplyResources(Me.CostGroupBTN, "CostGroupBTN")
        Me.CostGroupBTN.Id = 38
        Me.CostGroupBTN.Name = "CostGroupBTN"
        '
        'BankAddBTN
        '
        resources.ApplyResources(Me.BankAddBTN, "BankAddBTN")
        Me.BankAddBTN.Id = 39
        Me.BankAddBTN.ImageOptions.LargeImage = My.Resources.Resources.bank_512
        Me.BankAddBTN.Name = "BankAddBTN"
        '
        'GoodsAddBTN
        '
        resources.ApplyResources(Me.GoodsAddBTN, "GoodsAddBTN")
        Me.GoodsAddBTN.Id = 40
        Me.GoodsAddBTN.ImageOptions.Image = CType(resources.GetObject("GoodsAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodsAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("GoodsAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodsAddBTN.Name = "GoodsAddBTN"
        '
        'GoodsGroupAddBTN
        '
        resources.ApplyResources(Me.GoodsGroupAddBTN, "GoodsGroupAddBTN")
        Me.GoodsGroupAddBTN.Id = 41
        Me.GoodsGroupAddBTN.ImageOptions.Image = CType(resources.GetObject("GoodsGroupAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodsGroupAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("GoodsGroupAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodsGroupAddBTN.Name = "GoodsGroupAddBTN"
        '
        'WarehouseAddBTN
        '
        resources.ApplyResources(Me.WarehouseAddBTN, "WarehouseAddBTN")
        Me.WarehouseAddBTN.Enabled = False
        Me.WarehouseAddBTN.Id = 42
        Me.WarehouseAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("WarehouseAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.WarehouseAddBTN.Name = "WarehouseAddBTN"
        '
        'CostInvoiceAddBTN
        '
        resources.ApplyResources(Me.CostInvoiceAddBTN, "CostInvoiceAddBTN")
        Me.CostInvoiceAddBTN.Id = 43
        Me.CostInvoiceAddBTN.Name = "CostInvoiceAddBTN"
        '
        'UpAccountAddBTN
        '
        resources.ApplyResources(Me.UpAccountAddBTN, "UpAccountAddBTN")
        Me.UpAccountAddBTN.Id = 44
        Me.UpAccountAddBTN.Name = "UpAccountAddBTN"
        '
        'ContactAddBTN
        '
        resources.ApplyResources(Me.ContactAddBTN, "ContactAddBTN")
        Me.ContactAddBTN.Id = 45
        Me.ContactAddBTN.ImageOptions.Image = CType(resources.GetObject("ContactAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ContactAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("ContactAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ContactAddBTN.Name = "ContactAddBTN"
        '
        'TaskAddBTN
        '
        resources.ApplyResources(Me.TaskAddBTN, "TaskAddBTN")
        Me.TaskAddBTN.Id = 46
        Me.TaskAddBTN.ImageOptions.Image = CType(resources.GetObject("TaskAddBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.TaskAddBTN.ImageOptions.LargeImage = CType(resources.GetObject("TaskAddBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TaskAddBTN.Name = "TaskAddBTN"
        '
        'GoodsReportSubItem
        '
        resources.ApplyResources(Me.GoodsReportSubItem, "GoodsReportSubItem")
        Me.GoodsReportSubItem.Id = 48
        Me.GoodsReportSubItem.ImageOptions.Image = CType(resources.GetObject("GoodsReportSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodsReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("GoodsReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodsReportSubItem.Name = "GoodsReportSubItem"
        '
        'VisitorReportSubItem
        '
        resources.ApplyResources(Me.VisitorReportSubItem, "VisitorReportSubItem")
        Me.VisitorReportSubItem.Id = 49
        Me.VisitorReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("VisitorReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.VisitorReportSubItem.Name = "VisitorReportSubItem"
        '
        'DocReportSubItem
        '
        resources.ApplyResources(Me.DocReportSubItem, "DocReportSubItem")
        Me.DocReportSubItem.Id = 50
        Me.DocReportSubItem.ImageOptions.Image = CType(resources.GetObject("DocReportSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.DocReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("DocReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DocReportSubItem.Name = "DocReportSubItem"
        '
        'InvoiceReportSubItem
        '
        resources.ApplyResources(Me.InvoiceReportSubItem, "InvoiceReportSubItem")
        Me.InvoiceReportSubItem.Id = 51
        Me.InvoiceReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("InvoiceReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InvoiceReportSubItem.Name = "InvoiceReportSubItem"
        '
        'OtherReportSubItem
        '
        resources.ApplyResources(Me.OtherReportSubItem, "OtherReportSubItem")
        Me.OtherReportSubItem.Id = 52
        Me.OtherReportSubItem.ImageOptions.Image = CType(resources.GetObject("OtherReportSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.OtherReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("OtherReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.OtherReportSubItem.Name = "OtherReportSubItem"
        '
        'TaxReportSubItem
        '
        resources.ApplyResources(Me.TaxReportSubItem, "TaxReportSubItem")
        Me.TaxReportSubItem.Id = 53
        Me.TaxReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("TaxReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TaxReportSubItem.Name = "TaxReportSubItem"
        '
        'TransferReportSubItem
        '
        resources.ApplyResources(Me.TransferReportSubItem, "TransferReportSubItem")
        Me.TransferReportSubItem.Id = 54
        Me.TransferReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("TransferReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TransferReportSubItem.Name = "TransferReportSubItem"
        '
        'PrintReportSubItem
        '
        resources.ApplyResources(Me.PrintReportSubItem, "PrintReportSubItem")
        Me.PrintReportSubItem.Id = 55
        Me.PrintReportSubItem.ImageOptions.Image = CType(resources.GetObject("PrintReportSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("PrintReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintReportSubItem.Name = "PrintReportSubItem"
        '
        'PrintChequeSubItem
        '
        resources.ApplyResources(Me.PrintChequeSubItem, "PrintChequeSubItem")
        Me.PrintChequeSubItem.Id = 56
        Me.PrintChequeSubItem.ImageOptions.LargeImage = CType(resources.GetObject("PrintChequeSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintChequeSubItem.Name = "PrintChequeSubItem"
        '
        'AccessSettingBTN
        '
        resources.ApplyResources(Me.AccessSettingBTN, "AccessSettingBTN")
        Me.AccessSettingBTN.Id = 57
        Me.AccessSettingBTN.ImageOptions.Image = CType(resources.GetObject("AccessSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AccessSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("AccessSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AccessSettingBTN.Name = "AccessSettingBTN"
        '
        'PassSettingBTN
        '
        resources.ApplyResources(Me.PassSettingBTN, "PassSettingBTN")
        Me.PassSettingBTN.Id = 58
        Me.PassSettingBTN.ImageOptions.Image = CType(resources.GetObject("PassSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PassSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("PassSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PassSettingBTN.Name = "PassSettingBTN"
        '
        'ProgramSettingBTN
        '
        resources.ApplyResources(Me.ProgramSettingBTN, "ProgramSettingBTN")
        Me.ProgramSettingBTN.Id = 62
        Me.ProgramSettingBTN.ImageOptions.Image = CType(resources.GetObject("ProgramSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ProgramSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("ProgramSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ProgramSettingBTN.Name = "ProgramSettingBTN"
        '
        'AppreanceSettingBTN
        '
        resources.ApplyResources(Me.AppreanceSettingBTN, "AppreanceSettingBTN")
        Me.AppreanceSettingBTN.Id = 63
        Me.AppreanceSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("AppreanceSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AppreanceSettingBTN.Name = "AppreanceSettingBTN"
        Me.AppreanceSettingBTN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'GridColorSettingBTN
        '
        resources.ApplyResources(Me.GridColorSettingBTN, "GridColorSettingBTN")
        Me.GridColorSettingBTN.Id = 64
        Me.GridColorSettingBTN.Name = "GridColorSettingBTN"
        '
        'PrintSettingBTN
        '
        resources.ApplyResources(Me.PrintSettingBTN, "PrintSettingBTN")
        Me.PrintSettingBTN.Id = 65
        Me.PrintSettingBTN.ImageOptions.Image = CType(resources.GetObject("PrintSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("PrintSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintSettingBTN.Name = "PrintSettingBTN"
        '
        'UserMenuSettingBTN
        '
        resources.ApplyResources(Me.UserMenuSettingBTN, "UserMenuSettingBTN")
        Me.UserMenuSettingBTN.Id = 66
        Me.UserMenuSettingBTN.Name = "UserMenuSettingBTN"
        Me.UserMenuSettingBTN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'LockInfoSettingBTN
        '
        resources.ApplyResources(Me.LockInfoSettingBTN, "LockInfoSettingBTN")
        Me.LockInfoSettingBTN.Id = 68
        Me.LockInfoSettingBTN.ImageOptions.Image = CType(resources.GetObject("LockInfoSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.LockInfoSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("LockInfoSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LockInfoSettingBTN.Name = "LockInfoSettingBTN"
        '
        'ActivationCodeSettingBTN
        '
        resources.ApplyResources(Me.ActivationCodeSettingBTN, "ActivationCodeSettingBTN")
        Me.ActivationCodeSettingBTN.Id = 69
        Me.ActivationCodeSettingBTN.ImageOptions.Image = CType(resources.GetObject("ActivationCodeSettingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ActivationCodeSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("ActivationCodeSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ActivationCodeSettingBTN.Name = "ActivationCodeSettingBTN"
        '
        'AndroidSettingBTN
        '
        resources.ApplyResources(Me.AndroidSettingBTN, "AndroidSettingBTN")
        Me.AndroidSettingBTN.Id = 70
        Me.AndroidSettingBTN.ImageOptions.LargeImage = CType(resources.GetObject("AndroidSettingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AndroidSettingBTN.Name = "AndroidSettingBTN"
        '
        'TaskListBTN
        '
        resources.ApplyResources(Me.TaskListBTN, "TaskListBTN")
        Me.TaskListBTN.Id = 71
        Me.TaskListBTN.ImageOptions.Image = CType(resources.GetObject("TaskListBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.TaskListBTN.ImageOptions.LargeImage = CType(resources.GetObject("TaskListBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TaskListBTN.Name = "TaskListBTN"
        '
        'TelBookBTN
        '
        resources.ApplyResources(Me.TelBookBTN, "TelBookBTN")
        Me.TelBookBTN.Id = 72
        Me.TelBookBTN.ImageOptions.Image = CType(resources.GetObject("TelBookBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.TelBookBTN.ImageOptions.LargeImage = CType(resources.GetObject("TelBookBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TelBookBTN.Name = "TelBookBTN"
        '
        'BarcodePrintBTN
        '
        resources.ApplyResources(Me.BarcodePrintBTN, "BarcodePrintBTN")
        Me.BarcodePrintBTN.Id = 73
        Me.BarcodePrintBTN.ImageOptions.Image = CType(resources.GetObject("BarcodePrintBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.BarcodePrintBTN.ImageOptions.LargeImage = CType(resources.GetObject("BarcodePrintBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarcodePrintBTN.Name = "BarcodePrintBTN"
        '
        'PrinterBTN
        '
        resources.ApplyResources(Me.PrinterBTN, "PrinterBTN")
        Me.PrinterBTN.Id = 74
        Me.PrinterBTN.ImageOptions.Image = CType(resources.GetObject("PrinterBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrinterBTN.ImageOptions.LargeImage = CType(resources.GetObject("PrinterBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrinterBTN.Name = "PrinterBTN"
        '
        'InvoiceViewBTN
        '
        resources.ApplyResources(Me.InvoiceViewBTN, "InvoiceViewBTN")
        Me.InvoiceViewBTN.Id = 75
        Me.InvoiceViewBTN.Name = "InvoiceViewBTN"
        '
        'DocViewBTN
        '
        resources.ApplyResources(Me.DocViewBTN, "DocViewBTN")
        Me.DocViewBTN.Id = 76
        Me.DocViewBTN.Name = "DocViewBTN"
        '
        'DocLockBTN
        '
        resources.ApplyResources(Me.DocLockBTN, "DocLockBTN")
        Me.DocLockBTN.Id = 77
        Me.DocLockBTN.Name = "DocLockBTN"
        '
        'InvoiceViewNoBTN
        '
        resources.ApplyResources(Me.InvoiceViewNoBTN, "InvoiceViewNoBTN")
        Me.InvoiceViewNoBTN.Id = 78
        Me.InvoiceViewNoBTN.Name = "InvoiceViewNoBTN"
        '
        'EditGoodBTN
        '
        resources.ApplyResources(Me.EditGoodBTN, "EditGoodBTN")
        Me.EditGoodBTN.Id = 79
        Me.EditGoodBTN.Name = "EditGoodBTN"
        '
        'EditPersonBTN
        '
        resources.ApplyResources(Me.EditPersonBTN, "EditPersonBTN")
        Me.EditPersonBTN.Id = 80
        Me.EditPersonBTN.Name = "EditPersonBTN"
        '
        'PrinterSubItem
        '
        resources.ApplyResources(Me.PrinterSubItem, "PrinterSubItem")
        Me.PrinterSubItem.Id = 82
        Me.PrinterSubItem.ImageOptions.Image = CType(resources.GetObject("PrinterSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.PrinterSubItem.ImageOptions.LargeImage = CType(resources.GetObject("PrinterSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrinterSubItem.Name = "PrinterSubItem"
        Me.PrinterSubItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'AboutBTN
        '
        resources.ApplyResources(Me.AboutBTN, "AboutBTN")
        Me.AboutBTN.Id = 83
        Me.AboutBTN.ImageOptions.Image = CType(resources.GetObject("AboutBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AboutBTN.ImageOptions.LargeImage = CType(resources.GetObject("AboutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AboutBTN.Name = "AboutBTN"
        '
        'HelpBTN
        '
        resources.ApplyResources(Me.HelpBTN, "HelpBTN")
        Me.HelpBTN.Id = 84
        Me.HelpBTN.ImageOptions.Image = CType(resources.GetObject("HelpBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.HelpBTN.ImageOptions.LargeImage = CType(resources.GetObject("HelpBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.HelpBTN.Name = "HelpBTN"
        '
        'MaximumWindowsBTN
        '
        resources.ApplyResources(Me.MaximumWindowsBTN, "MaximumWindowsBTN")
        Me.MaximumWindowsBTN.Id = 85
        Me.MaximumWindowsBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Space), System.Windows.Forms.Keys))
        Me.MaximumWindowsBTN.Name = "MaximumWindowsBTN"
        '
        'CloseWindowsBTN
        '
        resources.ApplyResources(Me.CloseWindowsBTN, "CloseWindowsBTN")
        Me.CloseWindowsBTN.Id = 86
        Me.CloseWindowsBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys))
        Me.CloseWindowsBTN.Name = "CloseWindowsBTN"
        '
        'WebSiteBTN
        '
        resources.ApplyResources(Me.WebSiteBTN, "WebSiteBTN")
        Me.WebSiteBTN.Id = 87
        Me.WebSiteBTN.ImageOptions.Image = CType(resources.GetObject("WebSiteBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.WebSiteBTN.ImageOptions.LargeImage = CType(resources.GetObject("WebSiteBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.WebSiteBTN.Name = "WebSiteBTN"
        '
        'MSG
        '
        resources.ApplyResources(Me.MSG, "MSG")
        Me.MSG.Id = 88
        Me.MSG.ImageOptions.Image = CType(resources.GetObject("MSG.ImageOptions.Image"), System.Drawing.Image)
        Me.MSG.ImageOptions.LargeImage = CType(resources.GetObject("MSG.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MSG.Name = "MSG"
        '
        'CashToBankBTN
        '
        resources.ApplyResources(Me.CashToBankBTN, "CashToBankBTN")
        Me.CashToBankBTN.Id = 89
        Me.CashToBankBTN.Name = "CashToBankBTN"
        '
        'PersonToBankDocBTN
        '
        resources.ApplyResources(Me.PersonToBankDocBTN, "PersonToBankDocBTN")
        Me.PersonToBankDocBTN.Id = 90
        Me.PersonToBankDocBTN.Name = "PersonToBankDocBTN"
        '
        'BankToCostDocBTN
        '
        resources.ApplyResources(Me.BankToCostDocBTN, "BankToCostDocBTN")
        Me.BankToCostDocBTN.Id = 91
        Me.BankToCostDocBTN.Name = "BankToCostDocBTN"
        '
        'BankToCashDocBTN
        '
        resources.ApplyResources(Me.BankToCashDocBTN, "BankToCashDocBTN")
        Me.BankToCashDocBTN.Id = 92
        Me.BankToCashDocBTN.Name = "BankToCashDocBTN"
        '
        'OtherDocBTN
        '
        resources.ApplyResources(Me.OtherDocBTN, "OtherDocBTN")
        Me.OtherDocBTN.Id = 93
        Me.OtherDocBTN.ImageOptions.Image = CType(resources.GetObject("OtherDocBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.OtherDocBTN.ImageOptions.LargeImage = CType(resources.GetObject("OtherDocBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.OtherDocBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
        Me.OtherDocBTN.Name = "OtherDocBTN"
        '
        'GhestDocBTN
        '
        resources.ApplyResources(Me.GhestDocBTN, "GhestDocBTN")
        Me.GhestDocBTN.Id = 94
        Me.GhestDocBTN.ImageOptions.LargeImage = CType(resources.GetObject("GhestDocBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GhestDocBTN.Name = "GhestDocBTN"
        '
        'UserDocBTN
        '
        resources.ApplyResources(Me.UserDocBTN, "UserDocBTN")
        Me.UserDocBTN.Id = 95
        Me.UserDocBTN.Name = "UserDocBTN"
        '
        'MergDocBTN
        '
        resources.ApplyResources(Me.MergDocBTN, "MergDocBTN")
        Me.MergDocBTN.Id = 96
        Me.MergDocBTN.ImageOptions.Image = CType(resources.GetObject("MergDocBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.MergDocBTN.ImageOptions.LargeImage = CType(resources.GetObject("MergDocBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MergDocBTN.Name = "MergDocBTN"
        '
        'CashToPersonBTN
        '
        resources.ApplyResources(Me.CashToPersonBTN, "CashToPersonBTN")
        Me.CashToPersonBTN.Id = 98
        Me.CashToPersonBTN.Name = "CashToPersonBTN"
        '
        'PersonToCashBTN
        '
        resources.ApplyResources(Me.PersonToCashBTN, "PersonToCashBTN")
        Me.PersonToCashBTN.Id = 99
        Me.PersonToCashBTN.Name = "PersonToCashBTN"
        '
        'PayChequsBTN
        '
        resources.ApplyResources(Me.PayChequsBTN, "PayChequsBTN")
        Me.PayChequsBTN.Id = 100
        Me.PayChequsBTN.Name = "PayChequsBTN"
        '
        'ReceiveChequsBTN
        '
        resources.ApplyResources(Me.ReceiveChequsBTN, "ReceiveChequsBTN")
        Me.ReceiveChequsBTN.Id = 101
        Me.ReceiveChequsBTN.Name = "ReceiveChequsBTN"
        '
        'PersonToBankBTN
        '
        resources.ApplyResources(Me.PersonToBankBTN, "PersonToBankBTN")
        Me.PersonToBankBTN.Id = 102
        Me.PersonToBankBTN.Name = "PersonToBankBTN"
        '
        'BankToPersonBTN
        '
        resources.ApplyResources(Me.BankToPersonBTN, "BankToPersonBTN")
        Me.BankToPersonBTN.Id = 103
        Me.BankToPersonBTN.Name = "BankToPersonBTN"
        '
        'PersonToPersonBTN
        '
        resources.ApplyResources(Me.PersonToPersonBTN, "PersonToPersonBTN")
        Me.PersonToPersonBTN.Id = 104
        Me.PersonToPersonBTN.Name = "PersonToPersonBTN"
        '
        'ReceiveChequesToPersonBtn
        '
        resources.ApplyResources(Me.ReceiveChequesToPersonBtn, "ReceiveChequesToPersonBtn")
        Me.ReceiveChequesToPersonBtn.Id = 105
        Me.ReceiveChequesToPersonBtn.Name = "ReceiveChequesToPersonBtn"
        '
        'PersonGroupVoucher
        '
        resources.ApplyResources(Me.PersonGroupVoucher, "PersonGroupVoucher")
        Me.PersonGroupVoucher.Id = 106
        Me.PersonGroupVoucher.Name = "PersonGroupVoucher"
        '
        'ReceiveChequesBTN
        '
        resources.ApplyResources(Me.ReceiveChequesBTN, "ReceiveChequesBTN")
        Me.ReceiveChequesBTN.Id = 107
        Me.ReceiveChequesBTN.Name = "ReceiveChequesBTN"
        '
        'KharjCheckBTN
        '
        resources.ApplyResources(Me.KharjCheckBTN, "KharjCheckBTN")
        Me.KharjCheckBTN.Id = 108
        Me.KharjCheckBTN.Name = "KharjCheckBTN"
        '
        'PayChequesBTN
        '
        resources.ApplyResources(Me.PayChequesBTN, "PayChequesBTN")
        Me.PayChequesBTN.Id = 109
        Me.PayChequesBTN.Name = "PayChequesBTN"
        '
        'CashToCostBTN
        '
        resources.ApplyResources(Me.CashToCostBTN, "CashToCostBTN")
        Me.CashToCostBTN.Id = 110
        Me.CashToCostBTN.Name = "CashToCostBTN"
        '
        'PayChequeToCostBTN
        '
        resources.ApplyResources(Me.PayChequeToCostBTN, "PayChequeToCostBTN")
        Me.PayChequeToCostBTN.Id = 111
        Me.PayChequeToCostBTN.Name = "PayChequeToCostBTN"
        '
        'BankToCostBTN
        '
        resources.ApplyResources(Me.BankToCostBTN, "BankToCostBTN")
        Me.BankToCostBTN.Id = 112
        Me.BankToCostBTN.Name = "BankToCostBTN"
        '
        'KharjCheckToCostBTN
        '
        resources.ApplyResources(Me.KharjCheckToCostBTN, "KharjCheckToCostBTN")
        Me.KharjCheckToCostBTN.Id = 113
        Me.KharjCheckToCostBTN.Name = "KharjCheckToCostBTN"
        '
        'PersonToCostBTN
        '
        resources.ApplyResources(Me.PersonToCostBTN, "PersonToCostBTN")
        Me.PersonToCostBTN.Id = 114
        Me.PersonToCostBTN.Name = "PersonToCostBTN"
        '
        'SkinRibbonGalleryBarItem1
        '
        resources.ApplyResources(Me.SkinRibbonGalleryBarItem1, "SkinRibbonGalleryBarItem1")
        Me.SkinRibbonGalleryBarItem1.Id = 115
        Me.SkinRibbonGalleryBarItem1.Name = "SkinRibbonGalleryBarItem1"
        '
        'SkinPaletteRibbonGalleryBarItem1
        '
        resources.ApplyResources(Me.SkinPaletteRibbonGalleryBarItem1, "SkinPaletteRibbonGalleryBarItem1")
        Me.SkinPaletteRibbonGalleryBarItem1.Id = 116
        Me.SkinPaletteRibbonGalleryBarItem1.Name = "SkinPaletteRibbonGalleryBarItem1"
        '
        'UserDocSubItem
        '
        resources.ApplyResources(Me.UserDocSubItem, "UserDocSubItem")
        Me.UserDocSubItem.Id = 117
        Me.UserDocSubItem.ImageOptions.Image = CType(resources.GetObject("UserDocSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.UserDocSubItem.ImageOptions.LargeImage = CType(resources.GetObject("UserDocSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.UserDocSubItem.Name = "UserDocSubItem"
        '
        'ShowInfoBox
        '
        resources.ApplyResources(Me.ShowInfoBox, "ShowInfoBox")
        Me.ShowInfoBox.Id = 118
        Me.ShowInfoBox.Name = "ShowInfoBox"
        '
        'InventoryOutBTN
        '
        resources.ApplyResources(Me.InventoryOutBTN, "InventoryOutBTN")
        Me.InventoryOutBTN.Id = 119
        Me.InventoryOutBTN.ImageOptions.Image = CType(resources.GetObject("InventoryOutBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.InventoryOutBTN.ImageOptions.LargeImage = CType(resources.GetObject("InventoryOutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InventoryOutBTN.Name = "InventoryOutBTN"
        '
        'InventoryInBTN
        '
        resources.ApplyResources(Me.InventoryInBTN, "InventoryInBTN")
        Me.InventoryInBTN.Id = 120
        Me.InventoryInBTN.ImageOptions.Image = CType(resources.GetObject("InventoryInBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.InventoryInBTN.ImageOptions.LargeImage = CType(resources.GetObject("InventoryInBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InventoryInBTN.Name = "InventoryInBTN"
        '
        'InventoryReportSubItem
        '
        resources.ApplyResources(Me.InventoryReportSubItem, "InventoryReportSubItem")
        Me.InventoryReportSubItem.Id = 121
        Me.InventoryReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("InventoryReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InventoryReportSubItem.Name = "InventoryReportSubItem"
        '
        'InventoryStockListSubItem
        '
        resources.ApplyResources(Me.InventoryStockListSubItem, "InventoryStockListSubItem")
        Me.InventoryStockListSubItem.Id = 122
        Me.InventoryStockListSubItem.ImageOptions.LargeImage = CType(resources.GetObject("InventoryStockListSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.InventoryStockListSubItem.Name = "InventoryStockListSubItem"
        '
        'ShortCutBTN
        '
        resources.ApplyResources(Me.ShortCutBTN, "ShortCutBTN")
        Me.ShortCutBTN.Id = 123
        Me.ShortCutBTN.ImageOptions.LargeImage = CType(resources.GetObject("ShortCutBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShortCutBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys))
        Me.ShortCutBTN.Name = "ShortCutBTN"
        '
        'BarButtonItem1
        '
        resources.ApplyResources(Me.BarButtonItem1, "BarButtonItem1")
        Me.BarButtonItem1.Id = 124
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'PersonListSubItem
        '
        resources.ApplyResources(Me.PersonListSubItem, "PersonListSubItem")
        Me.PersonListSubItem.Id = 125
        Me.PersonListSubItem.ImageOptions.LargeImage = CType(resources.GetObject("PersonListSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PersonListSubItem.Name = "PersonListSubItem"
        '
        'BarHeaderItem1
        '
        resources.ApplyResources(Me.BarHeaderItem1, "BarHeaderItem1")
        Me.BarHeaderItem1.Id = 127
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'VisitScaduleBTN
        '
        resources.ApplyResources(Me.VisitScaduleBTN, "VisitScaduleBTN")
        Me.VisitScaduleBTN.Id = 128
        Me.VisitScaduleBTN.ImageOptions.Image = CType(resources.GetObject("VisitScaduleBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.VisitScaduleBTN.ImageOptions.LargeImage = CType(resources.GetObject("VisitScaduleBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.VisitScaduleBTN.Name = "VisitScaduleBTN"
        '
        'FHavalehBBI
        '
        resources.ApplyResources(Me.FHavalehBBI, "FHavalehBBI")
        Me.FHavalehBBI.Id = 129
        Me.FHavalehBBI.ImageOptions.Image = CType(resources.GetObject("FHavalehBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FHavalehBBI.ImageOptions.LargeImage = CType(resources.GetObject("FHavalehBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FHavalehBBI.Name = "FHavalehBBI"
        Me.FHavalehBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'FResidBBI
        '
        resources.ApplyResources(Me.FResidBBI, "FResidBBI")
        Me.FResidBBI.Id = 130
        Me.FResidBBI.ImageOptions.Image = CType(resources.GetObject("FResidBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.FResidBBI.ImageOptions.LargeImage = CType(resources.GetObject("FResidBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.FResidBBI.Name = "FResidBBI"
        Me.FResidBBI.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ChangeFontBTN
        '
        resources.ApplyResources(Me.ChangeFontBTN, "ChangeFontBTN")
        Me.ChangeFontBTN.Id = 139
        Me.ChangeFontBTN.ImageOptions.Image = CType(resources.GetObject("ChangeFontBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ChangeFontBTN.ImageOptions.LargeImage = CType(resources.GetObject("ChangeFontBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ChangeFontBTN.Name = "ChangeFontBTN"
        '
        'GridFontsBTN
        '
        resources.ApplyResources(Me.GridFontsBTN, "GridFontsBTN")
        Me.GridFontsBTN.Id = 140
        Me.GridFontsBTN.ImageOptions.Image = CType(resources.GetObject("GridFontsBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GridFontsBTN.ImageOptions.LargeImage = CType(resources.GetObject("GridFontsBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GridFontsBTN.Name = "GridFontsBTN"
        '
        'MapBTN
        '
        resources.ApplyResources(Me.MapBTN, "MapBTN")
        Me.MapBTN.Id = 141
        Me.MapBTN.ImageOptions.Image = CType(resources.GetObject("MapBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.MapBTN.ImageOptions.LargeImage = CType(resources.GetObject("MapBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MapBTN.Name = "MapBTN"
        '
        'NewPricingBTN
        '
        resources.ApplyResources(Me.NewPricingBTN, "NewPricingBTN")
        Me.NewPricingBTN.Id = 142
        Me.NewPricingBTN.ImageOptions.Image = CType(resources.GetObject("NewPricingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewPricingBTN.ImageOptions.LargeImage = CType(resources.GetObject("NewPricingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.NewPricingBTN.Name = "NewPricingBTN"
        '
        'PricingReportSubItem
        '
        resources.ApplyResources(Me.PricingReportSubItem, "PricingReportSubItem")
        Me.PricingReportSubItem.Id = 143
        Me.PricingReportSubItem.Name = "PricingReportSubItem"
        '
        'PricingReportGoodSubItem
        '
        resources.ApplyResources(Me.PricingReportGoodSubItem, "PricingReportGoodSubItem")
        Me.PricingReportGoodSubItem.Id = 146
        Me.PricingReportGoodSubItem.Name = "PricingReportGoodSubItem"
        '
        'GoodsQuotaBTN
        '
        resources.ApplyResources(Me.GoodsQuotaBTN, "GoodsQuotaBTN")
        Me.GoodsQuotaBTN.Id = 147
        Me.GoodsQuotaBTN.ImageOptions.Image = CType(resources.GetObject("GoodsQuotaBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodsQuotaBTN.ImageOptions.LargeImage = CType(resources.GetObject("GoodsQuotaBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodsQuotaBTN.Name = "GoodsQuotaBTN"
        '
        'AddCarBTN
        '
        resources.ApplyResources(Me.AddCarBTN, "AddCarBTN")
        Me.AddCarBTN.Id = 149
        Me.AddCarBTN.ImageOptions.Image = CType(resources.GetObject("AddCarBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AddCarBTN.ImageOptions.LargeImage = CType(resources.GetObject("AddCarBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AddCarBTN.Name = "AddCarBTN"
        '
        'NewDistributionListBTN
        '
        resources.ApplyResources(Me.NewDistributionListBTN, "NewDistributionListBTN")
        Me.NewDistributionListBTN.Id = 150
        Me.NewDistributionListBTN.ImageOptions.LargeImage = My.Resources.Resources.Distribution
        Me.NewDistributionListBTN.Name = "NewDistributionListBTN"
        '
        'DistributionReportSubItem
        '
        resources.ApplyResources(Me.DistributionReportSubItem, "DistributionReportSubItem")
        Me.DistributionReportSubItem.Id = 151
        Me.DistributionReportSubItem.Name = "DistributionReportSubItem"
        '
        'DashboardDesignBTN
        '
        resources.ApplyResources(Me.DashboardDesignBTN, "DashboardDesignBTN")
        Me.DashboardDesignBTN.Id = 152
        Me.DashboardDesignBTN.ImageOptions.Image = CType(resources.GetObject("DashboardDesignBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DashboardDesignBTN.ImageOptions.LargeImage = CType(resources.GetObject("DashboardDesignBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DashboardDesignBTN.Name = "DashboardDesignBTN"
        '
        'GoodsCategoryBTN
        '
        resources.ApplyResources(Me.GoodsCategoryBTN, "GoodsCategoryBTN")
        Me.GoodsCategoryBTN.Id = 153
        Me.GoodsCategoryBTN.ImageOptions.Image = CType(resources.GetObject("GoodsCategoryBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GoodsCategoryBTN.ImageOptions.LargeImage = CType(resources.GetObject("GoodsCategoryBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GoodsCategoryBTN.Name = "GoodsCategoryBTN"
        '
        'MainDashboardBTN
        '
        resources.ApplyResources(Me.MainDashboardBTN, "MainDashboardBTN")
        Me.MainDashboardBTN.Id = 154
        Me.MainDashboardBTN.ImageOptions.Image = CType(resources.GetObject("MainDashboardBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.MainDashboardBTN.ImageOptions.LargeImage = CType(resources.GetObject("MainDashboardBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MainDashboardBTN.Name = "MainDashboardBTN"
        '
        'AccountsTreeBTN
        '
        resources.ApplyResources(Me.AccountsTreeBTN, "AccountsTreeBTN")
        Me.AccountsTreeBTN.Id = 155
        Me.AccountsTreeBTN.ImageOptions.Image = CType(resources.GetObject("AccountsTreeBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AccountsTreeBTN.ImageOptions.LargeImage = CType(resources.GetObject("AccountsTreeBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AccountsTreeBTN.Name = "AccountsTreeBTN"
        '
        'btnProject
        '
        resources.ApplyResources(Me.btnProject, "btnProject")
        Me.btnProject.Id = 156
        Me.btnProject.ImageOptions.Image = CType(resources.GetObject("btnProject.ImageOptions.Image"), System.Drawing.Image)
        Me.btnProject.ImageOptions.LargeImage = CType(resources.GetObject("btnProject.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnProject.Name = "btnProject"
        '
        'btnPartners
        '
        resources.ApplyResources(Me.btnPartners, "btnPartners")
        Me.btnPartners.Id = 157
        Me.btnPartners.ImageOptions.Image = CType(resources.GetObject("btnPartners.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPartners.ImageOptions.LargeImage = CType(resources.GetObject("btnPartners.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnPartners.Name = "btnPartners"
        '
        'btnTarazReport
        '
        resources.ApplyResources(Me.btnTarazReport, "btnTarazReport")
        Me.btnTarazReport.Id = 158
        Me.btnTarazReport.ImageOptions.LargeImage = CType(resources.GetObject("btnTarazReport.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnTarazReport.Name = "btnTarazReport"
        '
        'btnBrowseAccount
        '
        resources.ApplyResources(Me.btnBrowseAccount, "btnBrowseAccount")
        Me.btnBrowseAccount.Id = 159
        Me.btnBrowseAccount.ImageOptions.Image = CType(resources.GetObject("btnBrowseAccount.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBrowseAccount.ImageOptions.LargeImage = CType(resources.GetObject("btnBrowseAccount.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnBrowseAccount.Name = "btnBrowseAccount"
        '
        'BtnOpeningBalance
        '
        resources.ApplyResources(Me.BtnOpeningBalance, "BtnOpeningBalance")
        Me.BtnOpeningBalance.Id = 160
        Me.BtnOpeningBalance.ImageOptions.LargeImage = CType(resources.GetObject("BtnOpeningBalance.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BtnOpeningBalance.Name = "BtnOpeningBalance"
        '
        'PrintInfoBTN
        '
        resources.ApplyResources(Me.PrintInfoBTN, "PrintInfoBTN")
        Me.PrintInfoBTN.Id = 161
        Me.PrintInfoBTN.ImageOptions.Image = CType(resources.GetObject("PrintInfoBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintInfoBTN.ImageOptions.LargeImage = CType(resources.GetObject("PrintInfoBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.PrintInfoBTN.Name = "PrintInfoBTN"
        '
        'BarButtonItem2
        '
        resources.ApplyResources(Me.BarButtonItem2, "BarButtonItem2")
        Me.BarButtonItem2.Id = 162
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'WarehouseCountingListBTN
        '
        resources.ApplyResources(Me.WarehouseCountingListBTN, "WarehouseCountingListBTN")
        Me.WarehouseCountingListBTN.Id = 163
        Me.WarehouseCountingListBTN.Name = "WarehouseCountingListBTN"
        '
        'WarehouseCountingSubItem
        '
        resources.ApplyResources(Me.WarehouseCountingSubItem, "WarehouseCountingSubItem")
        Me.WarehouseCountingSubItem.Id = 164
        Me.WarehouseCountingSubItem.Name = "WarehouseCountingSubItem"
        '
        'MovadianSettingBtn
        '
        resources.ApplyResources(Me.MovadianSettingBtn, "MovadianSettingBtn")
        Me.MovadianSettingBtn.Id = 165
        Me.MovadianSettingBtn.ImageOptions.Image = CType(resources.GetObject("MovadianSettingBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.MovadianSettingBtn.ImageOptions.LargeImage = CType(resources.GetObject("MovadianSettingBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MovadianSettingBtn.Name = "MovadianSettingBtn"
        '
        'TaxInvoiceBtn
        '
        resources.ApplyResources(Me.TaxInvoiceBtn, "TaxInvoiceBtn")
        Me.TaxInvoiceBtn.Id = 166
        Me.TaxInvoiceBtn.ImageOptions.Image = CType(resources.GetObject("TaxInvoiceBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.TaxInvoiceBtn.ImageOptions.LargeImage = CType(resources.GetObject("TaxInvoiceBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TaxInvoiceBtn.Name = "TaxInvoiceBtn"
        '
        'eShopSettingBtn
        '
        resources.ApplyResources(Me.eShopSettingBtn, "eShopSettingBtn")
        Me.eShopSettingBtn.Id = 167
        Me.eShopSettingBtn.ImageOptions.Image = CType(resources.GetObject("eShopSettingBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopSettingBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopSettingBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopSettingBtn.Name = "eShopSettingBtn"
        '
        'LogsReportBtn
        '
        resources.ApplyResources(Me.LogsReportBtn, "LogsReportBtn")
        Me.LogsReportBtn.Id = 168
        Me.LogsReportBtn.ImageOptions.Image = CType(resources.GetObject("LogsReportBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.LogsReportBtn.ImageOptions.LargeImage = CType(resources.GetObject("LogsReportBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.LogsReportBtn.Name = "LogsReportBtn"
        '
        'EshopNotSendListBtn
        '
        resources.ApplyResources(Me.EshopNotSendListBtn, "EshopNotSendListBtn")
        Me.EshopNotSendListBtn.Id = 169
        Me.EshopNotSendListBtn.ImageOptions.Image = CType(resources.GetObject("EshopNotSendListBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.EshopNotSendListBtn.ImageOptions.LargeImage = CType(resources.GetObject("EshopNotSendListBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.EshopNotSendListBtn.Name = "EshopNotSendListBtn"
        '
        'eShopSentDataBtn
        '
        resources.ApplyResources(Me.eShopSentDataBtn, "eShopSentDataBtn")
        Me.eShopSentDataBtn.Id = 170
        Me.eShopSentDataBtn.ImageOptions.Image = CType(resources.GetObject("eShopSentDataBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopSentDataBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopSentDataBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopSentDataBtn.Name = "eShopSentDataBtn"
        '
        'eShopInvoiceNoDownloadBtn
        '
        resources.ApplyResources(Me.eShopInvoiceNoDownloadBtn, "eShopInvoiceNoDownloadBtn")
        Me.eShopInvoiceNoDownloadBtn.Id = 171
        Me.eShopInvoiceNoDownloadBtn.ImageOptions.Image = CType(resources.GetObject("eShopInvoiceNoDownloadBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopInvoiceNoDownloadBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopInvoiceNoDownloadBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopInvoiceNoDownloadBtn.Name = "eShopInvoiceNoDownloadBtn"
        '
        'eShopInvoiceListBtn
        '
        resources.ApplyResources(Me.eShopInvoiceListBtn, "eShopInvoiceListBtn")
        Me.eShopInvoiceListBtn.Id = 172
        Me.eShopInvoiceListBtn.ImageOptions.Image = CType(resources.GetObject("eShopInvoiceListBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopInvoiceListBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopInvoiceListBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopInvoiceListBtn.Name = "eShopInvoiceListBtn"
        '
        'eShopNewUsersListBtn
        '
        resources.ApplyResources(Me.eShopNewUsersListBtn, "eShopNewUsersListBtn")
        Me.eShopNewUsersListBtn.Id = 173
        Me.eShopNewUsersListBtn.ImageOptions.Image = CType(resources.GetObject("eShopNewUsersListBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopNewUsersListBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopNewUsersListBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopNewUsersListBtn.Name = "eShopNewUsersListBtn"
        '
        'eShopPersonListBtn
        '
        resources.ApplyResources(Me.eShopPersonListBtn, "eShopPersonListBtn")
        Me.eShopPersonListBtn.Id = 174
        Me.eShopPersonListBtn.ImageOptions.Image = CType(resources.GetObject("eShopPersonListBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopPersonListBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopPersonListBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopPersonListBtn.Name = "eShopPersonListBtn"
        '
        'SalesReportSubItem
        '
        resources.ApplyResources(Me.SalesReportSubItem, "SalesReportSubItem")
        Me.SalesReportSubItem.Id = 175
        Me.SalesReportSubItem.ImageOptions.Image = CType(resources.GetObject("SalesReportSubItem.ImageOptions.Image"), System.Drawing.Image)
        Me.SalesReportSubItem.ImageOptions.LargeImage = CType(resources.GetObject("SalesReportSubItem.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SalesReportSubItem.Name = "SalesReportSubItem"
        '
        'eShopHelpBtn
        '
        resources.ApplyResources(Me.eShopHelpBtn, "eShopHelpBtn")
        Me.eShopHelpBtn.Id = 176
        Me.eShopHelpBtn.ImageOptions.Image = CType(resources.GetObject("eShopHelpBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.eShopHelpBtn.ImageOptions.LargeImage = CType(resources.GetObject("eShopHelpBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.eShopHelpBtn.Name = "eShopHelpBtn"
        '
        'MovadianHelpBtn
        '
        resources.ApplyResources(Me.MovadianHelpBtn, "MovadianHelpBtn")
        Me.MovadianHelpBtn.Id = 177
        Me.MovadianHelpBtn.ImageOptions.Image = CType(resources.GetObject("MovadianHelpBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.MovadianHelpBtn.ImageOptions.LargeImage = CType(resources.GetObject("MovadianHelpBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.MovadianHelpBtn.Name = "MovadianHelpBtn"
        Me.MovadianHelpBtn.Tag = "35"
        '
        'BarSubItem2
        '
        resources.ApplyResources(Me.BarSubItem2, "BarSubItem2")
        Me.BarSubItem2.Id = 178
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarLinkContainerItem1
        '
        resources.ApplyResources(Me.BarLinkContainerItem1, "BarLinkContainerItem1")
        Me.BarLinkContainerItem1.Id = 179
        Me.BarLinkContainerItem1.Name = "BarLinkContainerItem1"
        '
        'BarEditItem1
        '
        resources.ApplyResources(Me.BarEditItem1, "BarEditItem1")
        Me.BarEditItem1.Edit = Me.RepositoryItemComboBox1
        Me.BarEditItem1.Id = 181
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemComboBox1
        '
        resources.ApplyResources(Me.RepositoryItemComboBox1, "RepositoryItemComboBox1")
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemComboBox1.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'CloseFiscalYearBtn
        '
        resources.ApplyResources(Me.CloseFiscalYearBtn, "CloseFiscalYearBtn")
        Me.CloseFiscalYearBtn.Id = 182
        Me.CloseFiscalYearBtn.ImageOptions.Image = CType(resources.GetObject("CloseFiscalYearBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CloseFiscalYearBtn.ImageOptions.LargeImage = CType(resources.GetObject("CloseFiscalYearBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CloseFiscalYearBtn.Name = "CloseFiscalYearBtn"
        '
        'DefaultAccSettingBtn
        '
        resources.ApplyResources(Me.DefaultAccSettingBtn, "DefaultAccSettingBtn")
        Me.DefaultAccSettingBtn.Id = 184
        Me.DefaultAccSettingBtn.ImageOptions.Image = CType(resources.GetObject("DefaultAccSettingBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.DefaultAccSettingBtn.ImageOptions.LargeImage = CType(resources.GetObject("DefaultAccSettingBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DefaultAccSettingBtn.Name = "DefaultAccSettingBtn"
        '
        'OptionRB
        '
        Me.OptionRB.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FactorRPG, Me.AnbarRPG, Me.PersonRPG, Me.BankRPG, Me.CheckOutRPG, Me.CheckInRPG, Me.GhestInRPG, Me.CostRPG, Me.CashRPG, Me.DocRPG, Me.RooznameRPG, Me.RibbonPageGroup10})
        Me.OptionRB.Name = "OptionRB"
        resources.ApplyResources(Me.OptionRB, "OptionRB")
        '
        'FactorRPG
        '
        Me.FactorRPG.ItemLinks.Add(Me.FForoshBBI)
        Me.FactorRPG.ItemLinks.Add(Me.FKharidBBI)
        Me.FactorRPG.ItemLinks.Add(Me.FMarjoAzBBI)
        Me.FactorRPG.ItemLinks.Add(Me.FMarjoBeBBI)
        Me.FactorRPG.Name = "FactorRPG"
        resources.ApplyResources(Me.FactorRPG, "FactorRPG")
        '
        'AnbarRPG
        '
        Me.AnbarRPG.ItemLinks.Add(Me.AnbarSubItem)
        Me.AnbarRPG.Name = "AnbarRPG"
        resources.ApplyResources(Me.AnbarRPG, "AnbarRPG")
        '
        'PersonRPG
        '
        Me.PersonRPG.ItemLinks.Add(Me.PersonListSubItem)
        Me.PersonRPG.Name = "PersonRPG"
        resources.ApplyResources(Me.PersonRPG, "PersonRPG")
        '
        'BankRPG
        '
        Me.BankRPG.ItemLinks.Add(Me.BankSubItem)
        Me.BankRPG.Name = "BankRPG"
        resources.ApplyResources(Me.BankRPG, "BankRPG")
        '
        'CheckOutRPG
        '
        Me.CheckOutRPG.ItemLinks.Add(Me.CheckOutSubItem)
        Me.CheckOutRPG.Name = "CheckOutRPG"
        resources.ApplyResources(Me.CheckOutRPG, "CheckOutRPG")
        '
        'CheckInRPG
        '
        Me.CheckInRPG.ItemLinks.Add(Me.CheckInSubItem)
        Me.CheckInRPG.Name = "CheckInRPG"
        resources.ApplyResources(Me.CheckInRPG, "CheckInRPG")
        '
        'GhestInRPG
        '
        Me.GhestInRPG.ItemLinks.Add(Me.GhestSubItem)
        Me.GhestInRPG.Name = "GhestInRPG"
        resources.ApplyResources(Me.GhestInRPG, "GhestInRPG")
        '
        'CostRPG
        '
        Me.CostRPG.ItemLinks.Add(Me.CostSubItem)
        Me.CostRPG.Name = "CostRPG"
        resources.ApplyResources(Me.CostRPG, "CostRPG")
        '
        'CashRPG
        '
        Me.CashRPG.ItemLinks.Add(Me.CashRemainBtn)
        Me.CashRPG.ItemLinks.Add(Me.CashListSumItem)
        Me.CashRPG.Name = "CashRPG"
        resources.ApplyResources(Me.CashRPG, "CashRPG")
        '
        'DocRPG
        '
        Me.DocRPG.ItemLinks.Add(Me.DocSubItem)
        Me.DocRPG.Name = "DocRPG"
        resources.ApplyResources(Me.DocRPG, "DocRPG")
        '
        'RooznameRPG
        '
        Me.RooznameRPG.ItemLinks.Add(Me.RooznamehSubItem)
        Me.RooznameRPG.Name = "RooznameRPG"
        resources.ApplyResources(Me.RooznameRPG, "RooznameRPG")
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.AccountListBTN)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        resources.ApplyResources(Me.RibbonPageGroup10, "RibbonPageGroup10")
        '
        'DocumentRP
        '
        Me.DocumentRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PersonDocRPG, Me.BankDocRPG, Me.ChequesDocRPG, Me.CostDocRPG, Me.GhestDocRPG, Me.OtherDocRPG})
        Me.DocumentRP.Name = "DocumentRP"
        resources.ApplyResources(Me.DocumentRP, "DocumentRP")
        '
        'PersonDocRPG
        '
        Me.PersonDocRPG.ItemLinks.Add(Me.CashToPersonBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.PersonToCashBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.PayChequsBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.ReceiveChequsBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.PersonToBankBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.BankToPersonBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.PersonToPersonBTN)
        Me.PersonDocRPG.ItemLinks.Add(Me.ReceiveChequesToPersonBtn)
        Me.PersonDocRPG.ItemLinks.Add(Me.PersonGroupVoucher)
        Me.PersonDocRPG.Name = "PersonDocRPG"
        resources.ApplyResources(Me.PersonDocRPG, "PersonDocRPG")
        '
        'BankDocRPG
        '
        Me.BankDocRPG.ItemLinks.Add(Me.CashToBankBTN)
        Me.BankDocRPG.ItemLinks.Add(Me.BankToCostDocBTN)
        Me.BankDocRPG.ItemLinks.Add(Me.PersonToBankDocBTN)
        Me.BankDocRPG.ItemLinks.Add(Me.BankToCashDocBTN)
        Me.BankDocRPG.Name = "BankDocRPG"
        resources.ApplyResources(Me.BankDocRPG, "BankDocRPG")
        '
        'ChequesDocRPG
        '
        Me.ChequesDocRPG.ItemLinks.Add(Me.ReceiveChequesBTN)
        Me.ChequesDocRPG.ItemLinks.Add(Me.KharjCheckBTN)
        Me.ChequesDocRPG.ItemLinks.Add(Me.PayChequesBTN)
        Me.ChequesDocRPG.Name = "ChequesDocRPG"
        resources.ApplyResources(Me.ChequesDocRPG, "ChequesDocRPG")
        '
        'CostDocRPG
        '
        Me.CostDocRPG.ItemLinks.Add(Me.CashToCostBTN)
        Me.CostDocRPG.ItemLinks.Add(Me.PayChequeToCostBTN)
        Me.CostDocRPG.ItemLinks.Add(Me.BankToCostBTN)
        Me.CostDocRPG.ItemLinks.Add(Me.KharjCheckToCostBTN)
        Me.CostDocRPG.ItemLinks.Add(Me.PersonToCostBTN)
        Me.CostDocRPG.Name = "CostDocRPG"
        resources.ApplyResources(Me.CostDocRPG, "CostDocRPG")
        '
        'GhestDocRPG
        '
        Me.GhestDocRPG.ItemLinks.Add(Me.GhestDocBTN)
        Me.GhestDocRPG.Name = "GhestDocRPG"
        resources.ApplyResources(Me.GhestDocRPG, "GhestDocRPG")
        '
        'OtherDocRPG
        '
        Me.OtherDocRPG.ItemLinks.Add(Me.OtherDocBTN)
        Me.OtherDocRPG.ItemLinks.Add(Me.MergDocBTN)
        Me.OtherDocRPG.ItemLinks.Add(Me.UserDocSubItem)
        Me.OtherDocRPG.Name = "OtherDocRPG"
        resources.ApplyResources(Me.OtherDocRPG, "OtherDocRPG")
        '
        'DefitionRP
        '
        Me.DefitionRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PersonDefineRPG, Me.CostDefineRPG, Me.BankDefineRPG, Me.GoodsDefineRPG, Me.OtherDefinRPG, Me.CarDefineRPG, Me.RibbonPageGroup1})
        Me.DefitionRP.Name = "DefitionRP"
        resources.ApplyResources(Me.DefitionRP, "DefitionRP")
        '
        'PersonDefineRPG
        '
        Me.PersonDefineRPG.ItemLinks.Add(Me.PersonAddBTN)
        Me.PersonDefineRPG.ItemLinks.Add(Me.PersonGroupAddBTN)
        Me.PersonDefineRPG.ItemLinks.Add(Me.ZoneAddBTN)
        Me.PersonDefineRPG.ItemLinks.Add(Me.ActivityAddBTN)
        Me.PersonDefineRPG.Name = "PersonDefineRPG"
        resources.ApplyResources(Me.PersonDefineRPG, "PersonDefineRPG")
        '
        'CostDefineRPG
        '
        Me.CostDefineRPG.ItemLinks.Add(Me.CostAddBTN)
        Me.CostDefineRPG.ItemLinks.Add(Me.CostGroupBTN)
        Me.CostDefineRPG.Name = "CostDefineRPG"
        resources.ApplyResources(Me.CostDefineRPG, "CostDefineRPG")
        '
        'BankDefineRPG
        '
        Me.BankDefineRPG.ItemLinks.Add(Me.BankAddBTN)
        Me.BankDefineRPG.Name = "BankDefineRPG"
        resources.ApplyResources(Me.BankDefineRPG, "BankDefineRPG")
        '
        'GoodsDefineRPG
        '
        Me.GoodsDefineRPG.ItemLinks.Add(Me.GoodsAddBTN)
        Me.GoodsDefineRPG.ItemLinks.Add(Me.GoodsGroupAddBTN)
        Me.GoodsDefineRPG.ItemLinks.Add(Me.WarehouseAddBTN)
        Me.GoodsDefineRPG.ItemLinks.Add(Me.GoodsCategoryBTN)
        Me.GoodsDefineRPG.Name = "GoodsDefineRPG"
        resources.ApplyResources(Me.GoodsDefineRPG, "GoodsDefineRPG")
        '
        'OtherDefinRPG
        '
        Me.OtherDefinRPG.ItemLinks.Add(Me.CostInvoiceAddBTN)
        Me.OtherDefinRPG.ItemLinks.Add(Me.ContactAddBTN)
        Me.OtherDefinRPG.ItemLinks.Add(Me.TaskAddBTN)
        Me.OtherDefinRPG.Name = "OtherDefinRPG"
        '
        'CarDefineRPG
        '
        Me.CarDefineRPG.ItemLinks.Add(Me.AddCarBTN)
        Me.CarDefineRPG.Name = "CarDefineRPG"
        resources.ApplyResources(Me.CarDefineRPG, "CarDefineRPG")
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnPartners)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'ReportRP
        '
        Me.ReportRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.GoodsReportRPG, Me.VisitorReportRPG, Me.DocumentReportRPG, Me.InvoiceReportRPG, Me.OtherReportRPG, Me.TaxReportRPG, Me.PrintReportRPG})
        Me.ReportRP.Name = "ReportRP"
        resources.ApplyResources(Me.ReportRP, "ReportRP")
        '
        'GoodsReportRPG
        '
        Me.GoodsReportRPG.ItemLinks.Add(Me.GoodsReportSubItem)
        Me.GoodsReportRPG.ItemLinks.Add(Me.SalesReportSubItem)
        Me.GoodsReportRPG.Name = "GoodsReportRPG"
        resources.ApplyResources(Me.GoodsReportRPG, "GoodsReportRPG")
        '
        'VisitorReportRPG
        '
        Me.VisitorReportRPG.ItemLinks.Add(Me.VisitorReportSubItem)
        Me.VisitorReportRPG.Name = "VisitorReportRPG"
        resources.ApplyResources(Me.VisitorReportRPG, "VisitorReportRPG")
        '
        'DocumentReportRPG
        '
        Me.DocumentReportRPG.ItemLinks.Add(Me.DocReportSubItem)
        Me.DocumentReportRPG.ItemLinks.Add(Me.btnTarazReport)
        Me.DocumentReportRPG.ItemLinks.Add(Me.btnBrowseAccount)
        Me.DocumentReportRPG.Name = "DocumentReportRPG"
        resources.ApplyResources(Me.DocumentReportRPG, "DocumentReportRPG")
        '
        'InvoiceReportRPG
        '
        Me.InvoiceReportRPG.ItemLinks.Add(Me.InvoiceReportSubItem)
        Me.InvoiceReportRPG.Name = "InvoiceReportRPG"
        resources.ApplyResources(Me.InvoiceReportRPG, "InvoiceReportRPG")
        '
        'OtherReportRPG
        '
        Me.OtherReportRPG.ItemLinks.Add(Me.OtherReportSubItem)
        Me.OtherReportRPG.Name = "OtherReportRPG"
        resources.ApplyResources(Me.OtherReportRPG, "OtherReportRPG")
        '
        'TaxReportRPG
        '
        Me.TaxReportRPG.ItemLinks.Add(Me.TaxReportSubItem)
        Me.TaxReportRPG.Name = "TaxReportRPG"
        resources.ApplyResources(Me.TaxReportRPG, "TaxReportRPG")
        '
        'PrintReportRPG
        '
        Me.PrintReportRPG.ItemLinks.Add(Me.PrintReportSubItem)
        Me.PrintReportRPG.ItemLinks.Add(Me.PrintChequeSubItem)
        Me.PrintReportRPG.Name = "PrintReportRPG"
        resources.ApplyResources(Me.PrintReportRPG, "PrintReportRPG")
        '
        'SettingRP
        '
        Me.SettingRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.RibbonPageGroup4, Me.RibbonPageGroup15, Me.GridFontBTN, Me.RibbonPageGroup13, Me.RibbonPageGroup14})
        Me.SettingRP.Name = "SettingRP"
        resources.ApplyResources(Me.SettingRP, "SettingRP")
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.AccessSettingBTN)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.PassSettingBTN)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        resources.ApplyResources(Me.RibbonPageGroup5, "RibbonPageGroup5")
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.AppreanceSettingBTN)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.SkinRibbonGalleryBarItem1)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.SkinPaletteRibbonGalleryBarItem1)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        resources.ApplyResources(Me.RibbonPageGroup4, "RibbonPageGroup4")
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.PrintSettingBTN)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.PrintInfoBTN)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        resources.ApplyResources(Me.RibbonPageGroup15, "RibbonPageGroup15")
        '
        'GridFontBTN
        '
        Me.GridFontBTN.ItemLinks.Add(Me.ProgramSettingBTN)
        Me.GridFontBTN.ItemLinks.Add(Me.ShortCutBTN)
        Me.GridFontBTN.ItemLinks.Add(Me.UserMenuSettingBTN)
        Me.GridFontBTN.ItemLinks.Add(Me.ChangeFontBTN)
        Me.GridFontBTN.ItemLinks.Add(Me.GridFontsBTN)
        Me.GridFontBTN.Name = "GridFontBTN"
        resources.ApplyResources(Me.GridFontBTN, "GridFontBTN")
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.LockInfoSettingBTN)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.ActivationCodeSettingBTN)
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        resources.ApplyResources(Me.RibbonPageGroup13, "RibbonPageGroup13")
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.AndroidSettingBTN)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.VisitScaduleBTN)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.GoodsQuotaBTN)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        resources.ApplyResources(Me.RibbonPageGroup14, "RibbonPageGroup14")
        '
        'OtherRP
        '
        Me.OtherRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.DistributionRPG, Me.PricingRPG, Me.RibbonPageGroup7, Me.RibbonPageGroup16, Me.RibbonPageGroup11, Me.RibbonPageGroup17})
        Me.OtherRP.Name = "OtherRP"
        resources.ApplyResources(Me.OtherRP, "OtherRP")
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.TaskListBTN)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.TelBookBTN)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarcodePrintBTN)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.PrinterSubItem)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.MapBTN)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.DashboardDesignBTN)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.MainDashboardBTN)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        resources.ApplyResources(Me.RibbonPageGroup6, "RibbonPageGroup6")
        '
        'DistributionRPG
        '
        Me.DistributionRPG.ItemLinks.Add(Me.NewDistributionListBTN)
        Me.DistributionRPG.ItemLinks.Add(Me.DistributionReportSubItem)
        Me.DistributionRPG.Name = "DistributionRPG"
        resources.ApplyResources(Me.DistributionRPG, "DistributionRPG")
        '
        'PricingRPG
        '
        Me.PricingRPG.ItemLinks.Add(Me.NewPricingBTN)
        Me.PricingRPG.ItemLinks.Add(Me.PricingReportSubItem)
        Me.PricingRPG.ItemLinks.Add(Me.PricingReportGoodSubItem)
        Me.PricingRPG.Name = "PricingRPG"
        resources.ApplyResources(Me.PricingRPG, "PricingRPG")
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.InvoiceViewBTN)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.DocViewBTN)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.DocLockBTN)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.InvoiceViewNoBTN)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.EditGoodBTN)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.EditPersonBTN)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        resources.ApplyResources(Me.RibbonPageGroup7, "RibbonPageGroup7")
        '
        'RibbonPageGroup16
        '
        Me.RibbonPageGroup16.ItemLinks.Add(Me.AboutBTN)
        Me.RibbonPageGroup16.ItemLinks.Add(Me.HelpBTN)
        Me.RibbonPageGroup16.Name = "RibbonPageGroup16"
        resources.ApplyResources(Me.RibbonPageGroup16, "RibbonPageGroup16")
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.ItemLinks.Add(Me.MaximumWindowsBTN)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.CloseWindowsBTN)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.ShowInfoBox)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        resources.ApplyResources(Me.RibbonPageGroup11, "RibbonPageGroup11")
        '
        'RibbonPageGroup17
        '
        Me.RibbonPageGroup17.ItemLinks.Add(Me.WebSiteBTN)
        Me.RibbonPageGroup17.ItemLinks.Add(Me.MSG)
        Me.RibbonPageGroup17.Name = "RibbonPageGroup17"
        '
        'AccountRP
        '
        Me.AccountRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.AccountPG, Me.ProjectRPG, Me.RibbonPageGroup8, Me.RibbonPageGroup9, Me.RibbonPageGroup12})
        Me.AccountRP.Name = "AccountRP"
        resources.ApplyResources(Me.AccountRP, "AccountRP")
        '
        'AccountPG
        '
        Me.AccountPG.ItemLinks.Add(Me.AccountsTreeBTN)
        Me.AccountPG.ItemLinks.Add(Me.UpAccountAddBTN)
        Me.AccountPG.Name = "AccountPG"
        resources.ApplyResources(Me.AccountPG, "AccountPG")
        '
        'ProjectRPG
        '
        Me.ProjectRPG.ItemLinks.Add(Me.btnProject)
        Me.ProjectRPG.Name = "ProjectRPG"
        resources.ApplyResources(Me.ProjectRPG, "ProjectRPG")
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BtnOpeningBalance)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        resources.ApplyResources(Me.RibbonPageGroup8, "RibbonPageGroup8")
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.CloseFiscalYearBtn)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        resources.ApplyResources(Me.RibbonPageGroup9, "RibbonPageGroup9")
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.ItemLinks.Add(Me.DefaultAccSettingBtn)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        resources.ApplyResources(Me.RibbonPageGroup12, "RibbonPageGroup12")
        '
        'InventoryRP
        '
        Me.InventoryRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.AnbarTransferRPG, Me.InventoryRPG, Me.WarehouseCountingRPG})
        Me.InventoryRP.Name = "InventoryRP"
        resources.ApplyResources(Me.InventoryRP, "InventoryRP")
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.FResidBBI)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.FHavalehBBI)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        resources.ApplyResources(Me.RibbonPageGroup3, "RibbonPageGroup3")
        '
        'AnbarTransferRPG
        '
        Me.AnbarTransferRPG.ItemLinks.Add(Me.TransferWarehoseBBI)
        Me.AnbarTransferRPG.ItemLinks.Add(Me.TransferReportSubItem)
        Me.AnbarTransferRPG.Name = "AnbarTransferRPG"
        resources.ApplyResources(Me.AnbarTransferRPG, "AnbarTransferRPG")
        '
        'InventoryRPG
        '
        Me.InventoryRPG.ItemLinks.Add(Me.InventoryOutBTN)
        Me.InventoryRPG.ItemLinks.Add(Me.InventoryInBTN)
        Me.InventoryRPG.ItemLinks.Add(Me.InventoryReportSubItem)
        Me.InventoryRPG.ItemLinks.Add(Me.InventoryStockListSubItem)
        Me.InventoryRPG.Name = "InventoryRPG"
        resources.ApplyResources(Me.InventoryRPG, "InventoryRPG")
        '
        'WarehouseCountingRPG
        '
        Me.WarehouseCountingRPG.ItemLinks.Add(Me.BarButtonItem2)
        Me.WarehouseCountingRPG.ItemLinks.Add(Me.WarehouseCountingSubItem)
        Me.WarehouseCountingRPG.Name = "WarehouseCountingRPG"
        resources.ApplyResources(Me.WarehouseCountingRPG, "WarehouseCountingRPG")
        '
        'MovadianRP
        '
        Me.MovadianRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.MovadianSettingRPG, Me.MovadianInvoiceRPG})
        Me.MovadianRP.Name = "MovadianRP"
        resources.ApplyResources(Me.MovadianRP, "MovadianRP")
        '
        'MovadianSettingRPG
        '
        Me.MovadianSettingRPG.ItemLinks.Add(Me.MovadianHelpBtn)
        Me.MovadianSettingRPG.ItemLinks.Add(Me.MovadianSettingBtn)
        Me.MovadianSettingRPG.Name = "MovadianSettingRPG"
        resources.ApplyResources(Me.MovadianSettingRPG, "MovadianSettingRPG")
        '
        'MovadianInvoiceRPG
        '
        Me.MovadianInvoiceRPG.ItemLinks.Add(Me.TaxInvoiceBtn)
        Me.MovadianInvoiceRPG.Name = "MovadianInvoiceRPG"
        resources.ApplyResources(Me.MovadianInvoiceRPG, "MovadianInvoiceRPG")
        '
        'eShopRP
        '
        Me.eShopRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.eShopSettingRPG, Me.eShopInvoiceRPG, Me.eShopUserRPG, Me.eShopReportRPG})
        Me.eShopRP.Name = "eShopRP"
        resources.ApplyResources(Me.eShopRP, "eShopRP")
        '
        'eShopSettingRPG
        '
        Me.eShopSettingRPG.ItemLinks.Add(Me.eShopHelpBtn)
        Me.eShopSettingRPG.ItemLinks.Add(Me.eShopSettingBtn)
        Me.eShopSettingRPG.Name = "eShopSettingRPG"
        resources.ApplyResources(Me.eShopSettingRPG, "eShopSettingRPG")
        '
        'eShopInvoiceRPG
        '
        Me.eShopInvoiceRPG.ItemLinks.Add(Me.eShopInvoiceNoDownloadBtn)
        Me.eShopInvoiceRPG.ItemLinks.Add(Me.eShopInvoiceListBtn)
        Me.eShopInvoiceRPG.Name = "eShopInvoiceRPG"
        resources.ApplyResources(Me.eShopInvoiceRPG, "eShopInvoiceRPG")
        '
        'eShopUserRPG
        '
        Me.eShopUserRPG.ItemLinks.Add(Me.eShopNewUsersListBtn)
        Me.eShopUserRPG.ItemLinks.Add(Me.eShopPersonListBtn)
        Me.eShopUserRPG.Name = "eShopUserRPG"
        resources.ApplyResources(Me.eShopUserRPG, "eShopUserRPG")
        '
        'eShopReportRPG
        '
        Me.eShopReportRPG.ItemLinks.Add(Me.LogsReportBtn)
        Me.eShopReportRPG.ItemLinks.Add(Me.EshopNotSendListBtn)
        Me.eShopReportRPG.ItemLinks.Add(Me.eShopSentDataBtn)
        Me.eShopReportRPG.Name = "eShopReportRPG"
        resources.ApplyResources(Me.eShopReportRPG, "eShopReportRPG")
        '
        'CommandBarGalleryDropDown1
        '
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 4
        resources.ApplyResources(ChartControlCommandGalleryItemGroup2DColumn1, "ChartControlCommandGalleryItemGroup2DColumn1")
        resources.ApplyResources(CreateBarChartItem1, "CreateBarChartItem1")
        CreateBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedBarChartItem1, "CreateFullStackedBarChartItem1")
        CreateFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideFullStackedBarChartItem1, "CreateSideBySideFullStackedBarChartItem1")
        CreateSideBySideFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideStackedBarChartItem1, "CreateSideBySideStackedBarChartItem1")
        CreateSideBySideStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedBarChartItem1, "CreateStackedBarChartItem1")
        CreateStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateBarChartItem1, CreateFullStackedBarChartItem1, CreateSideBySideFullStackedBarChartItem1, CreateSideBySideStackedBarChartItem1, CreateStackedBarChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroup3DColumn1, "ChartControlCommandGalleryItemGroup3DColumn1")
        resources.ApplyResources(CreateBar3DChartItem1, "CreateBar3DChartItem1")
        CreateBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedBar3DChartItem1, "CreateFullStackedBar3DChartItem1")
        CreateFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        resources.ApplyResources(CreateManhattanBarChartItem1, "CreateManhattanBarChartItem1")
        CreateManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideFullStackedBar3DChartItem1, "CreateSideBySideFullStackedBar3DChartItem1")
        CreateSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideStackedBar3DChartItem1, "CreateSideBySideStackedBar3DChartItem1")
        CreateSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedBar3DChartItem1, "CreateStackedBar3DChartItem1")
        CreateStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateBar3DChartItem1, CreateFullStackedBar3DChartItem1, CreateManhattanBarChartItem1, CreateSideBySideFullStackedBar3DChartItem1, CreateSideBySideStackedBar3DChartItem1, CreateStackedBar3DChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupCylinderColumn1, "ChartControlCommandGalleryItemGroupCylinderColumn1")
        resources.ApplyResources(CreateCylinderBar3DChartItem1, "CreateCylinderBar3DChartItem1")
        CreateCylinderBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        resources.ApplyResources(CreateCylinderFullStackedBar3DChartItem1, "CreateCylinderFullStackedBar3DChartItem1")
        CreateCylinderFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        resources.ApplyResources(CreateCylinderManhattanBarChartItem1, "CreateCylinderManhattanBarChartItem1")
        CreateCylinderManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        resources.ApplyResources(CreateCylinderSideBySideFullStackedBar3DChartItem1, "CreateCylinderSideBySideFullStackedBar3DChartItem1")
        CreateCylinderSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        resources.ApplyResources(CreateCylinderSideBySideStackedBar3DChartItem1, "CreateCylinderSideBySideStackedBar3DChartItem1")
        CreateCylinderSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        resources.ApplyResources(CreateCylinderStackedBar3DChartItem1, "CreateCylinderStackedBar3DChartItem1")
        CreateCylinderStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupCylinderColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateCylinderBar3DChartItem1, CreateCylinderFullStackedBar3DChartItem1, CreateCylinderManhattanBarChartItem1, CreateCylinderSideBySideFullStackedBar3DChartItem1, CreateCylinderSideBySideStackedBar3DChartItem1, CreateCylinderStackedBar3DChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupConeColumn1, "ChartControlCommandGalleryItemGroupConeColumn1")
        resources.ApplyResources(CreateConeBar3DChartItem1, "CreateConeBar3DChartItem1")
        CreateConeBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        resources.ApplyResources(CreateConeFullStackedBar3DChartItem1, "CreateConeFullStackedBar3DChartItem1")
        CreateConeFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        resources.ApplyResources(CreateConeManhattanBarChartItem1, "CreateConeManhattanBarChartItem1")
        CreateConeManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        resources.ApplyResources(CreateConeSideBySideFullStackedBar3DChartItem1, "CreateConeSideBySideFullStackedBar3DChartItem1")
        CreateConeSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        resources.ApplyResources(CreateConeSideBySideStackedBar3DChartItem1, "CreateConeSideBySideStackedBar3DChartItem1")
        CreateConeSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        resources.ApplyResources(CreateConeStackedBar3DChartItem1, "CreateConeStackedBar3DChartItem1")
        CreateConeStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupConeColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateConeBar3DChartItem1, CreateConeFullStackedBar3DChartItem1, CreateConeManhattanBarChartItem1, CreateConeSideBySideFullStackedBar3DChartItem1, CreateConeSideBySideStackedBar3DChartItem1, CreateConeStackedBar3DChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupPyramidColumn1, "ChartControlCommandGalleryItemGroupPyramidColumn1")
        resources.ApplyResources(CreatePyramidBar3DChartItem1, "CreatePyramidBar3DChartItem1")
        CreatePyramidBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image23"), System.Drawing.Image)
        resources.ApplyResources(CreatePyramidFullStackedBar3DChartItem1, "CreatePyramidFullStackedBar3DChartItem1")
        CreatePyramidFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image24"), System.Drawing.Image)
        resources.ApplyResources(CreatePyramidManhattanBarChartItem1, "CreatePyramidManhattanBarChartItem1")
        CreatePyramidManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image25"), System.Drawing.Image)
        resources.ApplyResources(CreatePyramidSideBySideFullStackedBar3DChartItem1, "CreatePyramidSideBySideFullStackedBar3DChartItem1")
        CreatePyramidSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image26"), System.Drawing.Image)
        resources.ApplyResources(CreatePyramidSideBySideStackedBar3DChartItem1, "CreatePyramidSideBySideStackedBar3DChartItem1")
        CreatePyramidSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image27"), System.Drawing.Image)
        resources.ApplyResources(CreatePyramidStackedBar3DChartItem1, "CreatePyramidStackedBar3DChartItem1")
        CreatePyramidStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image28"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPyramidColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePyramidBar3DChartItem1, CreatePyramidFullStackedBar3DChartItem1, CreatePyramidManhattanBarChartItem1, CreatePyramidSideBySideFullStackedBar3DChartItem1, CreatePyramidSideBySideStackedBar3DChartItem1, CreatePyramidStackedBar3DChartItem1})
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DColumn1, ChartControlCommandGalleryItemGroup3DColumn1, ChartControlCommandGalleryItemGroupCylinderColumn1, ChartControlCommandGalleryItemGroupConeColumn1, ChartControlCommandGalleryItemGroupPyramidColumn1})
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 10
        CType(Me.CommandBarGalleryDropDown1.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown1.Manager = Nothing
        Me.CommandBarGalleryDropDown1.Name = "CommandBarGalleryDropDown1"
        '
        'CommandBarGalleryDropDown2
        '
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 3
        resources.ApplyResources(ChartControlCommandGalleryItemGroup2DLine1, "ChartControlCommandGalleryItemGroup2DLine1")
        resources.ApplyResources(CreateLineChartItem1, "CreateLineChartItem1")
        CreateLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image29"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedLineChartItem1, "CreateFullStackedLineChartItem1")
        CreateFullStackedLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image30"), System.Drawing.Image)
        resources.ApplyResources(CreateScatterLineChartItem1, "CreateScatterLineChartItem1")
        CreateScatterLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image31"), System.Drawing.Image)
        resources.ApplyResources(CreateSplineChartItem1, "CreateSplineChartItem1")
        CreateSplineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image32"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedLineChartItem1, "CreateStackedLineChartItem1")
        CreateStackedLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image33"), System.Drawing.Image)
        resources.ApplyResources(CreateStepLineChartItem1, "CreateStepLineChartItem1")
        CreateStepLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image34"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DLine1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateLineChartItem1, CreateFullStackedLineChartItem1, CreateScatterLineChartItem1, CreateSplineChartItem1, CreateStackedLineChartItem1, CreateStepLineChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroup3DLine1, "ChartControlCommandGalleryItemGroup3DLine1")
        resources.ApplyResources(CreateLine3DChartItem1, "CreateLine3DChartItem1")
        CreateLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image35"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedLine3DChartItem1, "CreateFullStackedLine3DChartItem1")
        CreateFullStackedLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image36"), System.Drawing.Image)
        resources.ApplyResources(CreateSpline3DChartItem1, "CreateSpline3DChartItem1")
        CreateSpline3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image37"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedLine3DChartItem1, "CreateStackedLine3DChartItem1")
        CreateStackedLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image38"), System.Drawing.Image)
        resources.ApplyResources(CreateStepLine3DChartItem1, "CreateStepLine3DChartItem1")
        CreateStepLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image39"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DLine1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateLine3DChartItem1, CreateFullStackedLine3DChartItem1, CreateSpline3DChartItem1, CreateStackedLine3DChartItem1, CreateStepLine3DChartItem1})
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DLine1, ChartControlCommandGalleryItemGroup3DLine1})
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 4
        CType(Me.CommandBarGalleryDropDown2.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown2.Manager = Nothing
        Me.CommandBarGalleryDropDown2.Name = "CommandBarGalleryDropDown2"
        '
        'CommandBarGalleryDropDown3
        '
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 3
        resources.ApplyResources(ChartControlCommandGalleryItemGroup2DPie1, "ChartControlCommandGalleryItemGroup2DPie1")
        resources.ApplyResources(CreatePieChartItem1, "CreatePieChartItem1")
        CreatePieChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image40"), System.Drawing.Image)
        resources.ApplyResources(CreateDoughnutChartItem1, "CreateDoughnutChartItem1")
        CreateDoughnutChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image41"), System.Drawing.Image)
        resources.ApplyResources(CreateNestedDoughnutChartItem1, "CreateNestedDoughnutChartItem1")
        CreateNestedDoughnutChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image42"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DPie1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePieChartItem1, CreateDoughnutChartItem1, CreateNestedDoughnutChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroup3DPie1, "ChartControlCommandGalleryItemGroup3DPie1")
        resources.ApplyResources(CreatePie3DChartItem1, "CreatePie3DChartItem1")
        CreatePie3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image43"), System.Drawing.Image)
        resources.ApplyResources(CreateDoughnut3DChartItem1, "CreateDoughnut3DChartItem1")
        CreateDoughnut3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image44"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DPie1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePie3DChartItem1, CreateDoughnut3DChartItem1})
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DPie1, ChartControlCommandGalleryItemGroup3DPie1})
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 2
        CType(Me.CommandBarGalleryDropDown3.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown3.Manager = Nothing
        Me.CommandBarGalleryDropDown3.Name = "CommandBarGalleryDropDown3"
        '
        'CommandBarGalleryDropDown4
        '
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 3
        resources.ApplyResources(ChartControlCommandGalleryItemGroup2DBar1, "ChartControlCommandGalleryItemGroup2DBar1")
        resources.ApplyResources(CreateRotatedBarChartItem1, "CreateRotatedBarChartItem1")
        CreateRotatedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image45"), System.Drawing.Image)
        resources.ApplyResources(CreateRotatedFullStackedBarChartItem1, "CreateRotatedFullStackedBarChartItem1")
        CreateRotatedFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image46"), System.Drawing.Image)
        resources.ApplyResources(CreateRotatedSideBySideFullStackedBarChartItem1, "CreateRotatedSideBySideFullStackedBarChartItem1")
        CreateRotatedSideBySideFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image47"), System.Drawing.Image)
        resources.ApplyResources(CreateRotatedSideBySideStackedBarChartItem1, "CreateRotatedSideBySideStackedBarChartItem1")
        CreateRotatedSideBySideStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image48"), System.Drawing.Image)
        resources.ApplyResources(CreateRotatedStackedBarChartItem1, "CreateRotatedStackedBarChartItem1")
        CreateRotatedStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image49"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DBar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRotatedBarChartItem1, CreateRotatedFullStackedBarChartItem1, CreateRotatedSideBySideFullStackedBarChartItem1, CreateRotatedSideBySideStackedBarChartItem1, CreateRotatedStackedBarChartItem1})
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DBar1})
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 2
        CType(Me.CommandBarGalleryDropDown4.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown4.Manager = Nothing
        Me.CommandBarGalleryDropDown4.Name = "CommandBarGalleryDropDown4"
        '
        'CommandBarGalleryDropDown5
        '
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 4
        resources.ApplyResources(ChartControlCommandGalleryItemGroup2DArea1, "ChartControlCommandGalleryItemGroup2DArea1")
        resources.ApplyResources(CreateAreaChartItem1, "CreateAreaChartItem1")
        CreateAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image50"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedAreaChartItem1, "CreateFullStackedAreaChartItem1")
        CreateFullStackedAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image51"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedSplineAreaChartItem1, "CreateFullStackedSplineAreaChartItem1")
        CreateFullStackedSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image52"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedStepAreaChartItem1, "CreateFullStackedStepAreaChartItem1")
        CreateFullStackedStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image53"), System.Drawing.Image)
        resources.ApplyResources(CreateSplineAreaChartItem1, "CreateSplineAreaChartItem1")
        CreateSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image54"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedAreaChartItem1, "CreateStackedAreaChartItem1")
        CreateStackedAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image55"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedStepAreaChartItem1, "CreateStackedStepAreaChartItem1")
        CreateStackedStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image56"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedSplineAreaChartItem1, "CreateStackedSplineAreaChartItem1")
        CreateStackedSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image57"), System.Drawing.Image)
        resources.ApplyResources(CreateStepAreaChartItem1, "CreateStepAreaChartItem1")
        CreateStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image58"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DArea1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateAreaChartItem1, CreateFullStackedAreaChartItem1, CreateFullStackedSplineAreaChartItem1, CreateFullStackedStepAreaChartItem1, CreateSplineAreaChartItem1, CreateStackedAreaChartItem1, CreateStackedStepAreaChartItem1, CreateStackedSplineAreaChartItem1, CreateStepAreaChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroup3DArea1, "ChartControlCommandGalleryItemGroup3DArea1")
        resources.ApplyResources(CreateArea3DChartItem1, "CreateArea3DChartItem1")
        CreateArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image59"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedArea3DChartItem1, "CreateFullStackedArea3DChartItem1")
        CreateFullStackedArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image60"), System.Drawing.Image)
        resources.ApplyResources(CreateFullStackedSplineArea3DChartItem1, "CreateFullStackedSplineArea3DChartItem1")
        CreateFullStackedSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image61"), System.Drawing.Image)
        resources.ApplyResources(CreateSplineArea3DChartItem1, "CreateSplineArea3DChartItem1")
        CreateSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image62"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedArea3DChartItem1, "CreateStackedArea3DChartItem1")
        CreateStackedArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image63"), System.Drawing.Image)
        resources.ApplyResources(CreateStackedSplineArea3DChartItem1, "CreateStackedSplineArea3DChartItem1")
        CreateStackedSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image64"), System.Drawing.Image)
        resources.ApplyResources(CreateStepArea3DChartItem1, "CreateStepArea3DChartItem1")
        CreateStepArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image65"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DArea1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateArea3DChartItem1, CreateFullStackedArea3DChartItem1, CreateFullStackedSplineArea3DChartItem1, CreateSplineArea3DChartItem1, CreateStackedArea3DChartItem1, CreateStackedSplineArea3DChartItem1, CreateStepArea3DChartItem1})
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DArea1, ChartControlCommandGalleryItemGroup3DArea1})
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 5
        CType(Me.CommandBarGalleryDropDown5.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown5.Manager = Nothing
        Me.CommandBarGalleryDropDown5.Name = "CommandBarGalleryDropDown5"
        '
        'CommandBarGalleryDropDown6
        '
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 4
        resources.ApplyResources(ChartControlCommandGalleryItemGroupPoint1, "ChartControlCommandGalleryItemGroupPoint1")
        resources.ApplyResources(CreatePointChartItem1, "CreatePointChartItem1")
        CreatePointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image66"), System.Drawing.Image)
        resources.ApplyResources(CreateBubbleChartItem1, "CreateBubbleChartItem1")
        CreateBubbleChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image67"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPoint1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePointChartItem1, CreateBubbleChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupFunnel1, "ChartControlCommandGalleryItemGroupFunnel1")
        resources.ApplyResources(CreateFunnelChartItem1, "CreateFunnelChartItem1")
        CreateFunnelChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image68"), System.Drawing.Image)
        resources.ApplyResources(CreateFunnel3DChartItem1, "CreateFunnel3DChartItem1")
        CreateFunnel3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image69"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupFunnel1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateFunnelChartItem1, CreateFunnel3DChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupFinancial1, "ChartControlCommandGalleryItemGroupFinancial1")
        resources.ApplyResources(CreateStockChartItem1, "CreateStockChartItem1")
        CreateStockChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image70"), System.Drawing.Image)
        resources.ApplyResources(CreateCandleStickChartItem1, "CreateCandleStickChartItem1")
        CreateCandleStickChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image71"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupFinancial1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateStockChartItem1, CreateCandleStickChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupRadar1, "ChartControlCommandGalleryItemGroupRadar1")
        resources.ApplyResources(CreateRadarPointChartItem1, "CreateRadarPointChartItem1")
        CreateRadarPointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image72"), System.Drawing.Image)
        resources.ApplyResources(CreateRadarLineChartItem1, "CreateRadarLineChartItem1")
        CreateRadarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image73"), System.Drawing.Image)
        resources.ApplyResources(CreateRadarAreaChartItem1, "CreateRadarAreaChartItem1")
        CreateRadarAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image74"), System.Drawing.Image)
        resources.ApplyResources(CreateRadarRangeAreaChartItem1, "CreateRadarRangeAreaChartItem1")
        CreateRadarRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image75"), System.Drawing.Image)
        resources.ApplyResources(CreateScatterRadarLineChartItem1, "CreateScatterRadarLineChartItem1")
        CreateScatterRadarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image76"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupRadar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRadarPointChartItem1, CreateRadarLineChartItem1, CreateRadarAreaChartItem1, CreateRadarRangeAreaChartItem1, CreateScatterRadarLineChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupPolar1, "ChartControlCommandGalleryItemGroupPolar1")
        resources.ApplyResources(CreatePolarPointChartItem1, "CreatePolarPointChartItem1")
        CreatePolarPointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image77"), System.Drawing.Image)
        resources.ApplyResources(CreatePolarLineChartItem1, "CreatePolarLineChartItem1")
        CreatePolarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image78"), System.Drawing.Image)
        resources.ApplyResources(CreatePolarAreaChartItem1, "CreatePolarAreaChartItem1")
        CreatePolarAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image79"), System.Drawing.Image)
        resources.ApplyResources(CreatePolarRangeAreaChartItem1, "CreatePolarRangeAreaChartItem1")
        CreatePolarRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image80"), System.Drawing.Image)
        resources.ApplyResources(CreateScatterPolarLineChartItem1, "CreateScatterPolarLineChartItem1")
        CreateScatterPolarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image81"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPolar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePolarPointChartItem1, CreatePolarLineChartItem1, CreatePolarAreaChartItem1, CreatePolarRangeAreaChartItem1, CreateScatterPolarLineChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupRange1, "ChartControlCommandGalleryItemGroupRange1")
        resources.ApplyResources(CreateRangeBarChartItem1, "CreateRangeBarChartItem1")
        CreateRangeBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image82"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideRangeBarChartItem1, "CreateSideBySideRangeBarChartItem1")
        CreateSideBySideRangeBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image83"), System.Drawing.Image)
        resources.ApplyResources(CreateRangeAreaChartItem1, "CreateRangeAreaChartItem1")
        CreateRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image84"), System.Drawing.Image)
        resources.ApplyResources(CreateRangeArea3DChartItem1, "CreateRangeArea3DChartItem1")
        CreateRangeArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image85"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupRange1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRangeBarChartItem1, CreateSideBySideRangeBarChartItem1, CreateRangeAreaChartItem1, CreateRangeArea3DChartItem1})
        resources.ApplyResources(ChartControlCommandGalleryItemGroupGantt1, "ChartControlCommandGalleryItemGroupGantt1")
        resources.ApplyResources(CreateGanttChartItem1, "CreateGanttChartItem1")
        CreateGanttChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image86"), System.Drawing.Image)
        resources.ApplyResources(CreateSideBySideGanttChartItem1, "CreateSideBySideGanttChartItem1")
        CreateSideBySideGanttChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image87"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupGantt1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateGanttChartItem1, CreateSideBySideGanttChartItem1})
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroupPoint1, ChartControlCommandGalleryItemGroupFunnel1, ChartControlCommandGalleryItemGroupFinancial1, ChartControlCommandGalleryItemGroupRadar1, ChartControlCommandGalleryItemGroupPolar1, ChartControlCommandGalleryItemGroupRange1, ChartControlCommandGalleryItemGroupGantt1})
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(32, 32)
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 9
        CType(Me.CommandBarGalleryDropDown6.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown6.Manager = Nothing
        Me.CommandBarGalleryDropDown6.Name = "CommandBarGalleryDropDown6"
        '
        'CommandBarGalleryDropDown7
        '
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).AllowFilter = False
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Hovered.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Pressed.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemCaptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Hovered.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Hovered.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Normal.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Normal.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Pressed.Options.UseFont = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Pressed.Options.UseTextOptions = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).Appearance.ItemDescriptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ColumnCount = 1
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ImageSize = New System.Drawing.Size(160, 10)
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.ZoomInside
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ItemImageLocation = DevExpress.Utils.Locations.Top
        SkinPaddingEdges1.Bottom = -3
        SkinPaddingEdges1.Top = -3
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ItemImagePadding = SkinPaddingEdges1
        SkinPaddingEdges2.Bottom = -3
        SkinPaddingEdges2.Top = -3
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ItemTextPadding = SkinPaddingEdges2
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).RowCount = 10
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ShowGroupCaption = False
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.BaseGallery).ShowItemText = True
        CType(Me.CommandBarGalleryDropDown7.Gallery, DevExpress.XtraBars.Ribbon.Gallery.StandaloneGallery).ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown7.Manager = Nothing
        Me.CommandBarGalleryDropDown7.Name = "CommandBarGalleryDropDown7"
        '
        'ScaduleNotify
        '
        Me.ScaduleNotify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        resources.ApplyResources(Me.ScaduleNotify, "ScaduleNotify")
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Name = "RibbonPage2"
        resources.ApplyResources(Me.RibbonPage2, "RibbonPage2")
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Name = "RibbonPage1"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.MdiParent = Me
        Me.XtraTabbedMdiManager1.UseFormIconAsPageImage = DevExpress.Utils.DefaultBoolean.[True]
        '
        'AutoHideContainer1
        '
        resources.ApplyResources(Me.AutoHideContainer1, "AutoHideContainer1")
        Me.AutoHideContainer1.Name = "AutoHideContainer1"
        '
        'Infobox
        '
        resources.ApplyResources(Me.Infobox, "Infobox")
        Me.Infobox.MenuManager = Me.MainRibbon
        Me.Infobox.Name = "Infobox"
        Me.Infobox.Properties.ReadOnly = True
        '
        'MainForm
        '
        Me.AllowDrop = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Infobox)
        Me.Controls.Add(Me.ManagerDashboardBSV)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.MainRibbon)
        Me.IsMdiContainer = True
        Me.Name = "MainForm"
        Me.Ribbon = Me.MainRibbon
        Me.StatusBar = Me.RibbonStatusBar1
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.FiscalYearRepoCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManagerDashboardBSV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManagerDashboardBSV.ResumeLayout(False)
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Infobox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
