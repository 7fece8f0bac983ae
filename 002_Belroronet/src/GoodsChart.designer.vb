<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GoodsChart
    Inherits ChartDemoModule

    'Form overrides dispose to clean up the component list.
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
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram4 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle4 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.GoodsQTYChart = New DevExpress.XtraCharts.ChartControl()
        Me.GoodsBenefitChart = New DevExpress.XtraCharts.ChartControl()
        Me.EndDateBox = New PelvaVel.DateBoxPro()
        Me.StartDate = New PelvaVel.DateBoxPro()
        Me.TypeReportRB = New DevExpress.XtraEditors.RadioGroup()
        Me.GoodsG2Chart = New DevExpress.XtraCharts.ChartControl()
        Me.GoodsG1Chart = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.SplitterItem3 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.GoodsQTYChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsBenefitChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeReportRB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsG2Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsG1Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.GoodsQTYChart)
        Me.MainLayout.Controls.Add(Me.GoodsBenefitChart)
        Me.MainLayout.Controls.Add(Me.EndDateBox)
        Me.MainLayout.Controls.Add(Me.StartDate)
        Me.MainLayout.Controls.Add(Me.TypeReportRB)
        Me.MainLayout.Controls.Add(Me.GoodsG2Chart)
        Me.MainLayout.Controls.Add(Me.GoodsG1Chart)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 143)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1009, 64, 812, 500))
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1144, 462)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "LayoutControl1"
        '
        'GoodsQTYChart
        '
        Me.GoodsQTYChart.AppearanceNameSerializable = "Terracotta Pie"
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.GoodsQTYChart.Diagram = XyDiagram1
        Me.GoodsQTYChart.Legend.Name = "Default Legend"
        Me.GoodsQTYChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.GoodsQTYChart.Location = New System.Drawing.Point(593, 236)
        Me.GoodsQTYChart.Name = "GoodsQTYChart"
        Me.GoodsQTYChart.PaletteName = "Terracotta Pie"
        Series1.ArgumentDataMember = "Title"
        Series1.Name = "کالا"
        Series1.ValueDataMembersSerializable = "QtySell"
        Me.GoodsQTYChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.GoodsQTYChart.Size = New System.Drawing.Size(539, 135)
        Me.GoodsQTYChart.TabIndex = 10
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle1.Text = "ده کالای پر فروش دوره"
        Me.GoodsQTYChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'GoodsBenefitChart
        '
        Me.GoodsBenefitChart.AppearanceNameSerializable = "The Trees"
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.GoodsBenefitChart.Diagram = XyDiagram2
        Me.GoodsBenefitChart.Legend.Name = "Default Legend"
        Me.GoodsBenefitChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.GoodsBenefitChart.Location = New System.Drawing.Point(12, 235)
        Me.GoodsBenefitChart.Name = "GoodsBenefitChart"
        Me.GoodsBenefitChart.PaletteName = "The Trees"
        Series2.ArgumentDataMember = "Title"
        Series2.Name = "کالا"
        Series2.ValueDataMembersSerializable = "Benefit"
        Me.GoodsBenefitChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.GoodsBenefitChart.Size = New System.Drawing.Size(562, 136)
        Me.GoodsBenefitChart.TabIndex = 9
        ChartTitle2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle2.Text = "ده کالای بیشترین سود دوره"
        Me.GoodsBenefitChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle2})
        '
        'EndDateBox
        '
        Me.EndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.EndDateBox.Editable = True
        Me.EndDateBox.EditValue = "1393/05/06"
        Me.EndDateBox.Location = New System.Drawing.Point(24, 411)
        Me.EndDateBox.Margin = New System.Windows.Forms.Padding(4)
        Me.EndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.EndDateBox.Name = "EndDateBox"
        Me.EndDateBox.ShamsiDate = "1393/05/06"
        Me.EndDateBox.Size = New System.Drawing.Size(206, 27)
        Me.EndDateBox.TabIndex = 8
        '
        'StartDate
        '
        Me.StartDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.StartDate.Editable = True
        Me.StartDate.EditValue = "1393/05/06"
        Me.StartDate.Location = New System.Drawing.Point(302, 411)
        Me.StartDate.Margin = New System.Windows.Forms.Padding(4)
        Me.StartDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.ShamsiDate = "1393/05/06"
        Me.StartDate.Size = New System.Drawing.Size(192, 27)
        Me.StartDate.TabIndex = 7
        '
        'TypeReportRB
        '
        Me.TypeReportRB.Location = New System.Drawing.Point(605, 411)
        Me.TypeReportRB.MenuManager = Me.MainRibbon
        Me.TypeReportRB.Name = "TypeReportRB"
        Me.TypeReportRB.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "میانگین وزنی"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "فایفو")})
        Me.TypeReportRB.Size = New System.Drawing.Size(515, 27)
        Me.TypeReportRB.StyleController = Me.MainLayout
        Me.TypeReportRB.TabIndex = 6
        '
        'GoodsG2Chart
        '
        Me.GoodsG2Chart.AppearanceNameSerializable = "Pastel Kit"
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.GoodsG2Chart.Diagram = XyDiagram3
        Me.GoodsG2Chart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.GoodsG2Chart.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.GoodsG2Chart.Legend.Direction = DevExpress.XtraCharts.LegendDirection.TopToBottom
        Me.GoodsG2Chart.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBox
        Me.GoodsG2Chart.Legend.Name = "Default Legend"
        Me.GoodsG2Chart.Location = New System.Drawing.Point(12, 12)
        Me.GoodsG2Chart.Name = "GoodsG2Chart"
        Me.GoodsG2Chart.PaletteName = "Pastel Kit"
        Series3.ArgumentDataMember = "GroupName2"
        Series3.Name = "سود گروه"
        Series3.ValueDataMembersSerializable = "Benefit"
        Series4.ArgumentDataMember = "GroupName2"
        Series4.Name = "تعداد فروش"
        Series4.ValueDataMembersSerializable = "QtySell"
        Me.GoodsG2Chart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3, Series4}
        Me.GoodsG2Chart.Size = New System.Drawing.Size(562, 204)
        Me.GoodsG2Chart.TabIndex = 5
        ChartTitle3.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle3.Text = "گزارش سود و تعداد فروش گروه دوم کالا"
        Me.GoodsG2Chart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3})
        '
        'GoodsG1Chart
        '
        XyDiagram4.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram4.AxisY.VisibleInPanesSerializable = "-1"
        Me.GoodsG1Chart.Diagram = XyDiagram4
        Me.GoodsG1Chart.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.GoodsG1Chart.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.GoodsG1Chart.Legend.Direction = DevExpress.XtraCharts.LegendDirection.TopToBottom
        Me.GoodsG1Chart.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBox
        Me.GoodsG1Chart.Legend.Name = "Default Legend"
        Me.GoodsG1Chart.Location = New System.Drawing.Point(593, 12)
        Me.GoodsG1Chart.Name = "GoodsG1Chart"
        Me.GoodsG1Chart.PaletteName = "Mixed"
        Series5.ArgumentDataMember = "GroupName1"
        Series5.Name = "سود گروه"
        Series5.ValueDataMembersSerializable = "Benefit"
        Series6.ArgumentDataMember = "GroupName1"
        Series6.Name = "تعداد فروش"
        Series6.ValueDataMembersSerializable = "QtySell"
        Me.GoodsG1Chart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series5, Series6}
        Me.GoodsG1Chart.Size = New System.Drawing.Size(539, 205)
        Me.GoodsG1Chart.TabIndex = 4
        ChartTitle4.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle4.Text = "گزارش سود و تعداد فروش گروه اول کالا"
        Me.GoodsG1Chart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle4})
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.SplitterItem1, Me.SplitterItem2, Me.SplitterItem3})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1144, 462)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GoodsG1Chart
        Me.LayoutControlItem1.Location = New System.Drawing.Point(581, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(543, 209)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GoodsG2Chart
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(566, 208)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(581, 363)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(543, 79)
        Me.LayoutControlGroup2.Text = "نوع گزارش"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.TypeReportRB
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(66, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(519, 31)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem5})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 363)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(566, 79)
        Me.LayoutControlGroup3.Text = "محدوده تاریخ گزارش"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.StartDate
        Me.LayoutControlItem4.Location = New System.Drawing.Point(278, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(73, 31)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(264, 31)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "تاریخ شروع"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(65, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.EndDateBox
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(73, 31)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(278, 31)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.Text = "تاریخ پایان"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(65, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.GoodsBenefitChart
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 223)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(566, 140)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.GoodsQTYChart
        Me.LayoutControlItem7.Location = New System.Drawing.Point(581, 224)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(543, 139)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(566, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 442)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 208)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(566, 15)
        '
        'SplitterItem3
        '
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(581, 209)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(543, 15)
        '
        'GoodsChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "GoodsChart"
        Me.Size = New System.Drawing.Size(1144, 605)
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsQTYChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsBenefitChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeReportRB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsG2Chart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsG1Chart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodsG2Chart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents GoodsG1Chart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDate As PelvaVel.DateBoxPro
    Friend WithEvents TypeReportRB As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsQTYChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents GoodsBenefitChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem3 As DevExpress.XtraLayout.SplitterItem
End Class
