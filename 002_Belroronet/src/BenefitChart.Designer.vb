<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BenefitChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BenefitChart))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.RefreshBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.TypeBenefitRG = New DevExpress.XtraEditors.RadioGroup()
        Me.YearsChkList = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.BenefitCharts = New DevExpress.XtraCharts.ChartControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RefreshBBI = New DevExpress.XtraBars.BarButtonItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.TypeBenefitRG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YearsChkList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BenefitCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.RefreshBTN)
        Me.MainLayout.Controls.Add(Me.TypeBenefitRG)
        Me.MainLayout.Controls.Add(Me.YearsChkList)
        Me.MainLayout.Controls.Add(Me.BenefitCharts)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 143)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1108, 124, 812, 500))
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(829, 329)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "LayoutControl1"
        '
        'RefreshBTN
        '
        Me.RefreshBTN.ImageOptions.Image = CType(resources.GetObject("RefreshBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBTN.Location = New System.Drawing.Point(624, 281)
        Me.RefreshBTN.Name = "RefreshBTN"
        Me.RefreshBTN.Size = New System.Drawing.Size(193, 36)
        Me.RefreshBTN.StyleController = Me.MainLayout
        Me.RefreshBTN.TabIndex = 6
        Me.RefreshBTN.Text = "بروز رسانی"
        '
        'TypeBenefitRG
        '
        Me.TypeBenefitRG.Location = New System.Drawing.Point(636, 48)
        Me.TypeBenefitRG.MenuManager = Me.MainRibbon
        Me.TypeBenefitRG.Name = "TypeBenefitRG"
        Me.TypeBenefitRG.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "آخرین خرید"), New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "میانگین"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "فایفو")})
        Me.TypeBenefitRG.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.TypeBenefitRG.Size = New System.Drawing.Size(169, 62)
        Me.TypeBenefitRG.StyleController = Me.MainLayout
        Me.TypeBenefitRG.TabIndex = 5
        '
        'YearsChkList
        '
        Me.YearsChkList.Location = New System.Drawing.Point(636, 177)
        Me.YearsChkList.Name = "YearsChkList"
        Me.YearsChkList.Size = New System.Drawing.Size(169, 88)
        Me.YearsChkList.StyleController = Me.MainLayout
        Me.YearsChkList.TabIndex = 2
        '
        'BenefitCharts
        '
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Label.TextPattern = "{V:C}"
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.BenefitCharts.Diagram = XyDiagram1
        Me.BenefitCharts.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.BenefitCharts.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.BottomOutside
        Me.BenefitCharts.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.BenefitCharts.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBox
        Me.BenefitCharts.Legend.Name = "Default Legend"
        Me.BenefitCharts.Location = New System.Drawing.Point(12, 12)
        Me.BenefitCharts.Name = "BenefitCharts"
        Series1.ArgumentDataMember = "Title"
        Series1.Name = "Series 1"
        Series1.ValueDataMembersSerializable = "SalesAmount"
        Series2.ArgumentDataMember = "Title"
        Series2.Name = "Series 2"
        Series2.ValueDataMembersSerializable = "SalesReturnAmount"
        Series3.ArgumentDataMember = "Title"
        Series3.Name = "Series 3"
        Series3.ValueDataMembersSerializable = "NetSales"
        Me.BenefitCharts.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3}
        Me.BenefitCharts.Size = New System.Drawing.Size(593, 305)
        Me.BenefitCharts.TabIndex = 4
        ChartTitle1.Text = "گزارش سود سالیانه"
        ChartTitle2.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Left
        ChartTitle2.Text = "مبلغ"
        Me.BenefitCharts.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem4, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.SplitterItem1, Me.SplitterItem2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(829, 329)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BenefitCharts
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(597, 309)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.RefreshBTN
        Me.LayoutControlItem4.Location = New System.Drawing.Point(612, 269)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(197, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(612, 129)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(197, 140)
        Me.LayoutControlGroup2.Text = "انتخاب سال جهت گزارش گیری"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.YearsChkList
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(173, 92)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(612, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(197, 114)
        Me.LayoutControlGroup3.Text = "روش محاسبه موجودی انبار"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.TypeBenefitRG
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(173, 66)
        Me.LayoutControlItem3.Text = "روش محاسبه موجودی انبار"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(597, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 309)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 30
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.RefreshBBI)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "بازخوانی اطلاعات"
        '
        'RefreshBBI
        '
        Me.RefreshBBI.Caption = "بازخوانی اطلاعات"
        Me.RefreshBBI.Id = 30
        Me.RefreshBBI.ImageOptions.Image = CType(resources.GetObject("RefreshBBI.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBBI.ImageOptions.LargeImage = CType(resources.GetObject("RefreshBBI.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.RefreshBBI.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys))
        Me.RefreshBBI.Name = "RefreshBBI"
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(612, 114)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(197, 15)
        '
        'BenefitChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "BenefitChart"
        Me.Size = New System.Drawing.Size(829, 472)
        Me.Controls.SetChildIndex(Me.MainLayout, 0)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.TypeBenefitRG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YearsChkList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BenefitCharts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents RefreshBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TypeBenefitRG As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents YearsChkList As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents BenefitCharts As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RefreshBBI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
End Class
