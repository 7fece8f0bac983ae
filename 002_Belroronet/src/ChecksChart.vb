' Shows monthly check data in a chart, restoring its saved layout on load and reloading the data
' whenever RefreshData is raised. Clicking the chart makes it the control bound to the chart
' toolbar and the base module's focused chart.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraSplashScreen

Public Class ChecksChart
    Inherits ChartDemoModule

    Public Sub New()
        InitializeComponent()
    End Sub

    Private focusedChart As ChartControl

    Private Sub chart_Click(sender As Object, e As EventArgs) Handles CheckChart.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)
        If chart Is Nothing Then
            Return
        End If

        focusedChart = chart
        ChartBarMnage.Control = chart
        BasefocusedChart = chart
    End Sub


    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RestoreChartLayoutFromDataBase(CheckChart)
        ChartBarMnage.Control = Me.CheckChart
        BasefocusedChart = Me.CheckChart
        LoadData()
    End Sub
    Private Sub LoadData() Handles MyClass.RefreshData
        Dim waitHandle As Object = ShowProgressPanel()
        Try
            CheckChart.DataSource = ChartsProvider.GetMonthlyChecks()
            CheckChart.RefreshData()
        Finally
            CloseProgressPanel(CType(waitHandle, IOverlaySplashScreenHandle))
        End Try
    End Sub
End Class
