' Shows two charts of the top 20 persons by benefit and by sales price over a chosen date range.
' On load, the saved layouts are restored, the range defaults to the first and last document
' dates, and the charts are filled. LoadData also runs when the base module raises RefreshData.
Imports DevExpress.XtraCharts

Public Class PersonChart
    Inherits ChartDemoModule

    Private focusedChart As ChartControl

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clicking either chart makes it the target of the chart toolbar and the base focused chart,
    ''' so toolbar commands act on the last-clicked chart.
    ''' </summary>
    Private Sub chart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PersonSalesChart.Click, PersonBenefitChart.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)

        If chart IsNot Nothing Then
            focusedChart = chart
            ChartBarMnage.Control = chart
            BasefocusedChart = chart
        End If
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreChartLayoutFromDataBase(PersonBenefitChart)
        ' The benefit chart is the toolbar target until a click changes it.
        ChartBarMnage.Control = PersonBenefitChart
        RestoreChartLayoutFromDataBase(PersonSalesChart)
        ' Set the dates before LoadData, because its queries read them.
        StartDate.ShamsiDate = ChartsProvider.GetFirstDocDate()
        EndDateBox.ShamsiDate = ChartsProvider.GetLastDocDate
        FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Me.Name)

        LoadData()
    End Sub

    ' LoadData all is main data load
    Private Sub LoadData() Handles MyBase.RefreshData
        Dim progressHandle As Object = ShowProgressPanel()
        ' Finally closes the progress panel even if a query throws.
        Try
            PersonBenefitChart.DataSource = ChartsProvider.GetPersonTop20Benefit(StartDate.ShamsiDate, EndDateBox.ShamsiDate)
            PersonBenefitChart.RefreshData()
            PersonSalesChart.DataSource = ChartsProvider.GetPersonTop20SalesPrice(StartDate.ShamsiDate, EndDateBox.ShamsiDate)
            PersonSalesChart.RefreshData()
        Finally
            CloseProgressPanel(progressHandle)
        End Try
    End Sub


    ''' <summary>
    ''' The form layout is saved whenever customization closes, and Form_Load restores it.
    ''' </summary>
    Private Sub MainLayout_HideCustomization(ByVal sender As Object, ByVal e As EventArgs) Handles MainLayout.HideCustomization
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name)
    End Sub

End Class
