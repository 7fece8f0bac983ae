Imports DevExpress.XtraCharts

''' <summary>
''' The visitors' sales over the whole span of the documents (ChartsProvider.GetVisitorReport):
''' one bar a visitor for each amount the report gives.
''' </summary>
Public Class VisitorsChart
    Inherits ChartDemoModule

    ''' <summary>
    ''' WithEvents lets chart_Click handle this chart's Click.
    ''' </summary>
    Friend WithEvents VisitorChart As New ChartControl With {.Name = "VisitorChart", .Dock = DockStyle.Fill}

    Sub New()
        VisitorChart.Titles.Add(New ChartTitle With {.Text = "Visitors"})
        Controls.Add(VisitorChart)
        VisitorChart.BringToFront()
    End Sub

    ''' <summary>
    ''' Clicking makes this chart the target of the shared chart bar and the focused chart.
    ''' </summary>
    Private Sub chart_Click(sender As Object, e As EventArgs) Handles VisitorChart.Click
        ChartBarMnage.Control = VisitorChart
        BasefocusedChart = VisitorChart
    End Sub

    ''' <summary>
    ''' The saved layout is restored before LoadData, so series it already holds stop LoadData from
    ''' building new ones.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        RestoreChartLayoutFromDataBase(VisitorChart)
        ChartBarMnage.Control = VisitorChart
        BasefocusedChart = VisitorChart
        LoadData()
    End Sub

    ''' <summary>
    ''' Also handles RefreshData, so a refresh rereads the report from the first to the last
    ''' document date and rebinds it.
    ''' </summary>
    Private Sub LoadData() Handles MyBase.RefreshData
        Dim spl = ShowProgressPanel()
        Dim Table As DataTable = ChartsProvider.GetVisitorReport(ChartsProvider.GetFirstDocDate, ChartsProvider.GetLastDocDate)
        ' Series are built only while the chart has none. Later refreshes only rebind the table,
        ' and a Nothing table leaves the chart unbound.
        If Table IsNot Nothing AndAlso VisitorChart.Series.Count = 0 Then
            ' The visitor's name is the report's first text column; each number column is a series.
            Dim Argument As DataColumn = Table.Columns.Cast(Of DataColumn).FirstOrDefault(Function(c) c.DataType Is GetType(String))
            For Each Col As DataColumn In Table.Columns
                ' With no text column, no series are made. Date and Boolean columns are skipped,
                ' and any other non-text column becomes a bar series.
                If Argument Is Nothing OrElse Col.DataType Is GetType(String) OrElse Col.DataType Is GetType(Date) OrElse Col.DataType Is GetType(Boolean) Then Continue For
                Dim S As New Series(Col.ColumnName, ViewType.Bar)
                S.ArgumentDataMember = Argument.ColumnName
                S.ValueDataMembers.AddRange(Col.ColumnName)
                VisitorChart.Series.Add(S)
            Next
        End If
        VisitorChart.DataSource = Table
        VisitorChart.RefreshData()
        CloseProgressPanel(spl)
    End Sub
End Class
