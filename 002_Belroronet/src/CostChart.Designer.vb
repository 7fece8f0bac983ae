<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CostChart
    Inherits ChartDemoModule

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim DoughnutSeriesLabel1 As DevExpress.XtraCharts.DoughnutSeriesLabel = New DevExpress.XtraCharts.DoughnutSeriesLabel()
        Dim DoughnutSeriesView2 As DevExpress.XtraCharts.DoughnutSeriesView = New DevExpress.XtraCharts.DoughnutSeriesView()
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ChartMountlyCost = New DevExpress.XtraCharts.ChartControl()
        Me.ChartTotalCost = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ChartMountlyCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DoughnutSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.ChartMountlyCost)
        Me.MainLayout.Controls.Add(Me.ChartTotalCost)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 143)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 209, 812, 500)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1095, 381)
        Me.MainLayout.TabIndex = 5
        Me.MainLayout.Text = "LayoutControl1"
        '
        'ChartMountlyCost
        '
        Me.ChartMountlyCost.BorderOptions.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChartMountlyCost.CrosshairOptions.LinesMode = DevExpress.XtraCharts.CrosshairLinesMode.Free
        Me.ChartMountlyCost.CrosshairOptions.ShowArgumentLine = False
        Me.ChartMountlyCost.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBoxAndMarker
        Me.ChartMountlyCost.Legend.Name = "Default Legend"
        Me.ChartMountlyCost.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartMountlyCost.Location = New System.Drawing.Point(12, 12)
        Me.ChartMountlyCost.Margin = New System.Windows.Forms.Padding(0)
        Me.ChartMountlyCost.Name = "ChartMountlyCost"
        Me.ChartMountlyCost.Padding.Bottom = 10
        Me.ChartMountlyCost.Padding.Left = 10
        Me.ChartMountlyCost.Padding.Right = 10
        Me.ChartMountlyCost.Padding.Top = 10
        Me.ChartMountlyCost.PaletteName = "Aspect"
        Me.ChartMountlyCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChartMountlyCost.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.ChartMountlyCost.Size = New System.Drawing.Size(518, 357)
        Me.ChartMountlyCost.TabIndex = 10
        ChartTitle3.Text = "نمودار ماهیانه هزینه ها"
        Me.ChartMountlyCost.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3})
        '
        'ChartTotalCost
        '
        Me.ChartTotalCost.BorderOptions.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChartTotalCost.EmptyChartText.Text = "نمودار کل هزینه ها"
        Me.ChartTotalCost.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.ChartTotalCost.Legend.BackColor = System.Drawing.Color.Transparent
        Me.ChartTotalCost.Legend.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChartTotalCost.Legend.Margins.Bottom = 0
        Me.ChartTotalCost.Legend.Margins.Left = 0
        Me.ChartTotalCost.Legend.Margins.Right = 0
        Me.ChartTotalCost.Legend.Margins.Top = 0
        Me.ChartTotalCost.Legend.MaxHorizontalPercentage = 85.0R
        Me.ChartTotalCost.Legend.Name = "Default Legend"
        Me.ChartTotalCost.Legend.Padding.Bottom = 0
        Me.ChartTotalCost.Legend.Padding.Left = 0
        Me.ChartTotalCost.Legend.Padding.Right = 0
        Me.ChartTotalCost.Legend.Padding.Top = 0
        Me.ChartTotalCost.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartTotalCost.Location = New System.Drawing.Point(549, 12)
        Me.ChartTotalCost.Margin = New System.Windows.Forms.Padding(0)
        Me.ChartTotalCost.Name = "ChartTotalCost"
        Me.ChartTotalCost.Padding.Bottom = 10
        Me.ChartTotalCost.Padding.Left = 10
        Me.ChartTotalCost.Padding.Right = 10
        Me.ChartTotalCost.Padding.Top = 10
        Me.ChartTotalCost.RefreshDataOnRepaint = True
        Me.ChartTotalCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChartTotalCost.RuntimeHitTesting = True
        Me.ChartTotalCost.SeriesNameTemplate.Tag = "نمودار کل هزینه ها"
        Series2.ArgumentDataMember = "Title"
        DoughnutSeriesLabel1.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        DoughnutSeriesLabel1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Empty
        DoughnutSeriesLabel1.Position = DevExpress.XtraCharts.PieSeriesLabelPosition.Inside
        DoughnutSeriesLabel1.ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        DoughnutSeriesLabel1.TextColor = System.Drawing.Color.White
        DoughnutSeriesLabel1.TextPattern = "{VP:0%}" & Global.Microsoft.VisualBasic.ChrW(10)
        Series2.Label = DoughnutSeriesLabel1
        Series2.LegendTextPattern = "{A}"
        Series2.Name = "Series 1"
        Series2.ToolTipPointPattern = "{A}: {V:C} " & Global.Microsoft.VisualBasic.ChrW(10) & "{VP:0%}:درصد از کل"
        Series2.ValueDataMembersSerializable = "Amount"
        DoughnutSeriesView2.RuntimeExploding = True
        DoughnutSeriesView2.TotalLabel.TextPattern = "جمع کل هزینه ها" & Global.Microsoft.VisualBasic.ChrW(10) & "{TV:C}" & Global.Microsoft.VisualBasic.ChrW(10)
        DoughnutSeriesView2.TotalLabel.Visible = True
        Series2.View = DoughnutSeriesView2
        Me.ChartTotalCost.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.ChartTotalCost.Size = New System.Drawing.Size(534, 357)
        Me.ChartTotalCost.TabIndex = 9
        ChartTitle4.Text = "نمودار کل هزینه ها"
        Me.ChartTotalCost.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle4})
        Me.ChartTotalCost.ToolTipEnabled = DevExpress.Utils.DefaultBoolean.[True]
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem1, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1095, 381)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ChartTotalCost
        Me.LayoutControlItem2.Location = New System.Drawing.Point(537, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(538, 361)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ChartMountlyCost
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(522, 361)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(522, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 361)
        '
        'CostChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "CostChart"
        Me.Size = New System.Drawing.Size(1095, 524)
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ChartMountlyCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DoughnutSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents ChartTotalCost As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ChartMountlyCost As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
End Class
