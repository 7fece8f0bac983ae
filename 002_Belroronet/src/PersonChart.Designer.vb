<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonChart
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
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.PersonBenefitChart = New DevExpress.XtraCharts.ChartControl()
        Me.StartDate = New PelvaVel.DateBoxPro()
        Me.EndDateBox = New PelvaVel.DateBoxPro()
        Me.PersonSalesChart = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.PersonBenefitChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonSalesChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.PersonBenefitChart)
        Me.MainLayout.Controls.Add(Me.StartDate)
        Me.MainLayout.Controls.Add(Me.EndDateBox)
        Me.MainLayout.Controls.Add(Me.PersonSalesChart)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 143)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1108, 234, 812, 500))
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1086, 439)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "LayoutControl1"
        '
        'PersonBenefitChart
        '
        Me.PersonBenefitChart.AppearanceNameSerializable = "Northern Lights"
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.PersonBenefitChart.Diagram = XyDiagram1
        Me.PersonBenefitChart.Legend.Name = "Default Legend"
        Me.PersonBenefitChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.PersonBenefitChart.Location = New System.Drawing.Point(12, 12)
        Me.PersonBenefitChart.Name = "PersonBenefitChart"
        Me.PersonBenefitChart.PaletteName = "Office"
        Series1.ArgumentDataMember = "CustomerName"
        Series1.Name = "Series 1"
        Series1.ValueDataMembersSerializable = "Profit"
        Me.PersonBenefitChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.PersonBenefitChart.Size = New System.Drawing.Size(535, 415)
        Me.PersonBenefitChart.TabIndex = 7
        ChartTitle1.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle1.Text = "نمودار 20 شخص پر سود دروه"
        Me.PersonBenefitChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'StartDate
        '
        Me.StartDate.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiLong
        Me.StartDate.Editable = True
        Me.StartDate.EditValue = "1393/05/06"
        Me.StartDate.Location = New System.Drawing.Point(822, 388)
        Me.StartDate.Margin = New System.Windows.Forms.Padding(4)
        Me.StartDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.ShamsiDate = "1393/05/06"
        Me.StartDate.Size = New System.Drawing.Size(172, 27)
        Me.StartDate.TabIndex = 2
        '
        'EndDateBox
        '
        Me.EndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiLong
        Me.EndDateBox.Editable = True
        Me.EndDateBox.EditValue = "1393/05/06"
        Me.EndDateBox.Location = New System.Drawing.Point(578, 388)
        Me.EndDateBox.Margin = New System.Windows.Forms.Padding(4)
        Me.EndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.EndDateBox.Name = "EndDateBox"
        Me.EndDateBox.ShamsiDate = "1393/05/06"
        Me.EndDateBox.Size = New System.Drawing.Size(179, 27)
        Me.EndDateBox.TabIndex = 6
        '
        'PersonSalesChart
        '
        Me.PersonSalesChart.AppearanceNameSerializable = "Terracotta Pie"
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.PersonSalesChart.Diagram = XyDiagram2
        Me.PersonSalesChart.Legend.Name = "Default Legend"
        Me.PersonSalesChart.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.PersonSalesChart.Location = New System.Drawing.Point(566, 12)
        Me.PersonSalesChart.Name = "PersonSalesChart"
        Me.PersonSalesChart.PaletteName = "Terracotta Pie"
        Series2.ArgumentDataMember = "Title"
        Series2.Name = "مبلغ فروش"
        Series2.ValueDataMembersSerializable = "Amount"
        Me.PersonSalesChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.PersonSalesChart.Size = New System.Drawing.Size(508, 336)
        Me.PersonSalesChart.TabIndex = 4
        ChartTitle2.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        ChartTitle2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        ChartTitle2.Text = "نمودار 20 شخص اول که بیشترین خرید را در دوره مورد نظر داشته اند"
        Me.PersonSalesChart.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle2})
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlGroup3, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1086, 439)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PersonSalesChart
        Me.LayoutControlItem1.Location = New System.Drawing.Point(554, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(512, 340)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.PersonBenefitChart
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(539, 419)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(554, 340)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(512, 79)
        Me.LayoutControlGroup3.Text = "محدوده تاریخ گزارش"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.StartDate
        Me.LayoutControlItem4.Location = New System.Drawing.Point(244, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(74, 31)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(244, 31)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "تاریخ شروع"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(65, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.EndDateBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(66, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(244, 31)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "تاریخ پایان"
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(56, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(539, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 419)
        '
        'PersonChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "PersonChart"
        Me.Size = New System.Drawing.Size(1086, 582)
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonBenefitChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonSalesChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents StartDate As PelvaVel.DateBoxPro
    Friend WithEvents EndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents PersonSalesChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PersonBenefitChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
End Class
