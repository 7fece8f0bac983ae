<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartDemoModule
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartControlCommandGalleryItemGroup2DColumn1 As DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DColumn = New DevExpress.XtraCharts.UI.ChartControlCommandGalleryItemGroup2DColumn()
        Dim CreateBarChartItem1 As DevExpress.XtraCharts.UI.CreateBarChartItem = New DevExpress.XtraCharts.UI.CreateBarChartItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartDemoModule))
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
        Dim SkinPaddingEdges2 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        Dim SkinPaddingEdges1 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        Me.MainRibbon = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.CreateBarBaseItem1 = New DevExpress.XtraCharts.UI.CreateBarBaseItem()
        Me.CommandBarGalleryDropDown1 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CreateLineBaseItem1 = New DevExpress.XtraCharts.UI.CreateLineBaseItem()
        Me.CommandBarGalleryDropDown2 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CreatePieBaseItem1 = New DevExpress.XtraCharts.UI.CreatePieBaseItem()
        Me.CommandBarGalleryDropDown3 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CreateRotatedBarBaseItem1 = New DevExpress.XtraCharts.UI.CreateRotatedBarBaseItem()
        Me.CommandBarGalleryDropDown4 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CreateAreaBaseItem1 = New DevExpress.XtraCharts.UI.CreateAreaBaseItem()
        Me.CommandBarGalleryDropDown5 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.CreateOtherSeriesTypesBaseItem1 = New DevExpress.XtraCharts.UI.CreateOtherSeriesTypesBaseItem()
        Me.CommandBarGalleryDropDown6 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.ChangePaletteGalleryBaseItem1 = New DevExpress.XtraCharts.UI.ChangePaletteGalleryBaseItem()
        Me.CommandBarGalleryDropDown7 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown(Me.components)
        Me.ChangeAppearanceGalleryBaseItem1 = New DevExpress.XtraCharts.UI.ChangeAppearanceGalleryBaseItem()
        Me.RunDesignerChartItem1 = New DevExpress.XtraCharts.UI.RunDesignerChartItem()
        Me.SaveAsTemplateChartItem1 = New DevExpress.XtraCharts.UI.SaveAsTemplateChartItem()
        Me.LoadTemplateChartItem1 = New DevExpress.XtraCharts.UI.LoadTemplateChartItem()
        Me.PrintPreviewChartItem1 = New DevExpress.XtraCharts.UI.PrintPreviewChartItem()
        Me.PrintChartItem1 = New DevExpress.XtraCharts.UI.PrintChartItem()
        Me.CreateExportBaseItem1 = New DevExpress.XtraCharts.UI.CreateExportBaseItem()
        Me.ExportToPDFChartItem1 = New DevExpress.XtraCharts.UI.ExportToPDFChartItem()
        Me.ExportToHTMLChartItem1 = New DevExpress.XtraCharts.UI.ExportToHTMLChartItem()
        Me.ExportToMHTChartItem1 = New DevExpress.XtraCharts.UI.ExportToMHTChartItem()
        Me.ExportToXLSChartItem1 = New DevExpress.XtraCharts.UI.ExportToXLSChartItem()
        Me.ExportToXLSXChartItem1 = New DevExpress.XtraCharts.UI.ExportToXLSXChartItem()
        Me.ExportToRTFChartItem1 = New DevExpress.XtraCharts.UI.ExportToRTFChartItem()
        Me.CreateExportToImageBaseItem1 = New DevExpress.XtraCharts.UI.CreateExportToImageBaseItem()
        Me.ExportToBMPChartItem1 = New DevExpress.XtraCharts.UI.ExportToBMPChartItem()
        Me.ExportToGIFChartItem1 = New DevExpress.XtraCharts.UI.ExportToGIFChartItem()
        Me.ExportToJPEGChartItem1 = New DevExpress.XtraCharts.UI.ExportToJPEGChartItem()
        Me.ExportToPNGChartItem1 = New DevExpress.XtraCharts.UI.ExportToPNGChartItem()
        Me.ExportToTIFFChartItem1 = New DevExpress.XtraCharts.UI.ExportToTIFFChartItem()
        Me.SaveToDbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteFromDbBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.RefreshBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ChartRibbonPageCategory1 = New DevExpress.XtraCharts.UI.ChartRibbonPageCategory()
        Me.CreateChartRibbonPage1 = New DevExpress.XtraCharts.UI.CreateChartRibbonPage()
        Me.ChartTypeRibbonPageGroup1 = New DevExpress.XtraCharts.UI.ChartTypeRibbonPageGroup()
        Me.ChartAppearanceRibbonPageGroup1 = New DevExpress.XtraCharts.UI.ChartAppearanceRibbonPageGroup()
        Me.CreateChartOtherRibbonPage1 = New DevExpress.XtraCharts.UI.CreateChartOtherRibbonPage()
        Me.ChartWizardRibbonPageGroup1 = New DevExpress.XtraCharts.UI.ChartWizardRibbonPageGroup()
        Me.ChartTemplatesRibbonPageGroup1 = New DevExpress.XtraCharts.UI.ChartTemplatesRibbonPageGroup()
        Me.ChartPrintExportRibbonPageGroup1 = New DevExpress.XtraCharts.UI.ChartPrintExportRibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ChartBarMnage = New DevExpress.XtraCharts.UI.ChartBarController(Me.components)
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBarGalleryDropDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartBarMnage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainRibbon
        '
        Me.MainRibbon.ExpandCollapseItem.Id = 0
        Me.MainRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainRibbon.ExpandCollapseItem, Me.CreateBarBaseItem1, Me.CreateLineBaseItem1, Me.CreatePieBaseItem1, Me.CreateRotatedBarBaseItem1, Me.CreateAreaBaseItem1, Me.CreateOtherSeriesTypesBaseItem1, Me.ChangePaletteGalleryBaseItem1, Me.ChangeAppearanceGalleryBaseItem1, Me.RunDesignerChartItem1, Me.SaveAsTemplateChartItem1, Me.LoadTemplateChartItem1, Me.PrintPreviewChartItem1, Me.PrintChartItem1, Me.CreateExportBaseItem1, Me.ExportToPDFChartItem1, Me.ExportToHTMLChartItem1, Me.ExportToMHTChartItem1, Me.ExportToXLSChartItem1, Me.ExportToXLSXChartItem1, Me.ExportToRTFChartItem1, Me.ExportToBMPChartItem1, Me.ExportToGIFChartItem1, Me.ExportToJPEGChartItem1, Me.ExportToPNGChartItem1, Me.ExportToTIFFChartItem1, Me.CreateExportToImageBaseItem1, Me.SaveToDbBTN, Me.DeleteFromDbBTN, Me.RefreshBTN})
        Me.MainRibbon.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.MaxItemId = 31
        Me.MainRibbon.Name = "MainRibbon"
        Me.MainRibbon.PageCategories.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageCategory() {Me.ChartRibbonPageCategory1})
        Me.MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.MainRibbon.ShowQatLocationSelector = False
        Me.MainRibbon.ShowToolbarCustomizeItem = False
        Me.MainRibbon.Size = New System.Drawing.Size(756, 143)
        Me.MainRibbon.Toolbar.ShowCustomizeItem = False
        Me.MainRibbon.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.MainRibbon.TransparentEditorsMode = DevExpress.Utils.DefaultBoolean.[False]
        '
        'CreateBarBaseItem1
        '
        Me.CreateBarBaseItem1.Caption = "ستونی"
        Me.CreateBarBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown1
        Me.CreateBarBaseItem1.Enabled = False
        Me.CreateBarBaseItem1.Id = 1
        Me.CreateBarBaseItem1.Name = "CreateBarBaseItem1"
        '
        'CommandBarGalleryDropDown1
        '
        Me.CommandBarGalleryDropDown1.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown1.Gallery.ColumnCount = 4
        ChartControlCommandGalleryItemGroup2DColumn1.Caption = "2-D Column"
        CreateBarChartItem1.Caption = "Clustered Column"
        CreateBarChartItem1.Description = "Compare values across categories by using vertical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use " &
    "it when the order of categories is not important or for displaying item counts s" &
    "uch as a histogram."
        CreateBarChartItem1.Hint = "Compare values across categories by using vertical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use " &
    "it when the order of categories is not important or for displaying item counts s" &
    "uch as a histogram."
        CreateBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CreateFullStackedBarChartItem1.Caption = "100% Stacked Column"
        CreateFullStackedBarChartItem1.Description = "Compare the percentage that each value contributes to a total across categories by" &
    " using vertical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize the proportion of each data series."
        CreateFullStackedBarChartItem1.Hint = "Compare the percentage that each value contributes to a total across categories by" &
    " using vertical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize the proportion of each data series."
        CreateFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        CreateSideBySideFullStackedBarChartItem1.Caption = "Clustered 100% Stacked Column"
        CreateSideBySideFullStackedBarChartItem1.Description = "Combine the advantages of both the 100% Stacked Column and Clustered Column chart" &
    " types, so that you can stack different columns, and combine them into groups acr" &
    "oss the same axis value."
        CreateSideBySideFullStackedBarChartItem1.Hint = "Combine the advantages of both the 100% Stacked Column and Clustered Column chart" &
    " types, so that you can stack different columns, and combine them into groups acr" &
    "oss the same axis value."
        CreateSideBySideFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        CreateSideBySideStackedBarChartItem1.Caption = "Clustered Stacked Column"
        CreateSideBySideStackedBarChartItem1.Description = "Combine the advantages of both the Stacked Column and Clustered Column chart types," &
    " so that you can stack different columns, and combine them into groups across the" &
    " same axis value."
        CreateSideBySideStackedBarChartItem1.Hint = "Combine the advantages of both the Stacked Column and Clustered Column chart types," &
    " so that you can stack different columns, and combine them into groups across the" &
    " same axis value."
        CreateSideBySideStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        CreateStackedBarChartItem1.Caption = "Stacked Column"
        CreateStackedBarChartItem1.Description = "Compare the contribution of each value to a total across categories by using vert" &
    "ical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize the total across series " &
    "for one category."
        CreateStackedBarChartItem1.Hint = "Compare the contribution of each value to a total across categories by using vert" &
    "ical rectangles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize the total across series " &
    "for one category."
        CreateStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateBarChartItem1, CreateFullStackedBarChartItem1, CreateSideBySideFullStackedBarChartItem1, CreateSideBySideStackedBarChartItem1, CreateStackedBarChartItem1})
        ChartControlCommandGalleryItemGroup3DColumn1.Caption = "3-D Column"
        CreateBar3DChartItem1.Caption = "3-D Clustered Column"
        CreateBar3DChartItem1.Description = "Compare values across categories and display clustered columns in 3-D format."
        CreateBar3DChartItem1.Hint = "Compare values across categories and display clustered columns in 3-D format."
        CreateBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        CreateFullStackedBar3DChartItem1.Caption = "100% Stacked Column in 3-D"
        CreateFullStackedBar3DChartItem1.Description = "Compare the percentage each value contributes to a total across categories and disp" &
    "lay 100% stacked columns in 3-D format."
        CreateFullStackedBar3DChartItem1.Hint = "Compare the percentage each value contributes to a total across categories and disp" &
    "lay 100% stacked columns in 3-D format."
        CreateFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        CreateManhattanBarChartItem1.Caption = "3-D Column"
        CreateManhattanBarChartItem1.Description = "Compare values across categories and across series on three axes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it when" &
    " the categories and series are equally important."
        CreateManhattanBarChartItem1.Hint = "Compare values across categories and across series on three axes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it when" &
    " the categories and series are equally important."
        CreateManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        CreateSideBySideFullStackedBar3DChartItem1.Caption = "Clustered 100% Stacked Column in 3-D"
        CreateSideBySideFullStackedBar3DChartItem1.Description = "Combine the advantages of both the 100% Stacked Column and Clustered Column chart" &
    " types in 3-D format, so that you can stack different columns, and combine them i" &
    "nto groups across the same axis value."
        CreateSideBySideFullStackedBar3DChartItem1.Hint = "Combine the advantages of both the 100% Stacked Column and Clustered Column chart" &
    " types in 3-D format, so that you can stack different columns, and combine them i" &
    "nto groups across the same axis value."
        CreateSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        CreateSideBySideStackedBar3DChartItem1.Caption = "Clustered Stacked Column in 3-D"
        CreateSideBySideStackedBar3DChartItem1.Description = "Combine the advantages of both the Stacked Column and Clustered Column chart types " &
    "in 3-D format, so that you can stack different columns, and combine them into gro" &
    "ups across the same axis value."
        CreateSideBySideStackedBar3DChartItem1.Hint = "Combine the advantages of both the Stacked Column and Clustered Column chart types " &
    "in 3-D format, so that you can stack different columns, and combine them into gro" &
    "ups across the same axis value."
        CreateSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        CreateStackedBar3DChartItem1.Caption = "Stacked Column in 3-D"
        CreateStackedBar3DChartItem1.Description = "Compare the contribution of each value to a total across categories and display stac" &
    "ked columns in 3-D format."
        CreateStackedBar3DChartItem1.Hint = "Compare the contribution of each value to a total across categories and display stac" &
    "ked columns in 3-D format."
        CreateStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateBar3DChartItem1, CreateFullStackedBar3DChartItem1, CreateManhattanBarChartItem1, CreateSideBySideFullStackedBar3DChartItem1, CreateSideBySideStackedBar3DChartItem1, CreateStackedBar3DChartItem1})
        ChartControlCommandGalleryItemGroupCylinderColumn1.Caption = "Cylinder"
        CreateCylinderBar3DChartItem1.Caption = "Clustered Cylinder"
        CreateCylinderBar3DChartItem1.Description = "Compare values across categories."
        CreateCylinderBar3DChartItem1.Hint = "Compare values across categories."
        CreateCylinderBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        CreateCylinderFullStackedBar3DChartItem1.Caption = "100% Stacked Cylinder"
        CreateCylinderFullStackedBar3DChartItem1.Description = "Compare the percentage each value contributes to a total across categories."
        CreateCylinderFullStackedBar3DChartItem1.Hint = "Compare the percentage each value contributes to a total across categories."
        CreateCylinderFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        CreateCylinderManhattanBarChartItem1.Caption = "3-D Cylinder"
        CreateCylinderManhattanBarChartItem1.Description = "Compare values across categories and across series and display a cylinder chart on " &
    "three axes."
        CreateCylinderManhattanBarChartItem1.Hint = "Compare values across categories and across series and display a cylinder chart on " &
    "three axes."
        CreateCylinderManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        CreateCylinderSideBySideFullStackedBar3DChartItem1.Caption = "Clustered 100% Stacked Cylinder"
        CreateCylinderSideBySideFullStackedBar3DChartItem1.Description = "Combine the advantages of both the 100% Stacked Cylinder and Clustered Cylinder cha" &
    "rt types, so that you can stack different cylinders, and combine them into groups" &
    " across the same axis value."
        CreateCylinderSideBySideFullStackedBar3DChartItem1.Hint = "Combine the advantages of both the 100% Stacked Cylinder and Clustered Cylinder cha" &
    "rt types, so that you can stack different cylinders, and combine them into groups" &
    " across the same axis value."
        CreateCylinderSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        CreateCylinderSideBySideStackedBar3DChartItem1.Caption = "Clustered Stacked Cylinder"
        CreateCylinderSideBySideStackedBar3DChartItem1.Description = "Combine the advantages of both the Stacked Cylinder and Clustered Cylinder chart ty" &
    "pes, so that you can stack different cylinders, and combine them into groups acro" &
    "ss the same axis value."
        CreateCylinderSideBySideStackedBar3DChartItem1.Hint = "Combine the advantages of both the Stacked Cylinder and Clustered Cylinder chart ty" &
    "pes, so that you can stack different cylinders, and combine them into groups acro" &
    "ss the same axis value."
        CreateCylinderSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        CreateCylinderStackedBar3DChartItem1.Caption = "Stacked Cylinder"
        CreateCylinderStackedBar3DChartItem1.Description = "Compare the contribution of each value to a total across categories."
        CreateCylinderStackedBar3DChartItem1.Hint = "Compare the contribution of each value to a total across categories."
        CreateCylinderStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupCylinderColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateCylinderBar3DChartItem1, CreateCylinderFullStackedBar3DChartItem1, CreateCylinderManhattanBarChartItem1, CreateCylinderSideBySideFullStackedBar3DChartItem1, CreateCylinderSideBySideStackedBar3DChartItem1, CreateCylinderStackedBar3DChartItem1})
        ChartControlCommandGalleryItemGroupConeColumn1.Caption = "Cone"
        CreateConeBar3DChartItem1.Caption = "Clustered Cone"
        CreateConeBar3DChartItem1.Description = "Compare values across categories."
        CreateConeBar3DChartItem1.Hint = "Compare values across categories."
        CreateConeBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        CreateConeFullStackedBar3DChartItem1.Caption = "100% Stacked Cone"
        CreateConeFullStackedBar3DChartItem1.Description = "Compare the percentage each value contributes to a total across categories."
        CreateConeFullStackedBar3DChartItem1.Hint = "Compare the percentage each value contributes to a total across categories."
        CreateConeFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        CreateConeManhattanBarChartItem1.Caption = "3-D Cone"
        CreateConeManhattanBarChartItem1.Description = "Compare values across categories and across series and display a cone chart on three" &
    " axes."
        CreateConeManhattanBarChartItem1.Hint = "Compare values across categories and across series and display a cone chart on three" &
    " axes."
        CreateConeManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        CreateConeSideBySideFullStackedBar3DChartItem1.Caption = "Clustered 100% Stacked Cone"
        CreateConeSideBySideFullStackedBar3DChartItem1.Description = "Combine the advantages of both the 100% Stacked Cone and Clustered Cone chart typ" &
    "es, so that you can stack different cones, and combine them into groups across th" &
    "e same axis value."
        CreateConeSideBySideFullStackedBar3DChartItem1.Hint = "Combine the advantages of both the 100% Stacked Cone and Clustered Cone chart typ" &
    "es, so that you can stack different cones, and combine them into groups across th" &
    "e same axis value."
        CreateConeSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        CreateConeSideBySideStackedBar3DChartItem1.Caption = "Clustered Stacked Cone"
        CreateConeSideBySideStackedBar3DChartItem1.Description = "Combine the advantages of both the Stacked Cone and Clustered Cone chart types, so " &
    "that you can stack different cones, and combine them into groups across the same " &
    "axis value."
        CreateConeSideBySideStackedBar3DChartItem1.Hint = "Combine the advantages of both the Stacked Cone and Clustered Cone chart types, so " &
    "that you can stack different cones, and combine them into groups across the same " &
    "axis value."
        CreateConeSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        CreateConeStackedBar3DChartItem1.Caption = "Stacked Cone"
        CreateConeStackedBar3DChartItem1.Description = "Compare the contribution of each value to a total across categories."
        CreateConeStackedBar3DChartItem1.Hint = "Compare the contribution of each value to a total across categories."
        CreateConeStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupConeColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateConeBar3DChartItem1, CreateConeFullStackedBar3DChartItem1, CreateConeManhattanBarChartItem1, CreateConeSideBySideFullStackedBar3DChartItem1, CreateConeSideBySideStackedBar3DChartItem1, CreateConeStackedBar3DChartItem1})
        ChartControlCommandGalleryItemGroupPyramidColumn1.Caption = "Pyramid"
        CreatePyramidBar3DChartItem1.Caption = "Clustered Pyramid"
        CreatePyramidBar3DChartItem1.Description = "Compare values across categories."
        CreatePyramidBar3DChartItem1.Hint = "Compare values across categories."
        CreatePyramidBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image23"), System.Drawing.Image)
        CreatePyramidFullStackedBar3DChartItem1.Caption = "100% Stacked Pyramid"
        CreatePyramidFullStackedBar3DChartItem1.Description = "Compare the percentage each value contributes to a total across categories."
        CreatePyramidFullStackedBar3DChartItem1.Hint = "Compare the percentage each value contributes to a total across categories."
        CreatePyramidFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image24"), System.Drawing.Image)
        CreatePyramidManhattanBarChartItem1.Caption = "3-D Pyramid"
        CreatePyramidManhattanBarChartItem1.Description = "Compare values across categories and across series and display a pyramid chart on th" &
    "ree axes."
        CreatePyramidManhattanBarChartItem1.Hint = "Compare values across categories and across series and display a pyramid chart on th" &
    "ree axes."
        CreatePyramidManhattanBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image25"), System.Drawing.Image)
        CreatePyramidSideBySideFullStackedBar3DChartItem1.Caption = "Clustered 100% Stacked Pyramid"
        CreatePyramidSideBySideFullStackedBar3DChartItem1.Description = "Combine the advantages of both the 100% Stacked Pyramid and Clustered Pyramid char" &
    "t types, so that you can stack different pyramids, and combine them into groups a" &
    "cross the same axis value."
        CreatePyramidSideBySideFullStackedBar3DChartItem1.Hint = "Combine the advantages of both the 100% Stacked Pyramid and Clustered Pyramid char" &
    "t types, so that you can stack different pyramids, and combine them into groups a" &
    "cross the same axis value."
        CreatePyramidSideBySideFullStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image26"), System.Drawing.Image)
        CreatePyramidSideBySideStackedBar3DChartItem1.Caption = "Clustered Stacked Pyramid"
        CreatePyramidSideBySideStackedBar3DChartItem1.Description = "Combine the advantages of both the Stacked Pyramid and Clustered Pyramid chart typ" &
    "es, so that you can stack different pyramids, and combine them into groups across" &
    " the same axis value."
        CreatePyramidSideBySideStackedBar3DChartItem1.Hint = "Combine the advantages of both the Stacked Pyramid and Clustered Pyramid chart typ" &
    "es, so that you can stack different pyramids, and combine them into groups across" &
    " the same axis value."
        CreatePyramidSideBySideStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image27"), System.Drawing.Image)
        CreatePyramidStackedBar3DChartItem1.Caption = "Stacked Pyramid"
        CreatePyramidStackedBar3DChartItem1.Description = "Compare the contribution of each value to a total across categories."
        CreatePyramidStackedBar3DChartItem1.Hint = "Compare the contribution of each value to a total across categories."
        CreatePyramidStackedBar3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image28"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPyramidColumn1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePyramidBar3DChartItem1, CreatePyramidFullStackedBar3DChartItem1, CreatePyramidManhattanBarChartItem1, CreatePyramidSideBySideFullStackedBar3DChartItem1, CreatePyramidSideBySideStackedBar3DChartItem1, CreatePyramidStackedBar3DChartItem1})
        Me.CommandBarGalleryDropDown1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DColumn1, ChartControlCommandGalleryItemGroup3DColumn1, ChartControlCommandGalleryItemGroupCylinderColumn1, ChartControlCommandGalleryItemGroupConeColumn1, ChartControlCommandGalleryItemGroupPyramidColumn1})
        Me.CommandBarGalleryDropDown1.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown1.Gallery.RowCount = 10
        Me.CommandBarGalleryDropDown1.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown1.Name = "CommandBarGalleryDropDown1"
        Me.CommandBarGalleryDropDown1.Ribbon = Me.MainRibbon
        '
        'CreateLineBaseItem1
        '
        Me.CreateLineBaseItem1.Caption = "خطی"
        Me.CreateLineBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown2
        Me.CreateLineBaseItem1.Enabled = False
        Me.CreateLineBaseItem1.Id = 2
        Me.CreateLineBaseItem1.Name = "CreateLineBaseItem1"
        '
        'CommandBarGalleryDropDown2
        '
        Me.CommandBarGalleryDropDown2.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown2.Gallery.ColumnCount = 3
        ChartControlCommandGalleryItemGroup2DLine1.Caption = "2-D Line"
        CreateLineChartItem1.Caption = "Line"
        CreateLineChartItem1.Description = "Displays trend overtime (dates, years) or ordered categories. Useful when there " &
    "are many data points and the order is important."
        CreateLineChartItem1.Hint = "Displays trend overtime (dates, years) or ordered categories. Useful when there " &
    "are many data points and the order is important."
        CreateLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image29"), System.Drawing.Image)
        CreateFullStackedLineChartItem1.Caption = "100% Stacked Line"
        CreateFullStackedLineChartItem1.Description = "Displays the trend of the percentage each value contributes over time or ordered cat" &
    "egories."
        CreateFullStackedLineChartItem1.Hint = "Displays the trend of the percentage each value contributes over time or ordered cat" &
    "egories."
        CreateFullStackedLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image30"), System.Drawing.Image)
        CreateScatterLineChartItem1.Caption = "Scatter Line"
        CreateScatterLineChartItem1.Description = "Represent series points in the same order that they have in the collection."
        CreateScatterLineChartItem1.Hint = "Represent series points in the same order that they have in the collection."
        CreateScatterLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image31"), System.Drawing.Image)
        CreateSplineChartItem1.Caption = "Spline"
        CreateSplineChartItem1.Description = "Plot a fitted curve through each data point in a series."
        CreateSplineChartItem1.Hint = "Plot a fitted curve through each data point in a series."
        CreateSplineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image32"), System.Drawing.Image)
        CreateStackedLineChartItem1.Caption = "Stacked Line"
        CreateStackedLineChartItem1.Description = "Displays the trend of the contribution of each value over time or ordered categorie" &
    "s."
        CreateStackedLineChartItem1.Hint = "Displays the trend of the contribution of each value over time or ordered categorie" &
    "s."
        CreateStackedLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image33"), System.Drawing.Image)
        CreateStepLineChartItem1.Caption = "Step Line"
        CreateStepLineChartItem1.Description = "Show to what extent values have changed for different points in the same series."
        CreateStepLineChartItem1.Hint = "Show to what extent values have changed for different points in the same series."
        CreateStepLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image34"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DLine1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateLineChartItem1, CreateFullStackedLineChartItem1, CreateScatterLineChartItem1, CreateSplineChartItem1, CreateStackedLineChartItem1, CreateStepLineChartItem1})
        ChartControlCommandGalleryItemGroup3DLine1.Caption = "3-D Line"
        CreateLine3DChartItem1.Caption = "3-D Line"
        CreateLine3DChartItem1.Description = "Displays each row or column of data as a 3-D ribbon on three axes."
        CreateLine3DChartItem1.Hint = "Displays each row or column of data as a 3-D ribbon on three axes."
        CreateLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image35"), System.Drawing.Image)
        CreateFullStackedLine3DChartItem1.Caption = "100% Stacked Line in 3-D"
        CreateFullStackedLine3DChartItem1.Description = "Displays all series stacked and is useful when it is necessary to compare how much " &
    "each series adds to the total aggregate value for specific arguments (as percents" &
    ")."
        CreateFullStackedLine3DChartItem1.Hint = "Displays all series stacked and is useful when it is necessary to compare how much " &
    "each series adds to the total aggregate value for specific arguments (as percents" &
    ")."
        CreateFullStackedLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image36"), System.Drawing.Image)
        CreateSpline3DChartItem1.Caption = "3-D Spline"
        CreateSpline3DChartItem1.Description = "Plot a fitted curve through each data point in a series."
        CreateSpline3DChartItem1.Hint = "Plot a fitted curve through each data point in a series."
        CreateSpline3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image37"), System.Drawing.Image)
        CreateStackedLine3DChartItem1.Caption = "Stacked Line in 3-D"
        CreateStackedLine3DChartItem1.Description = "Displays all points from different series in a stacked manner and is useful when it " &
    "is necessary to compare how much each series adds to the total aggregate value fo" &
    "r specific arguments."
        CreateStackedLine3DChartItem1.Hint = "Displays all points from different series in a stacked manner and is useful when it " &
    "is necessary to compare how much each series adds to the total aggregate value fo" &
    "r specific arguments."
        CreateStackedLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image38"), System.Drawing.Image)
        CreateStepLine3DChartItem1.Caption = "Step Line in 3-D"
        CreateStepLine3DChartItem1.Description = "Show to what extent values have changed for different points in the same series."
        CreateStepLine3DChartItem1.Hint = "Show to what extent values have changed for different points in the same series."
        CreateStepLine3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image39"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DLine1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateLine3DChartItem1, CreateFullStackedLine3DChartItem1, CreateSpline3DChartItem1, CreateStackedLine3DChartItem1, CreateStepLine3DChartItem1})
        Me.CommandBarGalleryDropDown2.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DLine1, ChartControlCommandGalleryItemGroup3DLine1})
        Me.CommandBarGalleryDropDown2.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown2.Gallery.RowCount = 4
        Me.CommandBarGalleryDropDown2.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown2.Name = "CommandBarGalleryDropDown2"
        Me.CommandBarGalleryDropDown2.Ribbon = Me.MainRibbon
        '
        'CreatePieBaseItem1
        '
        Me.CreatePieBaseItem1.Caption = "دایره ای"
        Me.CreatePieBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown3
        Me.CreatePieBaseItem1.Enabled = False
        Me.CreatePieBaseItem1.Id = 3
        Me.CreatePieBaseItem1.Name = "CreatePieBaseItem1"
        '
        'CommandBarGalleryDropDown3
        '
        Me.CommandBarGalleryDropDown3.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown3.Gallery.ColumnCount = 3
        ChartControlCommandGalleryItemGroup2DPie1.Caption = "2-D Pie"
        CreatePieChartItem1.Caption = "Pie"
        CreatePieChartItem1.Description = "Displays the contribution of each value to a total." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it when the values can be added together or when " &
    "you have only one data series and all values are positive."
        CreatePieChartItem1.Hint = "Displays the contribution of each value to a total." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it when the values can be added together or when " &
    "you have only one data series and all values are positive."
        CreatePieChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image40"), System.Drawing.Image)
        CreateDoughnutChartItem1.Caption = "Doughnut"
        CreateDoughnutChartItem1.Description = "Displays the contribution of each value to a total like a pie chart, but it can co" &
    "ntain multiple series."
        CreateDoughnutChartItem1.Hint = "Displays the contribution of each value to a total like a pie chart, but it can co" &
    "ntain multiple series."
        CreateDoughnutChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image41"), System.Drawing.Image)
        CreateNestedDoughnutChartItem1.Caption = "Nested Doughnut"
        CreateNestedDoughnutChartItem1.Description = "Displays the contribution of each value to a total while comparing series with one d" &
    "oughnut nested in another one."
        CreateNestedDoughnutChartItem1.Hint = "Displays the contribution of each value to a total while comparing series with one d" &
    "oughnut nested in another one."
        CreateNestedDoughnutChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image42"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DPie1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePieChartItem1, CreateDoughnutChartItem1, CreateNestedDoughnutChartItem1})
        ChartControlCommandGalleryItemGroup3DPie1.Caption = "3-D Pie"
        CreatePie3DChartItem1.Caption = "Pie in 3-D"
        CreatePie3DChartItem1.Description = "Displays the contribution of each value to a total."
        CreatePie3DChartItem1.Hint = "Displays the contribution of each value to a total."
        CreatePie3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image43"), System.Drawing.Image)
        CreateDoughnut3DChartItem1.Caption = "Doughnut in 3-D"
        CreateDoughnut3DChartItem1.Description = "Compare the percentage values of different point arguments in the same series, and " &
    "illustrate these values as easy to understand pie slices, but with a hole in its" &
    " center."
        CreateDoughnut3DChartItem1.Hint = "Compare the percentage values of different point arguments in the same series, and " &
    "illustrate these values as easy to understand pie slices, but with a hole in its" &
    " center."
        CreateDoughnut3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image44"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DPie1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePie3DChartItem1, CreateDoughnut3DChartItem1})
        Me.CommandBarGalleryDropDown3.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DPie1, ChartControlCommandGalleryItemGroup3DPie1})
        Me.CommandBarGalleryDropDown3.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown3.Gallery.RowCount = 2
        Me.CommandBarGalleryDropDown3.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown3.Name = "CommandBarGalleryDropDown3"
        Me.CommandBarGalleryDropDown3.Ribbon = Me.MainRibbon
        '
        'CreateRotatedBarBaseItem1
        '
        Me.CreateRotatedBarBaseItem1.Caption = "میله ای"
        Me.CreateRotatedBarBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown4
        Me.CreateRotatedBarBaseItem1.Enabled = False
        Me.CreateRotatedBarBaseItem1.Id = 4
        Me.CreateRotatedBarBaseItem1.Name = "CreateRotatedBarBaseItem1"
        '
        'CommandBarGalleryDropDown4
        '
        Me.CommandBarGalleryDropDown4.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown4.Gallery.ColumnCount = 3
        ChartControlCommandGalleryItemGroup2DBar1.Caption = "2-D Bar"
        CreateRotatedBarChartItem1.Caption = "Bar"
        CreateRotatedBarChartItem1.Description = "Insert a bar chart." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bar charts are the best" &
    " chart type for comparing multiple values."
        CreateRotatedBarChartItem1.Hint = "Insert a bar chart." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bar charts are the best" &
    " chart type for comparing multiple values."
        CreateRotatedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image45"), System.Drawing.Image)
        CreateRotatedFullStackedBarChartItem1.Caption = "100% Stacked Bar"
        CreateRotatedFullStackedBarChartItem1.Description = resources.GetString("CreateRotatedFullStackedBarChartItem1.Description")
        CreateRotatedFullStackedBarChartItem1.Hint = resources.GetString("CreateRotatedFullStackedBarChartItem1.Hint")
        CreateRotatedFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image46"), System.Drawing.Image)
        CreateRotatedSideBySideFullStackedBarChartItem1.Caption = "Clustered 100% Stacked Bar"
        CreateRotatedSideBySideFullStackedBarChartItem1.Description = "Combine the advantages of both the 100% Stacked Bar and Clustered Bar chart types," &
    " so you can stack different bars, and combine them into groups across the same a" &
    "xis value."
        CreateRotatedSideBySideFullStackedBarChartItem1.Hint = "Combine the advantages of both the 100% Stacked Bar and Clustered Bar chart types," &
    " so you can stack different bars, and combine them into groups across the same a" &
    "xis value."
        CreateRotatedSideBySideFullStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image47"), System.Drawing.Image)
        CreateRotatedSideBySideStackedBarChartItem1.Caption = "Clustered Stacked Bar"
        CreateRotatedSideBySideStackedBarChartItem1.Description = "Combine the advantages of both the Stacked Bar and Clustered Bar chart types, so th" &
    "at you can stack different bars, and combine them into groups across the same axi" &
    "s value."
        CreateRotatedSideBySideStackedBarChartItem1.Hint = "Combine the advantages of both the Stacked Bar and Clustered Bar chart types, so th" &
    "at you can stack different bars, and combine them into groups across the same axi" &
    "s value."
        CreateRotatedSideBySideStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image48"), System.Drawing.Image)
        CreateRotatedStackedBarChartItem1.Caption = "Stacked Bar"
        CreateRotatedStackedBarChartItem1.Description = "Compare the contribution of each value to a total across categories by using horizon" &
    "tal rectangles."
        CreateRotatedStackedBarChartItem1.Hint = "Compare the contribution of each value to a total across categories by using horizon" &
    "tal rectangles."
        CreateRotatedStackedBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image49"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DBar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRotatedBarChartItem1, CreateRotatedFullStackedBarChartItem1, CreateRotatedSideBySideFullStackedBarChartItem1, CreateRotatedSideBySideStackedBarChartItem1, CreateRotatedStackedBarChartItem1})
        Me.CommandBarGalleryDropDown4.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DBar1})
        Me.CommandBarGalleryDropDown4.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown4.Gallery.RowCount = 2
        Me.CommandBarGalleryDropDown4.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown4.Name = "CommandBarGalleryDropDown4"
        Me.CommandBarGalleryDropDown4.Ribbon = Me.MainRibbon
        '
        'CreateAreaBaseItem1
        '
        Me.CreateAreaBaseItem1.Caption = "منطقه ای"
        Me.CreateAreaBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown5
        Me.CreateAreaBaseItem1.Enabled = False
        Me.CreateAreaBaseItem1.Id = 5
        Me.CreateAreaBaseItem1.Name = "CreateAreaBaseItem1"
        '
        'CommandBarGalleryDropDown5
        '
        Me.CommandBarGalleryDropDown5.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown5.Gallery.ColumnCount = 4
        ChartControlCommandGalleryItemGroup2DArea1.Caption = "2-D Area"
        CreateAreaChartItem1.Caption = "Area"
        CreateAreaChartItem1.Description = "Displays the trend of values over time or categories."
        CreateAreaChartItem1.Hint = "Displays the trend of values over time or categories."
        CreateAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image50"), System.Drawing.Image)
        CreateFullStackedAreaChartItem1.Caption = "100% Stacked Area"
        CreateFullStackedAreaChartItem1.Description = "Displays the trend of the percentage each value contributes over time or categories." &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize " &
    "the trend in the proportion of each series."
        CreateFullStackedAreaChartItem1.Hint = "Displays the trend of the percentage each value contributes over time or categories." &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasize " &
    "the trend in the proportion of each series."
        CreateFullStackedAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image51"), System.Drawing.Image)
        CreateFullStackedSplineAreaChartItem1.Caption = "100% Stacked Spline Area"
        CreateFullStackedSplineAreaChartItem1.Description = "Behave similar to 100% Stacked Area, but plot a fitted curve through each data poin" &
    "t in a series."
        CreateFullStackedSplineAreaChartItem1.Hint = "Behave similar to 100% Stacked Area, but plot a fitted curve through each data poin" &
    "t in a series."
        CreateFullStackedSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image52"), System.Drawing.Image)
        CreateFullStackedStepAreaChartItem1.Caption = "100% Stacked Step Area"
        CreateFullStackedStepAreaChartItem1.Description = "Behaves similarly to the 100% Stacked Area Chart but connects data points using hori" &
    "zontal and vertical lines."
        CreateFullStackedStepAreaChartItem1.Hint = "Behaves similarly to the 100% Stacked Area Chart but connects data points using hori" &
    "zontal and vertical lines."
        CreateFullStackedStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image53"), System.Drawing.Image)
        CreateSplineAreaChartItem1.Caption = "Spline Area"
        CreateSplineAreaChartItem1.Description = "Behave similar to Area Chart but plot a fitted curve through each data point in a s" &
    "eries."
        CreateSplineAreaChartItem1.Hint = "Behave similar to Area Chart but plot a fitted curve through each data point in a s" &
    "eries."
        CreateSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image54"), System.Drawing.Image)
        CreateStackedAreaChartItem1.Caption = "Stacked Area"
        CreateStackedAreaChartItem1.Description = "Displays the trend of the contribution of each value over time or categories." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasiz" &
    "e the trend in the total across series for one category."
        CreateStackedAreaChartItem1.Hint = "Displays the trend of the contribution of each value over time or categories." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use it to emphasiz" &
    "e the trend in the total across series for one category."
        CreateStackedAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image55"), System.Drawing.Image)
        CreateStackedStepAreaChartItem1.Caption = "Stacked Step Area"
        CreateStackedStepAreaChartItem1.Description = "Behaves similarly to the Stacked Area Chart but connects data points using horizont" &
    "al and vertical lines."
        CreateStackedStepAreaChartItem1.Hint = "Behaves similarly to the Stacked Area Chart but connects data points using horizont" &
    "al and vertical lines."
        CreateStackedStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image56"), System.Drawing.Image)
        CreateStackedSplineAreaChartItem1.Caption = "Stacked Spline Area"
        CreateStackedSplineAreaChartItem1.Description = "Behave similar to Stacked Area Chart but plot a fitted curve through each data poin" &
    "t in a series."
        CreateStackedSplineAreaChartItem1.Hint = "Behave similar to Stacked Area Chart but plot a fitted curve through each data poin" &
    "t in a series."
        CreateStackedSplineAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image57"), System.Drawing.Image)
        CreateStepAreaChartItem1.Caption = "Step Area"
        CreateStepAreaChartItem1.Description = "Show how much values have changed for different points of the same series."
        CreateStepAreaChartItem1.Hint = "Show how much values have changed for different points of the same series."
        CreateStepAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image58"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup2DArea1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateAreaChartItem1, CreateFullStackedAreaChartItem1, CreateFullStackedSplineAreaChartItem1, CreateFullStackedStepAreaChartItem1, CreateSplineAreaChartItem1, CreateStackedAreaChartItem1, CreateStackedStepAreaChartItem1, CreateStackedSplineAreaChartItem1, CreateStepAreaChartItem1})
        ChartControlCommandGalleryItemGroup3DArea1.Caption = "3-D Area"
        CreateArea3DChartItem1.Caption = "3-D Area"
        CreateArea3DChartItem1.Description = resources.GetString("CreateArea3DChartItem1.Description")
        CreateArea3DChartItem1.Hint = resources.GetString("CreateArea3DChartItem1.Hint")
        CreateArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image59"), System.Drawing.Image)
        CreateFullStackedArea3DChartItem1.Caption = "100% Stacked Area in 3-D"
        CreateFullStackedArea3DChartItem1.Description = resources.GetString("CreateFullStackedArea3DChartItem1.Description")
        CreateFullStackedArea3DChartItem1.Hint = resources.GetString("CreateFullStackedArea3DChartItem1.Hint")
        CreateFullStackedArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image60"), System.Drawing.Image)
        CreateFullStackedSplineArea3DChartItem1.Caption = "100% Stacked Spline Area in 3-D"
        CreateFullStackedSplineArea3DChartItem1.Description = "Behave similar to 100% Stacked Area Chart in 3D, but plot a fitted curve through e" &
    "ach data point in a series."
        CreateFullStackedSplineArea3DChartItem1.Hint = "Behave similar to 100% Stacked Area Chart in 3D, but plot a fitted curve through e" &
    "ach data point in a series."
        CreateFullStackedSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image61"), System.Drawing.Image)
        CreateSplineArea3DChartItem1.Caption = "Spline Area in 3-D"
        CreateSplineArea3DChartItem1.Description = "Behave similar to 3D Area Chart, but plot a fitted curve through each data point i" &
    "n a series."
        CreateSplineArea3DChartItem1.Hint = "Behave similar to 3D Area Chart, but plot a fitted curve through each data point i" &
    "n a series."
        CreateSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image62"), System.Drawing.Image)
        CreateStackedArea3DChartItem1.Caption = "Stacked Area in 3-D"
        CreateStackedArea3DChartItem1.Description = "Displays series as areas on a diagram, so that the value of each data point is aggre" &
    "gated with the underlying data points' values."
        CreateStackedArea3DChartItem1.Hint = "Displays series as areas on a diagram, so that the value of each data point is aggre" &
    "gated with the underlying data points' values."
        CreateStackedArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image63"), System.Drawing.Image)
        CreateStackedSplineArea3DChartItem1.Caption = "Stacked Spline Area in 3-D"
        CreateStackedSplineArea3DChartItem1.Description = "Behave similar to Stacked Area in 3D chart, but plot a fitted curve through each da" &
    "ta point in a series."
        CreateStackedSplineArea3DChartItem1.Hint = "Behave similar to Stacked Area in 3D chart, but plot a fitted curve through each da" &
    "ta point in a series."
        CreateStackedSplineArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image64"), System.Drawing.Image)
        CreateStepArea3DChartItem1.Caption = "Step Area in 3-D"
        CreateStepArea3DChartItem1.Description = "Show to what extent values have changed for different points in the same series."
        CreateStepArea3DChartItem1.Hint = "Show to what extent values have changed for different points in the same series."
        CreateStepArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image65"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroup3DArea1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateArea3DChartItem1, CreateFullStackedArea3DChartItem1, CreateFullStackedSplineArea3DChartItem1, CreateSplineArea3DChartItem1, CreateStackedArea3DChartItem1, CreateStackedSplineArea3DChartItem1, CreateStepArea3DChartItem1})
        Me.CommandBarGalleryDropDown5.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroup2DArea1, ChartControlCommandGalleryItemGroup3DArea1})
        Me.CommandBarGalleryDropDown5.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown5.Gallery.RowCount = 5
        Me.CommandBarGalleryDropDown5.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown5.Name = "CommandBarGalleryDropDown5"
        Me.CommandBarGalleryDropDown5.Ribbon = Me.MainRibbon
        '
        'CreateOtherSeriesTypesBaseItem1
        '
        Me.CreateOtherSeriesTypesBaseItem1.Caption = "سایر"
        Me.CreateOtherSeriesTypesBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown6
        Me.CreateOtherSeriesTypesBaseItem1.Enabled = False
        Me.CreateOtherSeriesTypesBaseItem1.Id = 6
        Me.CreateOtherSeriesTypesBaseItem1.Name = "CreateOtherSeriesTypesBaseItem1"
        '
        'CommandBarGalleryDropDown6
        '
        Me.CommandBarGalleryDropDown6.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown6.Gallery.ColumnCount = 4
        ChartControlCommandGalleryItemGroupPoint1.Caption = "Point"
        CreatePointChartItem1.Caption = "Point"
        CreatePointChartItem1.Description = "Use it when it's necessary to show stand-alone data points on the same chart plot" &
    "."
        CreatePointChartItem1.Hint = "Use it when it's necessary to show stand-alone data points on the same chart plot" &
    "."
        CreatePointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image66"), System.Drawing.Image)
        CreateBubbleChartItem1.Caption = "Bubble"
        CreateBubbleChartItem1.Description = "Resemble a Scatter chart, but compare sets of three values instead of two. The t" &
    "hird value determines the size of the bubble marker."
        CreateBubbleChartItem1.Hint = "Resemble a Scatter chart, but compare sets of three values instead of two. The t" &
    "hird value determines the size of the bubble marker."
        CreateBubbleChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image67"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPoint1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePointChartItem1, CreateBubbleChartItem1})
        ChartControlCommandGalleryItemGroupFunnel1.Caption = "Funnel"
        CreateFunnelChartItem1.Caption = "Funnel"
        CreateFunnelChartItem1.Description = resources.GetString("CreateFunnelChartItem1.Description")
        CreateFunnelChartItem1.Hint = resources.GetString("CreateFunnelChartItem1.Hint")
        CreateFunnelChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image68"), System.Drawing.Image)
        CreateFunnel3DChartItem1.Caption = "3-D Funnel"
        CreateFunnel3DChartItem1.Description = resources.GetString("CreateFunnel3DChartItem1.Description")
        CreateFunnel3DChartItem1.Hint = resources.GetString("CreateFunnel3DChartItem1.Hint")
        CreateFunnel3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image69"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupFunnel1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateFunnelChartItem1, CreateFunnel3DChartItem1})
        ChartControlCommandGalleryItemGroupFinancial1.Caption = "Financial"
        CreateStockChartItem1.Caption = "Stock"
        CreateStockChartItem1.Description = resources.GetString("CreateStockChartItem1.Description")
        CreateStockChartItem1.Hint = resources.GetString("CreateStockChartItem1.Hint")
        CreateStockChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image70"), System.Drawing.Image)
        CreateCandleStickChartItem1.Caption = "Candle Stick"
        CreateCandleStickChartItem1.Description = resources.GetString("CreateCandleStickChartItem1.Description")
        CreateCandleStickChartItem1.Hint = resources.GetString("CreateCandleStickChartItem1.Hint")
        CreateCandleStickChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image71"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupFinancial1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateStockChartItem1, CreateCandleStickChartItem1})
        ChartControlCommandGalleryItemGroupRadar1.Caption = "Radar"
        CreateRadarPointChartItem1.Caption = "Radar Point"
        CreateRadarPointChartItem1.Description = "Show points from two or more different series on the same points arguments on a cir" &
    "cular grid that has multiple axes along which data can be plotted."
        CreateRadarPointChartItem1.Hint = "Show points from two or more different series on the same points arguments on a cir" &
    "cular grid that has multiple axes along which data can be plotted."
        CreateRadarPointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image72"), System.Drawing.Image)
        CreateRadarLineChartItem1.Caption = "Radar Line"
        CreateRadarLineChartItem1.Description = "Show trends for several series and compare their values for the same points arguments" &
    " on a circular grid that has multiple axes along which data can be plotted."
        CreateRadarLineChartItem1.Hint = "Show trends for several series and compare their values for the same points arguments" &
    " on a circular grid that has multiple axes along which data can be plotted."
        CreateRadarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image73"), System.Drawing.Image)
        CreateRadarAreaChartItem1.Caption = "Radar Area"
        CreateRadarAreaChartItem1.Description = "Displays series as filled area on a circular grid that has multiple axes along whic" &
    "h data can be plotted."
        CreateRadarAreaChartItem1.Hint = "Displays series as filled area on a circular grid that has multiple axes along whic" &
    "h data can be plotted."
        CreateRadarAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image74"), System.Drawing.Image)
        CreateRadarRangeAreaChartItem1.Caption = "Radar Range Area"
        CreateRadarRangeAreaChartItem1.Description = resources.GetString("CreateRadarRangeAreaChartItem1.Description")
        CreateRadarRangeAreaChartItem1.Hint = resources.GetString("CreateRadarRangeAreaChartItem1.Hint")
        CreateRadarRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image75"), System.Drawing.Image)
        CreateScatterRadarLineChartItem1.Caption = "Scatter Radar Line"
        CreateScatterRadarLineChartItem1.Description = resources.GetString("CreateScatterRadarLineChartItem1.Description")
        CreateScatterRadarLineChartItem1.Hint = resources.GetString("CreateScatterRadarLineChartItem1.Hint")
        CreateScatterRadarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image76"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupRadar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRadarPointChartItem1, CreateRadarLineChartItem1, CreateRadarAreaChartItem1, CreateRadarRangeAreaChartItem1, CreateScatterRadarLineChartItem1})
        ChartControlCommandGalleryItemGroupPolar1.Caption = "Polar"
        CreatePolarPointChartItem1.Caption = "Polar Point"
        CreatePolarPointChartItem1.Description = "Show points from two or more different series on the same circular diagram on the " &
    "basis of angles."
        CreatePolarPointChartItem1.Hint = "Show points from two or more different series on the same circular diagram on the " &
    "basis of angles."
        CreatePolarPointChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image77"), System.Drawing.Image)
        CreatePolarLineChartItem1.Caption = "Polar Line"
        CreatePolarLineChartItem1.Description = "Show trends for several series and compare their values for the same points argument" &
    "s on a circular diagram on the basis of angles."
        CreatePolarLineChartItem1.Hint = "Show trends for several series and compare their values for the same points argument" &
    "s on a circular diagram on the basis of angles."
        CreatePolarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image78"), System.Drawing.Image)
        CreatePolarAreaChartItem1.Caption = "Polar Area"
        CreatePolarAreaChartItem1.Description = "Displays series as filled area on a circular diagram on the basis of angles."
        CreatePolarAreaChartItem1.Hint = "Displays series as filled area on a circular diagram on the basis of angles."
        CreatePolarAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image79"), System.Drawing.Image)
        CreatePolarRangeAreaChartItem1.Caption = "Polar Range Area"
        CreatePolarRangeAreaChartItem1.Description = resources.GetString("CreatePolarRangeAreaChartItem1.Description")
        CreatePolarRangeAreaChartItem1.Hint = resources.GetString("CreatePolarRangeAreaChartItem1.Hint")
        CreatePolarRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image80"), System.Drawing.Image)
        CreateScatterPolarLineChartItem1.Caption = "Scatter Polar Line"
        CreateScatterPolarLineChartItem1.Description = resources.GetString("CreateScatterPolarLineChartItem1.Description")
        CreateScatterPolarLineChartItem1.Hint = resources.GetString("CreateScatterPolarLineChartItem1.Hint")
        CreateScatterPolarLineChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image81"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupPolar1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreatePolarPointChartItem1, CreatePolarLineChartItem1, CreatePolarAreaChartItem1, CreatePolarRangeAreaChartItem1, CreateScatterPolarLineChartItem1})
        ChartControlCommandGalleryItemGroupRange1.Caption = "Range"
        CreateRangeBarChartItem1.Caption = "Range Column"
        CreateRangeBarChartItem1.Description = "Displays vertical columns along the Y-axis (the axis of values). Each column represe" &
    "nts a range of data for each argument value."
        CreateRangeBarChartItem1.Hint = "Displays vertical columns along the Y-axis (the axis of values). Each column represe" &
    "nts a range of data for each argument value."
        CreateRangeBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image82"), System.Drawing.Image)
        CreateSideBySideRangeBarChartItem1.Caption = "Clustered Range Column"
        CreateSideBySideRangeBarChartItem1.Description = "Show activity columns from different series grouped by their arguments. Each column " &
    "represents a range of data with two values for each argument value."
        CreateSideBySideRangeBarChartItem1.Hint = "Show activity columns from different series grouped by their arguments. Each column " &
    "represents a range of data with two values for each argument value."
        CreateSideBySideRangeBarChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image83"), System.Drawing.Image)
        CreateRangeAreaChartItem1.Caption = "Range Area"
        CreateRangeAreaChartItem1.Description = resources.GetString("CreateRangeAreaChartItem1.Description")
        CreateRangeAreaChartItem1.Hint = resources.GetString("CreateRangeAreaChartItem1.Hint")
        CreateRangeAreaChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image84"), System.Drawing.Image)
        CreateRangeArea3DChartItem1.Caption = "Range Area in 3-D"
        CreateRangeArea3DChartItem1.Description = resources.GetString("CreateRangeArea3DChartItem1.Description")
        CreateRangeArea3DChartItem1.Hint = resources.GetString("CreateRangeArea3DChartItem1.Hint")
        CreateRangeArea3DChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image85"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupRange1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateRangeBarChartItem1, CreateSideBySideRangeBarChartItem1, CreateRangeAreaChartItem1, CreateRangeArea3DChartItem1})
        ChartControlCommandGalleryItemGroupGantt1.Caption = "Gantt"
        CreateGanttChartItem1.Caption = "Gantt"
        CreateGanttChartItem1.Description = "Track different activities during the time frame."
        CreateGanttChartItem1.Hint = "Track different activities during the time frame."
        CreateGanttChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image86"), System.Drawing.Image)
        CreateSideBySideGanttChartItem1.Caption = "Clustered Gantt"
        CreateSideBySideGanttChartItem1.Description = resources.GetString("CreateSideBySideGanttChartItem1.Description")
        CreateSideBySideGanttChartItem1.Hint = resources.GetString("CreateSideBySideGanttChartItem1.Hint")
        CreateSideBySideGanttChartItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image87"), System.Drawing.Image)
        ChartControlCommandGalleryItemGroupGantt1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {CreateGanttChartItem1, CreateSideBySideGanttChartItem1})
        Me.CommandBarGalleryDropDown6.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {ChartControlCommandGalleryItemGroupPoint1, ChartControlCommandGalleryItemGroupFunnel1, ChartControlCommandGalleryItemGroupFinancial1, ChartControlCommandGalleryItemGroupRadar1, ChartControlCommandGalleryItemGroupPolar1, ChartControlCommandGalleryItemGroupRange1, ChartControlCommandGalleryItemGroupGantt1})
        Me.CommandBarGalleryDropDown6.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandBarGalleryDropDown6.Gallery.RowCount = 9
        Me.CommandBarGalleryDropDown6.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown6.Name = "CommandBarGalleryDropDown6"
        Me.CommandBarGalleryDropDown6.Ribbon = Me.MainRibbon
        '
        'ChangePaletteGalleryBaseItem1
        '
        Me.ChangePaletteGalleryBaseItem1.Caption = "رنگبندی"
        Me.ChangePaletteGalleryBaseItem1.DropDownControl = Me.CommandBarGalleryDropDown7
        Me.ChangePaletteGalleryBaseItem1.Enabled = False
        Me.ChangePaletteGalleryBaseItem1.Id = 7
        Me.ChangePaletteGalleryBaseItem1.Name = "ChangePaletteGalleryBaseItem1"
        '
        'CommandBarGalleryDropDown7
        '
        Me.CommandBarGalleryDropDown7.Gallery.AllowFilter = False
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemCaptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Hovered.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Hovered.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Normal.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Normal.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Pressed.Options.UseFont = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Pressed.Options.UseTextOptions = True
        Me.CommandBarGalleryDropDown7.Gallery.Appearance.ItemDescriptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommandBarGalleryDropDown7.Gallery.ColumnCount = 1
        Me.CommandBarGalleryDropDown7.Gallery.ImageSize = New System.Drawing.Size(160, 10)
        Me.CommandBarGalleryDropDown7.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch
        Me.CommandBarGalleryDropDown7.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Left
        SkinPaddingEdges2.Bottom = -3
        SkinPaddingEdges2.Top = -3
        Me.CommandBarGalleryDropDown7.Gallery.ItemImagePadding = SkinPaddingEdges2
        SkinPaddingEdges1.Bottom = -3
        SkinPaddingEdges1.Top = -3
        Me.CommandBarGalleryDropDown7.Gallery.ItemTextPadding = SkinPaddingEdges1
        Me.CommandBarGalleryDropDown7.Gallery.RowCount = 10
        Me.CommandBarGalleryDropDown7.Gallery.ShowGroupCaption = False
        Me.CommandBarGalleryDropDown7.Gallery.ShowItemText = True
        Me.CommandBarGalleryDropDown7.Gallery.ShowScrollBar = DevExpress.XtraBars.Ribbon.Gallery.ShowScrollBar.Auto
        Me.CommandBarGalleryDropDown7.Name = "CommandBarGalleryDropDown7"
        Me.CommandBarGalleryDropDown7.Ribbon = Me.MainRibbon
        '
        'ChangeAppearanceGalleryBaseItem1
        '
        Me.ChangeAppearanceGalleryBaseItem1.Enabled = False
        Me.ChangeAppearanceGalleryBaseItem1.Gallery.ColumnCount = 7
        Me.ChangeAppearanceGalleryBaseItem1.Gallery.ImageSize = New System.Drawing.Size(80, 50)
        Me.ChangeAppearanceGalleryBaseItem1.Gallery.RowCount = 4
        Me.ChangeAppearanceGalleryBaseItem1.Id = 8
        Me.ChangeAppearanceGalleryBaseItem1.Name = "ChangeAppearanceGalleryBaseItem1"
        '
        'RunDesignerChartItem1
        '
        Me.RunDesignerChartItem1.Caption = "اجرای طراحی نمودار"
        Me.RunDesignerChartItem1.Enabled = False
        Me.RunDesignerChartItem1.Id = 9
        Me.RunDesignerChartItem1.Name = "RunDesignerChartItem1"
        '
        'SaveAsTemplateChartItem1
        '
        Me.SaveAsTemplateChartItem1.Caption = "ذخیره قالب"
        Me.SaveAsTemplateChartItem1.Enabled = False
        Me.SaveAsTemplateChartItem1.Id = 10
        Me.SaveAsTemplateChartItem1.Name = "SaveAsTemplateChartItem1"
        '
        'LoadTemplateChartItem1
        '
        Me.LoadTemplateChartItem1.Caption = "بازیابی قالب"
        Me.LoadTemplateChartItem1.Enabled = False
        Me.LoadTemplateChartItem1.Id = 11
        Me.LoadTemplateChartItem1.Name = "LoadTemplateChartItem1"
        '
        'PrintPreviewChartItem1
        '
        Me.PrintPreviewChartItem1.Caption = "پیش نمایش"
        Me.PrintPreviewChartItem1.Enabled = False
        Me.PrintPreviewChartItem1.Id = 12
        Me.PrintPreviewChartItem1.Name = "PrintPreviewChartItem1"
        '
        'PrintChartItem1
        '
        Me.PrintChartItem1.Caption = "چاپ"
        Me.PrintChartItem1.Enabled = False
        Me.PrintChartItem1.Id = 13
        Me.PrintChartItem1.Name = "PrintChartItem1"
        '
        'CreateExportBaseItem1
        '
        Me.CreateExportBaseItem1.Caption = "خروجی"
        Me.CreateExportBaseItem1.Enabled = False
        Me.CreateExportBaseItem1.Id = 14
        Me.CreateExportBaseItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToPDFChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToHTMLChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToMHTChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToXLSChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToXLSXChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToRTFChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.CreateExportToImageBaseItem1)})
        Me.CreateExportBaseItem1.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.SmallImagesText
        Me.CreateExportBaseItem1.Name = "CreateExportBaseItem1"
        '
        'ExportToPDFChartItem1
        '
        Me.ExportToPDFChartItem1.Caption = "Export to PDF"
        Me.ExportToPDFChartItem1.Enabled = False
        Me.ExportToPDFChartItem1.Id = 15
        Me.ExportToPDFChartItem1.Name = "ExportToPDFChartItem1"
        '
        'ExportToHTMLChartItem1
        '
        Me.ExportToHTMLChartItem1.Caption = "Export to HTML"
        Me.ExportToHTMLChartItem1.Enabled = False
        Me.ExportToHTMLChartItem1.Id = 16
        Me.ExportToHTMLChartItem1.Name = "ExportToHTMLChartItem1"
        '
        'ExportToMHTChartItem1
        '
        Me.ExportToMHTChartItem1.Caption = "Export to MHT"
        Me.ExportToMHTChartItem1.Enabled = False
        Me.ExportToMHTChartItem1.Id = 17
        Me.ExportToMHTChartItem1.Name = "ExportToMHTChartItem1"
        '
        'ExportToXLSChartItem1
        '
        Me.ExportToXLSChartItem1.Caption = "Export to XLS"
        Me.ExportToXLSChartItem1.Enabled = False
        Me.ExportToXLSChartItem1.Id = 18
        Me.ExportToXLSChartItem1.Name = "ExportToXLSChartItem1"
        '
        'ExportToXLSXChartItem1
        '
        Me.ExportToXLSXChartItem1.Caption = "Export to XLSX"
        Me.ExportToXLSXChartItem1.Enabled = False
        Me.ExportToXLSXChartItem1.Id = 19
        Me.ExportToXLSXChartItem1.Name = "ExportToXLSXChartItem1"
        '
        'ExportToRTFChartItem1
        '
        Me.ExportToRTFChartItem1.Caption = "Export to RTF"
        Me.ExportToRTFChartItem1.Enabled = False
        Me.ExportToRTFChartItem1.Id = 20
        Me.ExportToRTFChartItem1.Name = "ExportToRTFChartItem1"
        '
        'CreateExportToImageBaseItem1
        '
        Me.CreateExportToImageBaseItem1.Caption = "Export to Image"
        Me.CreateExportToImageBaseItem1.Enabled = False
        Me.CreateExportToImageBaseItem1.Id = 26
        Me.CreateExportToImageBaseItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToBMPChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToGIFChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToJPEGChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToPNGChartItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ExportToTIFFChartItem1)})
        Me.CreateExportToImageBaseItem1.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.SmallImagesText
        Me.CreateExportToImageBaseItem1.Name = "CreateExportToImageBaseItem1"
        '
        'ExportToBMPChartItem1
        '
        Me.ExportToBMPChartItem1.Caption = "BMP"
        Me.ExportToBMPChartItem1.Enabled = False
        Me.ExportToBMPChartItem1.Id = 21
        Me.ExportToBMPChartItem1.Name = "ExportToBMPChartItem1"
        '
        'ExportToGIFChartItem1
        '
        Me.ExportToGIFChartItem1.Caption = "GIF"
        Me.ExportToGIFChartItem1.Enabled = False
        Me.ExportToGIFChartItem1.Id = 22
        Me.ExportToGIFChartItem1.Name = "ExportToGIFChartItem1"
        '
        'ExportToJPEGChartItem1
        '
        Me.ExportToJPEGChartItem1.Caption = "JPEG"
        Me.ExportToJPEGChartItem1.Enabled = False
        Me.ExportToJPEGChartItem1.Id = 23
        Me.ExportToJPEGChartItem1.Name = "ExportToJPEGChartItem1"
        '
        'ExportToPNGChartItem1
        '
        Me.ExportToPNGChartItem1.Caption = "PNG"
        Me.ExportToPNGChartItem1.Enabled = False
        Me.ExportToPNGChartItem1.Id = 24
        Me.ExportToPNGChartItem1.Name = "ExportToPNGChartItem1"
        '
        'ExportToTIFFChartItem1
        '
        Me.ExportToTIFFChartItem1.Caption = "TIFF"
        Me.ExportToTIFFChartItem1.Enabled = False
        Me.ExportToTIFFChartItem1.Id = 25
        Me.ExportToTIFFChartItem1.Name = "ExportToTIFFChartItem1"
        '
        'SaveToDbBTN
        '
        Me.SaveToDbBTN.Caption = "ذخیره در دیتابیس"
        Me.SaveToDbBTN.Id = 27
        Me.SaveToDbBTN.ImageOptions.Image = CType(resources.GetObject("SaveToDbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveToDbBTN.ImageOptions.LargeImage = CType(resources.GetObject("SaveToDbBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SaveToDbBTN.Name = "SaveToDbBTN"
        '
        'DeleteFromDbBTN
        '
        Me.DeleteFromDbBTN.Caption = "حذف در دیتابیس"
        Me.DeleteFromDbBTN.Id = 28
        Me.DeleteFromDbBTN.ImageOptions.Image = CType(resources.GetObject("DeleteFromDbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteFromDbBTN.ImageOptions.LargeImage = CType(resources.GetObject("DeleteFromDbBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DeleteFromDbBTN.Name = "DeleteFromDbBTN"
        '
        'RefreshBTN
        '
        Me.RefreshBTN.Caption = "بازخوانی اطلاعات"
        Me.RefreshBTN.Id = 30
        Me.RefreshBTN.ImageOptions.Image = CType(resources.GetObject("RefreshBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBTN.ImageOptions.LargeImage = CType(resources.GetObject("RefreshBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RefreshBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R))
        Me.RefreshBTN.Name = "RefreshBTN"
        '
        'ChartRibbonPageCategory1
        '
        Me.ChartRibbonPageCategory1.Control = Nothing
        Me.ChartRibbonPageCategory1.Name = "ChartRibbonPageCategory1"
        Me.ChartRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.CreateChartRibbonPage1, Me.CreateChartOtherRibbonPage1})
        '
        'CreateChartRibbonPage1
        '
        Me.CreateChartRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ChartTypeRibbonPageGroup1, Me.ChartAppearanceRibbonPageGroup1})
        Me.CreateChartRibbonPage1.Name = "CreateChartRibbonPage1"
        Me.CreateChartRibbonPage1.Text = "طراحی"
        '
        'ChartTypeRibbonPageGroup1
        '
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreateBarBaseItem1)
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreateLineBaseItem1)
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreatePieBaseItem1)
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreateRotatedBarBaseItem1)
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreateAreaBaseItem1)
        Me.ChartTypeRibbonPageGroup1.ItemLinks.Add(Me.CreateOtherSeriesTypesBaseItem1)
        Me.ChartTypeRibbonPageGroup1.Name = "ChartTypeRibbonPageGroup1"
        Me.ChartTypeRibbonPageGroup1.Text = "نوع چارت"
        '
        'ChartAppearanceRibbonPageGroup1
        '
        Me.ChartAppearanceRibbonPageGroup1.ItemLinks.Add(Me.ChangePaletteGalleryBaseItem1)
        Me.ChartAppearanceRibbonPageGroup1.ItemLinks.Add(Me.ChangeAppearanceGalleryBaseItem1)
        Me.ChartAppearanceRibbonPageGroup1.Name = "ChartAppearanceRibbonPageGroup1"
        Me.ChartAppearanceRibbonPageGroup1.Text = "ظاهر"
        '
        'CreateChartOtherRibbonPage1
        '
        Me.CreateChartOtherRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ChartWizardRibbonPageGroup1, Me.ChartTemplatesRibbonPageGroup1, Me.ChartPrintExportRibbonPageGroup1, Me.RibbonPageGroup1})
        Me.CreateChartOtherRibbonPage1.Name = "CreateChartOtherRibbonPage1"
        Me.CreateChartOtherRibbonPage1.Text = "امکانات"
        '
        'ChartWizardRibbonPageGroup1
        '
        Me.ChartWizardRibbonPageGroup1.ItemLinks.Add(Me.RunDesignerChartItem1)
        Me.ChartWizardRibbonPageGroup1.Name = "ChartWizardRibbonPageGroup1"
        Me.ChartWizardRibbonPageGroup1.Text = "طراحی"
        '
        'ChartTemplatesRibbonPageGroup1
        '
        Me.ChartTemplatesRibbonPageGroup1.ItemLinks.Add(Me.SaveAsTemplateChartItem1)
        Me.ChartTemplatesRibbonPageGroup1.ItemLinks.Add(Me.LoadTemplateChartItem1)
        Me.ChartTemplatesRibbonPageGroup1.ItemLinks.Add(Me.SaveToDbBTN)
        Me.ChartTemplatesRibbonPageGroup1.ItemLinks.Add(Me.DeleteFromDbBTN)
        Me.ChartTemplatesRibbonPageGroup1.Name = "ChartTemplatesRibbonPageGroup1"
        Me.ChartTemplatesRibbonPageGroup1.Text = "قالب"
        '
        'ChartPrintExportRibbonPageGroup1
        '
        Me.ChartPrintExportRibbonPageGroup1.ItemLinks.Add(Me.PrintPreviewChartItem1)
        Me.ChartPrintExportRibbonPageGroup1.ItemLinks.Add(Me.PrintChartItem1)
        Me.ChartPrintExportRibbonPageGroup1.ItemLinks.Add(Me.CreateExportBaseItem1)
        Me.ChartPrintExportRibbonPageGroup1.Name = "ChartPrintExportRibbonPageGroup1"
        Me.ChartPrintExportRibbonPageGroup1.Text = "پرینت و خروجی"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.RefreshBTN)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "بازخوانی اطلاعات"
        '
        'ChartBarMnage
        '
        Me.ChartBarMnage.BarItems.Add(Me.CreateBarBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateLineBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreatePieBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateRotatedBarBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateAreaBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateOtherSeriesTypesBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ChangePaletteGalleryBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ChangeAppearanceGalleryBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.RunDesignerChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.SaveAsTemplateChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.LoadTemplateChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.PrintPreviewChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.PrintChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateExportBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToPDFChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToHTMLChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToMHTChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToXLSChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToXLSXChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToRTFChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.CreateExportToImageBaseItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToBMPChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToGIFChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToJPEGChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToPNGChartItem1)
        Me.ChartBarMnage.BarItems.Add(Me.ExportToTIFFChartItem1)
        '
        'ChartDemoModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainRibbon)
        Me.Name = "ChartDemoModule"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(756, 441)
        CType(Me.MainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBarGalleryDropDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartBarMnage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents CreateBarBaseItem1 As DevExpress.XtraCharts.UI.CreateBarBaseItem
    Friend WithEvents CommandBarGalleryDropDown1 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CreateLineBaseItem1 As DevExpress.XtraCharts.UI.CreateLineBaseItem
    Friend WithEvents CommandBarGalleryDropDown2 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CreatePieBaseItem1 As DevExpress.XtraCharts.UI.CreatePieBaseItem
    Friend WithEvents CommandBarGalleryDropDown3 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CreateRotatedBarBaseItem1 As DevExpress.XtraCharts.UI.CreateRotatedBarBaseItem
    Friend WithEvents CommandBarGalleryDropDown4 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CreateAreaBaseItem1 As DevExpress.XtraCharts.UI.CreateAreaBaseItem
    Friend WithEvents CommandBarGalleryDropDown5 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CreateOtherSeriesTypesBaseItem1 As DevExpress.XtraCharts.UI.CreateOtherSeriesTypesBaseItem
    Friend WithEvents CommandBarGalleryDropDown6 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents ChangePaletteGalleryBaseItem1 As DevExpress.XtraCharts.UI.ChangePaletteGalleryBaseItem
    Friend WithEvents CommandBarGalleryDropDown7 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents ChangeAppearanceGalleryBaseItem1 As DevExpress.XtraCharts.UI.ChangeAppearanceGalleryBaseItem
    Friend WithEvents RunDesignerChartItem1 As DevExpress.XtraCharts.UI.RunDesignerChartItem
    Friend WithEvents SaveAsTemplateChartItem1 As DevExpress.XtraCharts.UI.SaveAsTemplateChartItem
    Friend WithEvents LoadTemplateChartItem1 As DevExpress.XtraCharts.UI.LoadTemplateChartItem
    Friend WithEvents PrintPreviewChartItem1 As DevExpress.XtraCharts.UI.PrintPreviewChartItem
    Friend WithEvents PrintChartItem1 As DevExpress.XtraCharts.UI.PrintChartItem
    Friend WithEvents CreateExportBaseItem1 As DevExpress.XtraCharts.UI.CreateExportBaseItem
    Friend WithEvents ExportToPDFChartItem1 As DevExpress.XtraCharts.UI.ExportToPDFChartItem
    Friend WithEvents ExportToHTMLChartItem1 As DevExpress.XtraCharts.UI.ExportToHTMLChartItem
    Friend WithEvents ExportToMHTChartItem1 As DevExpress.XtraCharts.UI.ExportToMHTChartItem
    Friend WithEvents ExportToXLSChartItem1 As DevExpress.XtraCharts.UI.ExportToXLSChartItem
    Friend WithEvents ExportToXLSXChartItem1 As DevExpress.XtraCharts.UI.ExportToXLSXChartItem
    Friend WithEvents ExportToRTFChartItem1 As DevExpress.XtraCharts.UI.ExportToRTFChartItem
    Friend WithEvents CreateExportToImageBaseItem1 As DevExpress.XtraCharts.UI.CreateExportToImageBaseItem
    Friend WithEvents ExportToBMPChartItem1 As DevExpress.XtraCharts.UI.ExportToBMPChartItem
    Friend WithEvents ExportToGIFChartItem1 As DevExpress.XtraCharts.UI.ExportToGIFChartItem
    Friend WithEvents ExportToJPEGChartItem1 As DevExpress.XtraCharts.UI.ExportToJPEGChartItem
    Friend WithEvents ExportToPNGChartItem1 As DevExpress.XtraCharts.UI.ExportToPNGChartItem
    Friend WithEvents ExportToTIFFChartItem1 As DevExpress.XtraCharts.UI.ExportToTIFFChartItem
    Friend WithEvents ChartRibbonPageCategory1 As DevExpress.XtraCharts.UI.ChartRibbonPageCategory
    Friend WithEvents CreateChartRibbonPage1 As DevExpress.XtraCharts.UI.CreateChartRibbonPage
    Friend WithEvents ChartTypeRibbonPageGroup1 As DevExpress.XtraCharts.UI.ChartTypeRibbonPageGroup
    Friend WithEvents ChartAppearanceRibbonPageGroup1 As DevExpress.XtraCharts.UI.ChartAppearanceRibbonPageGroup
    Friend WithEvents CreateChartOtherRibbonPage1 As DevExpress.XtraCharts.UI.CreateChartOtherRibbonPage
    Friend WithEvents ChartWizardRibbonPageGroup1 As DevExpress.XtraCharts.UI.ChartWizardRibbonPageGroup
    Friend WithEvents ChartTemplatesRibbonPageGroup1 As DevExpress.XtraCharts.UI.ChartTemplatesRibbonPageGroup
    Friend WithEvents ChartPrintExportRibbonPageGroup1 As DevExpress.XtraCharts.UI.ChartPrintExportRibbonPageGroup
    Friend WithEvents ChartBarMnage As DevExpress.XtraCharts.UI.ChartBarController
    Friend WithEvents SaveToDbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteFromDbBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefreshBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
End Class
