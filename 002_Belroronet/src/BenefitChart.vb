' Draws a bar chart with one series for each year checked in a list, using monthly "Sood" values
' from ChartsProvider. On load, every available year is added checked, the second benefit-type
' option is selected, and saved chart and form layouts are restored. LoadData rebuilds all series
' whenever the refresh button is clicked or RefreshData is raised. A clicked chart becomes the
' target of the chart toolbar and the base module.
Imports DevExpress.Accessibility
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Commands
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports DevExpress.XtraSplashScreen

Public Class BenefitChart
    Inherits ChartDemoModule
    Private focusedChart As ChartControl
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub chart_Click(sender As Object, e As EventArgs) Handles BenefitCharts.Click
        Dim chart As ChartControl = TryCast(sender, ChartControl)
        If chart Is Nothing Then Return
        focusedChart = chart
        ' Points the chart toolbar at the clicked chart, so its commands act on that chart.
        ChartBarMnage.Control = chart
        Me.BasefocusedChart = chart
    End Sub
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateYearsCheckList()
        ' This index is later passed to GetSoodMonthly as the benefit type for every year queried.
        Me.TypeBenefitRG.SelectedIndex = 1
        RestoreChartLayoutFromDataBase(Me.BenefitCharts)
        ChartBarMnage.Control = Me.BenefitCharts
        FormLayout.RestoreFormLayoutFromDataBase(Me.MainLayout, Me.Name)
    End Sub
    Sub CreateYearsCheckList()
        Me.YearsChkList.Items.Clear()
        For Each r As DataRow In ChartsProvider.GetYears.Rows
            Me.YearsChkList.Items.Add(r("Years"), True)
        Next
    End Sub
    Private Sub RefreshBTN_Click(sender As Object, e As EventArgs) Handles RefreshBTN.Click
        LoadData()
    End Sub
    ''' <summary>
    ''' Clears the existing series first, so repeated refreshes don't stack duplicates, and leaves
    ''' the chart empty when no year is checked.
    ''' </summary>
    Sub LoadData() Handles Me.RefreshData
        Dim sp = ShowProgressPanel()
        Try
        Dim SoodData As DataTable
        Me.BenefitCharts.Series.Clear()
        Dim values = Me.YearsChkList.CheckedItems
        For Each v In Me.YearsChkList.CheckedItems
            Dim Years = v.ToString()
            Dim series1 As New DevExpress.XtraCharts.Series(Years, ViewType.Bar)
            series1.ArgumentDataMember = "Title"
            series1.ValueDataMembers.AddRange(New String() {"Sood"})
            ' Each year runs its own query and gets its own table; the year text also names the
            ' series in the legend.
            SoodData = ChartsProvider.GetSoodMonthly(Years, Me.TypeBenefitRG.SelectedIndex)
            series1.DataSource = SoodData
            Me.BenefitCharts.Series.Add(series1)
        Next
        Me.BenefitCharts.RefreshData()
        Finally
        ' Runs even if a query throws, so the progress panel never stays open.
        CloseProgressPanel(sp)
        End Try
    End Sub

    Private Sub MainLayout_HideCustomization(sender As Object, e As EventArgs) Handles MainLayout.HideCustomization
        ' Saves under the form's Name, the same key Form_Load uses when restoring.
        FormLayout.AddFormLayoutToDataBase(Me.MainLayout, Me.Name)
    End Sub
End Class
