<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogsReportForm
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsReportForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.DeleteLogBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LogGridLayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.LogGrid = New DevExpress.XtraGrid.GridControl()
        Me.LogGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.DeleteLogBtn)
        Me.MainLayout.Controls.Add(Me.LogGridLayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.LogGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(947, 528)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'DeleteLogBtn
        '
        Me.DeleteLogBtn.ImageOptions.Image = CType(resources.GetObject("DeleteLogBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteLogBtn.Location = New System.Drawing.Point(12, 12)
        Me.DeleteLogBtn.Name = "DeleteLogBtn"
        Me.DeleteLogBtn.Size = New System.Drawing.Size(138, 36)
        Me.DeleteLogBtn.StyleController = Me.MainLayout
        Me.DeleteLogBtn.TabIndex = 6
        Me.DeleteLogBtn.Text = "حذف همه خطاها"
        '
        'LogGridLayoutManagerCTRL
        '
        Me.LogGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.LogGridLayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.LogGridLayoutManagerCTRL.GL = Nothing
        Me.LogGridLayoutManagerCTRL.GridControl = Me.LogGrid
        Me.LogGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.LogGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.LogGridLayoutManagerCTRL.GridMenuEnable = True
        Me.LogGridLayoutManagerCTRL.GridMenuVisible = True
        Me.LogGridLayoutManagerCTRL.GridView = Me.LogGridView
        Me.LogGridLayoutManagerCTRL.Location = New System.Drawing.Point(154, 12)
        Me.LogGridLayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LogGridLayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.LogGridLayoutManagerCTRL.Name = "LogGridLayoutManagerCTRL"
        Me.LogGridLayoutManagerCTRL.NoAutoRowNo = False
        Me.LogGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.LogGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.LogGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.LogGridLayoutManagerCTRL.RefreshMenuVisible = True
        Me.LogGridLayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LogGridLayoutManagerCTRL.RP = Nothing
        Me.LogGridLayoutManagerCTRL.SearchMenuVisible = True
        Me.LogGridLayoutManagerCTRL.Size = New System.Drawing.Size(781, 36)
        Me.LogGridLayoutManagerCTRL.TabIndex = 5
        '
        'LogGrid
        '
        Me.LogGrid.Location = New System.Drawing.Point(12, 52)
        Me.LogGrid.MainView = Me.LogGridView
        Me.LogGrid.Name = "LogGrid"
        Me.LogGrid.Size = New System.Drawing.Size(923, 464)
        Me.LogGrid.TabIndex = 4
        Me.LogGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.LogGridView})
        '
        'LogGridView
        '
        Me.LogGridView.GridControl = Me.LogGrid
        Me.LogGridView.Name = "LogGridView"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(947, 528)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.LogGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(927, 468)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.LogGridLayoutManagerCTRL
        Me.LayoutControlItem2.Location = New System.Drawing.Point(142, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(785, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DeleteLogBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(142, 40)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LogsReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(947, 528)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "LogsReportForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "لیست خطاهای فروشگاه و API"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DeleteLogBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LogGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents LogGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents LogGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
