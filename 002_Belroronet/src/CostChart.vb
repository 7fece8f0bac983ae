' Shows two cost charts: a monthly bar chart with one series per row returned by
' ChartsProvider.GetYears, and a total-cost chart bound to ChartsProvider.GetTotalCost. On load,
' the layouts of both charts and the form are restored before LoadData runs. Clicking a chart
' makes it the target of ChartBarMnage. LoadData also runs on RefreshData and closes its progress
' panel even when loading throws.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.ComponentModel

Public Class CostChart
    Private focusedChart As ChartControl
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Only ChartControl senders are handled; the clicked chart is stored in focusedChart and
    ''' BasefocusedChart and becomes ChartBarMnage's control.
    ''' </summary>
    Private Sub chart_Click(sender As Object, e As EventArgs) Handles ChartTotalCost.Click, ChartMountlyCost.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)
        If chart IsNot Nothing Then
            focusedChart = chart
            ChartBarMnage.Control = chart
            BasefocusedChart = chart
        End If
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreChartLayoutFromDataBase(ChartMountlyCost)
        ' The monthly chart is ChartBarMnage's target until a chart is clicked.
        ChartBarMnage.Control = ChartMountlyCost
        RestoreChartLayoutFromDataBase(ChartTotalCost)

        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)

        LoadData()
    End Sub

    Private Sub LoadData() Handles Me.RefreshData


        Dim pnl = ShowProgressPanel()
        Try

        ' Clearing first keeps repeated refreshes from adding duplicate series.
        Me.ChartMountlyCost.Series.Clear()
        Dim iSeries = ChartsProvider.GetYears()
        ' Each row yields one bar series named by its Years value, so two rows give two bars for
        ' each Title argument.
        For Each row As DataRow In iSeries.Rows
            Dim seriesName As String = CStr(row("Years"))
            Dim series As New Series(seriesName, ViewType.Bar)
            series.ArgumentDataMember = "Title"
            series.ValueDataMembers.AddRange("Amount")
            series.DataSource = ChartsProvider.GetMonthlyCost(seriesName)
            series.LabelsVisibility = DevExpress.Utils.DefaultBoolean.True
            series.Label.ResolveOverlappingMode = ResolveOverlappingMode.HideOverlapped
            ' Labels show Amount in currency format, and overlapping labels are hidden.
            series.Label.TextPattern = "{V:C}"
            Me.ChartMountlyCost.Series.Add(series)
        Next row
        Me.ChartMountlyCost.RefreshData()
        Me.ChartTotalCost.DataSource = ChartsProvider.GetTotalCost()
        Me.ChartTotalCost.RefreshData()

        Finally
        CloseProgressPanel(pnl)
        End Try
    End Sub

    ''' <summary>
    ''' Closing layout customization saves the form layout under the form's name.
    ''' </summary>
    Private Sub MainLayout_HideCustomization(sender As Object, e As EventArgs) Handles MainLayout.HideCustomization
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub
End Class
