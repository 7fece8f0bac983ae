' Shows person counts by state, city and zone in three charts, restoring each chart's saved layout
' and the form layout from the database before loading data. Clicking a chart points the chart bar
' manager and the base focused chart at it. LoadData runs on load and on the RefreshData event,
' and layout changes are saved when customization closes.
Imports System.Resources
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraCharts.Commands
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Commands
Imports DevExpress.XtraEditors
Imports Belroro.Windows.Models
Imports DevExpress.XtraLayout

Partial Public Class StateCityZoneChart
     Inherits ChartDemoModule

    Private focusedChart As ChartControl
    Public Sub New()
        InitializeComponent()


    End Sub


    ''' <summary>
    ''' Shared by all three charts; TryCast skips any sender that is not a ChartControl.
    ''' </summary>
    Private Sub chart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles  StateChart.Click, ZoneChart.Click, CityChart.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)
        If chart IsNot Nothing Then
            Me.focusedChart = chart
            Me.ChartBarMnage.Control = chart
            BasefocusedChart = chart
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
      
        RestoreChartLayoutFromDataBase(StateChart)
        ChartBarMnage.Control = StateChart
        RestoreChartLayoutFromDataBase(CityChart)
        RestoreChartLayoutFromDataBase(ZoneChart)

        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)
        LoadData()
    End Sub

    Private Sub LoadData() Handles Me.RefreshData
        Dim panel = ShowProgressPanel()
        Try
            StateChart.DataSource = ChartsProvider.GetQuantityPersonOfState
            StateChart.RefreshData()
            CityChart.DataSource = ChartsProvider.GetQuantityPersonOfCity
            CityChart.RefreshData()
            ZoneChart.DataSource = ChartsProvider.GetQuantityPersonOfZone
            ZoneChart.RefreshData()
        Finally
            ' Runs even if a provider call throws, so the progress panel is closed on failure too.
            CloseProgressPanel(panel)
        End Try
    End Sub


    Private Sub MainLayout_HideCustomization(ByVal sender As Object, ByVal e As EventArgs) Handles MainLayout.HideCustomization

        ' Keyed by the form's Name, the same key Form_Load restores from.
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub
End Class
