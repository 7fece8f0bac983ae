' Shows four DevExpress charts of goods data for a chosen date range and report type. On load it
' restores saved chart and form layouts, sets the range from the first to the last document date,
' then fills every chart; the base module's refresh event refills them. Clicking a chart makes it
' the target of the chart toolbar and the base module's focused chart.
Imports DevExpress.XtraCharts

Public Class GoodsChart
    Inherits ChartDemoModule

    Private focusedChart As ChartControl

    Private Sub chart_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles GoodsG1Chart.Click, GoodsG2Chart.Click, GoodsQTYChart.Click, GoodsBenefitChart.Click

        If TypeOf sender Is ChartControl Then
            ' The type check above guarantees this cast never yields Nothing.
            focusedChart = TryCast(sender, ChartControl)
            ChartBarMnage.Control = focusedChart
            BaseFocusedChart = focusedChart
        End If
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChartDemoModule.RestoreChartLayoutFromDataBase(GoodsG1Chart)
        ChartBarMnage.Control = GoodsG1Chart

        ChartDemoModule.RestoreChartLayoutFromDataBase(GoodsG2Chart)

        ' The dates must be set before LoadData, because every query reads them.
        StartDate.ShamsiDate = ChartsProvider.GetFirstDocDate()
        EndDateBox.ShamsiDate = ChartsProvider.GetLastDocDate()
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)
        LoadData()
    End Sub

    Private Sub LoadData() Handles MyBase.RefreshData
        Dim SplashHandle = ShowProgressPanel()
        Try

        GoodsG1Chart.DataSource = ChartsProvider.GetGoodsG1Benefit(TypeReportRB.SelectedIndex, StartDate.ShamsiDate, EndDateBox.ShamsiDate)
        GoodsG1Chart.RefreshData()

        GoodsG2Chart.DataSource = ChartsProvider.GetGoodsG2Benefit(TypeReportRB.SelectedIndex, StartDate.ShamsiDate, EndDateBox.ShamsiDate)
        GoodsG2Chart.RefreshData()

        GoodsBenefitChart.DataSource = ChartsProvider.GetGoodsTop10Benefit(TypeReportRB.SelectedIndex, StartDate.ShamsiDate, EndDateBox.ShamsiDate)
        GoodsBenefitChart.RefreshData()

        ' Unlike the other three queries, this one ignores the report-type selection.
        GoodsQTYChart.DataSource = ChartsProvider.GetGoodsTop10Qty(StartDate.ShamsiDate, EndDateBox.ShamsiDate)
        GoodsQTYChart.RefreshData()

        Finally
            ' Runs in Finally so the panel closes even when a query throws.
            CloseProgressPanel(SplashHandle)
        End Try
    End Sub

    Private Sub MainLayout_HideCustomization(sender As Object, e As EventArgs) Handles MainLayout.HideCustomization
        ' Layout changes are saved each time customization closes.
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub
End Class
