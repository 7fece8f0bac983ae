<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BankCashChart
    Inherits ChartDemoModule

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PieSeriesLabel1 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel()
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Russia", New Object() {17.0752R}, 0)
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Canada", New Object() {9.98467R}, 1)
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("USA", New Object() {9.63142R}, 2)
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("China", New Object() {9.59696R}, 3)
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Brazil", New Object() {8.511965R}, 4)
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Australia", New Object() {7.68685R}, 5)
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("India", New Object() {3.28759R}, 6)
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Others", New Object() {81.2R}, 7)
        Dim PieSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Dim PieBurstAnimation1 As DevExpress.XtraCharts.PieBurstAnimation = New DevExpress.XtraCharts.PieBurstAnimation()
        Dim SeriesTitle1 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle()
        Dim PieSeriesLabel2 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel()
        Dim PieSeriesView3 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PieSeriesLabel3 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel()
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Russia", New Object() {17.0752R}, 0)
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Canada", New Object() {9.98467R}, 1)
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("USA", New Object() {9.63142R}, 2)
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("China", New Object() {9.59696R}, 3)
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Brazil", New Object() {8.511965R}, 4)
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Australia", New Object() {7.68685R}, 5)
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("India", New Object() {3.28759R}, 6)
        Dim SeriesPoint16 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Others", New Object() {81.2R}, 7)
        Dim PieSeriesView2 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Dim PieBurstAnimation2 As DevExpress.XtraCharts.PieBurstAnimation = New DevExpress.XtraCharts.PieBurstAnimation()
        Dim SeriesTitle2 As DevExpress.XtraCharts.SeriesTitle = New DevExpress.XtraCharts.SeriesTitle()
        Dim PieSeriesLabel4 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel()
        Dim PieSeriesView4 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CashsChart = New DevExpress.XtraCharts.ChartControl()
        Me.BanksChart = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.CashsChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CashsChart)
        Me.MainLayout.Controls.Add(Me.BanksChart)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 143)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1064, 93, 812, 500)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(756, 298)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "بانک و صندوق"
        '
        'CashsChart
        '
        Me.CashsChart.BorderOptions.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.CashsChart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.CashsChart.Legend.Name = "Default Legend"
        Me.CashsChart.Location = New System.Drawing.Point(12, 12)
        Me.CashsChart.Name = "CashsChart"
        Me.CashsChart.RefreshDataOnRepaint = True
        Me.CashsChart.RuntimeHitTesting = True
        Series1.ArgumentDataMember = "Title"
        PieSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel1.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        PieSeriesLabel1.ColumnIndent = 20
        PieSeriesLabel1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        PieSeriesLabel1.LineLength = 30
        PieSeriesLabel1.Position = DevExpress.XtraCharts.PieSeriesLabelPosition.TwoColumns
        PieSeriesLabel1.TextPattern = "{A}: {V:C} " & Global.Microsoft.VisualBasic.ChrW(10) & "{VP:0%}:درصد از کل"
        Series1.Label = PieSeriesLabel1
        Series1.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series1.LegendTextPattern = "{A}"
        Series1.Name = "Series 1"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint5, SeriesPoint6, SeriesPoint7, SeriesPoint8})
        Series1.ToolTipPointPattern = "{A}: {V:C} " & Global.Microsoft.VisualBasic.ChrW(10) & "{VP:0%}:درصد از کل"
        Series1.ValueDataMembersSerializable = "Amount"
        PieBurstAnimation1.PointDelay = System.TimeSpan.Parse("00:00:00.1000000")
        PieSeriesView1.Animation = PieBurstAnimation1
        PieSeriesView1.Rotation = 90
        PieSeriesView1.RuntimeExploding = True
        SeriesTitle1.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        SeriesTitle1.Text = "جمع کل: {TV:C}"
        PieSeriesView1.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle1})
        Series1.View = PieSeriesView1
        Me.CashsChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PieSeriesLabel2.TextPattern = "{VP:G2}"
        Me.CashsChart.SeriesTemplate.Label = PieSeriesLabel2
        PieSeriesView3.Border.Color = System.Drawing.Color.FromArgb(100, 255, 255, 255)
        Me.CashsChart.SeriesTemplate.View = PieSeriesView3
        Me.CashsChart.Size = New System.Drawing.Size(362, 274)
        Me.CashsChart.TabIndex = 2
        Me.CashsChart.TabStop = False
        ChartTitle1.Indent = 10
        ChartTitle1.Text = "موجودی صندوق ها"
        ChartTitle2.Alignment = System.Drawing.StringAlignment.Far
        ChartTitle2.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        ChartTitle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        ChartTitle2.Text = "From www.nationmaster.com"
        ChartTitle2.TextColor = System.Drawing.Color.Gray
        Me.CashsChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'BanksChart
        '
        Me.BanksChart.BorderOptions.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.BanksChart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.BanksChart.Legend.Name = "Default Legend"
        Me.BanksChart.Location = New System.Drawing.Point(393, 12)
        Me.BanksChart.Name = "BanksChart"
        Me.BanksChart.RefreshDataOnRepaint = True
        Me.BanksChart.RuntimeHitTesting = True
        Series2.ArgumentDataMember = "Title"
        PieSeriesLabel3.BackColor = System.Drawing.Color.Transparent
        PieSeriesLabel3.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        PieSeriesLabel3.ColumnIndent = 20
        PieSeriesLabel3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        PieSeriesLabel3.LineLength = 30
        PieSeriesLabel3.Position = DevExpress.XtraCharts.PieSeriesLabelPosition.TwoColumns
        PieSeriesLabel3.TextPattern = "{A}: {V:C} " & Global.Microsoft.VisualBasic.ChrW(10) & "{VP:0%}:درصد از کل"
        Series2.Label = PieSeriesLabel3
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series2.LegendTextPattern = "{A}"
        Series2.Name = "Series 1"
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint9, SeriesPoint10, SeriesPoint11, SeriesPoint12, SeriesPoint13, SeriesPoint14, SeriesPoint15, SeriesPoint16})
        Series2.ToolTipPointPattern = "{A}: {V:C} " & Global.Microsoft.VisualBasic.ChrW(10) & "{VP:0%}:درصد از کل"
        Series2.ValueDataMembersSerializable = "Amount"
        PieBurstAnimation2.PointDelay = System.TimeSpan.Parse("00:00:00.1000000")
        PieSeriesView2.Animation = PieBurstAnimation2
        PieSeriesView2.Rotation = 90
        PieSeriesView2.RuntimeExploding = True
        SeriesTitle2.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        SeriesTitle2.Text = "جمع کل: {TV:C}"
        PieSeriesView2.Titles.AddRange(New DevExpress.XtraCharts.SeriesTitle() {SeriesTitle2})
        Series2.View = PieSeriesView2
        Me.BanksChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        PieSeriesLabel4.TextPattern = "{VP:G2}"
        Me.BanksChart.SeriesTemplate.Label = PieSeriesLabel4
        PieSeriesView4.Border.Color = System.Drawing.Color.FromArgb(100, 255, 255, 255)
        Me.BanksChart.SeriesTemplate.View = PieSeriesView4
        Me.BanksChart.Size = New System.Drawing.Size(351, 274)
        Me.BanksChart.TabIndex = 2
        Me.BanksChart.TabStop = False
        ChartTitle3.Indent = 10
        ChartTitle3.Text = "موجودی بانک ها"
        ChartTitle4.Alignment = System.Drawing.StringAlignment.Far
        ChartTitle4.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        ChartTitle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        ChartTitle4.Text = "From www.nationmaster.com"
        ChartTitle4.TextColor = System.Drawing.Color.Gray
        Me.BanksChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3, ChartTitle4})
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(756, 298)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BanksChart
        Me.LayoutControlItem1.Location = New System.Drawing.Point(381, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(355, 278)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CashsChart
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(366, 278)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(366, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 278)
        '
        'BankCashChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "BankCashChart"
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashsChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents CashsChart As DevExpress.XtraCharts.ChartControl
    Private WithEvents BanksChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
End Class
