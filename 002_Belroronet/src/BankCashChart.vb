' Shows bank and cash totals in two charts, restoring each chart's saved layout and the form
' layout before loading data. Clicking a chart points the shared chart toolbar at it, and closing
' layout customization saves the form layout.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Commands
Public Class BankCashChart

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private focusedChart As ChartControl
    Private AllDocsCost As DataTable

    ''' <summary>
    ''' Sends the toolbar and the base form's focused chart to whichever chart was clicked; a sender
    ''' that is not a chart is ignored.
    ''' </summary>
    Private Sub chart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CashsChart.Click, BanksChart.Click
        Dim clickedChart As ChartControl = TryCast(sender, ChartControl)
        If clickedChart IsNot Nothing Then
            focusedChart = clickedChart
            ChartBarMnage.Control = clickedChart
            BasefocusedChart = clickedChart
        End If

    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreChartLayoutFromDataBase(BanksChart)
        ' The toolbar starts on the banks chart until a click moves it.
        ChartBarMnage.Control = BanksChart
        RestoreChartLayoutFromDataBase(CashsChart)
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)
        LoadData()
    End Sub
    ''' <summary>
    ''' Also runs on the base form's RefreshData event; the Finally closes the progress panel even
    ''' if a provider call throws.
    ''' </summary>
    Private Sub LoadData() Handles MyBase.RefreshData
        Dim waitHandle = ShowProgressPanel()
        Try
            BanksChart.DataSource = ChartsProvider.GetTotalBank()
            BanksChart.RefreshData()
            CashsChart.DataSource = ChartsProvider.GetTotalCash()
            CashsChart.RefreshData()
        Finally
            CloseProgressPanel(waitHandle)
        End Try
    End Sub

    Private Sub MainLayout_HideCustomization(sender As Object, e As EventArgs) Handles MainLayout.HideCustomization
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub
End Class
