' Shows monthly sales in a DevExpress chart. On load it restores the saved layout, binds the chart
' to the bar manager and base class, and loads data; clicks rebind them, and RefreshData reloads.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Commands
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Commands
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraCharts.Printing

Public Class SalesChart
    Inherits ChartDemoModule

    Private focusedChart As ChartControl

    ''' <summary>
    ''' Clicks from senders that are not a ChartControl are ignored; otherwise the toolbar and base
    ''' class are pointed at the clicked chart.
    ''' </summary>
    Private Sub chart_Click(sender As Object, e As EventArgs) Handles SaleChart.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)
        If chart Is Nothing Then
            Return
        End If
        focusedChart = chart
        ChartBarMnage.Control = chart
        BasefocusedChart = chart
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ChartDemoModule.RestoreChartLayoutFromDataBase(SaleChart)
        ChartBarMnage.Control = SaleChart
        BasefocusedChart = SaleChart
        LoadData()
    End Sub

    Private Sub LoadData() Handles MyBase.RefreshData
        Dim spl = ShowProgressPanel()
        Try
            SaleChart.DataSource = ChartsProvider.GetMonthlySales
            SaleChart.RefreshData()
        Finally
            CloseProgressPanel(spl)
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
End Class
