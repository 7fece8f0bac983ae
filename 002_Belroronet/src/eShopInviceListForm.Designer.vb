<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eShopInviceListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eShopInviceListForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.InvoiceRemoveBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveInvoiceBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.InvoiceInfoBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RefreshInvoiceBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.eShopInvoiceGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.InvoiceGrid = New DevExpress.XtraGrid.GridControl()
        Me.InvoiceGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.InvoiceGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.InvoiceRemoveBtn)
        Me.MainLayout.Controls.Add(Me.SaveInvoiceBtn)
        Me.MainLayout.Controls.Add(Me.InvoiceInfoBtn)
        Me.MainLayout.Controls.Add(Me.RefreshInvoiceBtn)
        Me.MainLayout.Controls.Add(Me.eShopInvoiceGridLayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.InvoiceGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1123, 450)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'InvoiceRemoveBtn
        '
        Me.InvoiceRemoveBtn.ImageOptions.Image = CType(resources.GetObject("InvoiceRemoveBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.InvoiceRemoveBtn.Location = New System.Drawing.Point(154, 12)
        Me.InvoiceRemoveBtn.Name = "InvoiceRemoveBtn"
        Me.InvoiceRemoveBtn.Size = New System.Drawing.Size(142, 36)
        Me.InvoiceRemoveBtn.StyleController = Me.MainLayout
        Me.InvoiceRemoveBtn.TabIndex = 9
        Me.InvoiceRemoveBtn.Text = "حذف فاکتور ها"
        '
        'SaveInvoiceBtn
        '
        Me.SaveInvoiceBtn.ImageOptions.Image = CType(resources.GetObject("SaveInvoiceBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveInvoiceBtn.Location = New System.Drawing.Point(452, 12)
        Me.SaveInvoiceBtn.Name = "SaveInvoiceBtn"
        Me.SaveInvoiceBtn.Size = New System.Drawing.Size(149, 36)
        Me.SaveInvoiceBtn.StyleController = Me.MainLayout
        Me.SaveInvoiceBtn.TabIndex = 8
        Me.SaveInvoiceBtn.Text = "ثبت فاکتورها"
        '
        'InvoiceInfoBtn
        '
        Me.InvoiceInfoBtn.ImageOptions.Image = CType(resources.GetObject("InvoiceInfoBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.InvoiceInfoBtn.Location = New System.Drawing.Point(300, 12)
        Me.InvoiceInfoBtn.Name = "InvoiceInfoBtn"
        Me.InvoiceInfoBtn.Size = New System.Drawing.Size(148, 36)
        Me.InvoiceInfoBtn.StyleController = Me.MainLayout
        Me.InvoiceInfoBtn.TabIndex = 7
        Me.InvoiceInfoBtn.Text = "اطلاعات فاکتور"
        '
        'RefreshInvoiceBtn
        '
        Me.RefreshInvoiceBtn.ImageOptions.Image = CType(resources.GetObject("RefreshInvoiceBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshInvoiceBtn.Location = New System.Drawing.Point(12, 12)
        Me.RefreshInvoiceBtn.Name = "RefreshInvoiceBtn"
        Me.RefreshInvoiceBtn.Size = New System.Drawing.Size(138, 36)
        Me.RefreshInvoiceBtn.StyleController = Me.MainLayout
        Me.RefreshInvoiceBtn.TabIndex = 6
        Me.RefreshInvoiceBtn.Text = "بازخوانی اطلاعات"
        '
        'eShopInvoiceGridLayoutManagerCTRL
        '
        Me.eShopInvoiceGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.eShopInvoiceGridLayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.eShopInvoiceGridLayoutManagerCTRL.GL = Nothing
        Me.eShopInvoiceGridLayoutManagerCTRL.GridControl = Me.InvoiceGrid
        Me.eShopInvoiceGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.eShopInvoiceGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.eShopInvoiceGridLayoutManagerCTRL.GridMenuEnable = True
        Me.eShopInvoiceGridLayoutManagerCTRL.GridMenuVisible = True
        Me.eShopInvoiceGridLayoutManagerCTRL.GridView = Me.InvoiceGridView
        Me.eShopInvoiceGridLayoutManagerCTRL.Location = New System.Drawing.Point(605, 12)
        Me.eShopInvoiceGridLayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.eShopInvoiceGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.eShopInvoiceGridLayoutManagerCTRL.Name = "eShopInvoiceGridLayoutManagerCTRL"
        Me.eShopInvoiceGridLayoutManagerCTRL.NoAutoRowNo = False
        Me.eShopInvoiceGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.eShopInvoiceGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.eShopInvoiceGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.eShopInvoiceGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.eShopInvoiceGridLayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.eShopInvoiceGridLayoutManagerCTRL.RP = Nothing
        Me.eShopInvoiceGridLayoutManagerCTRL.SearchMenuVisible = True
        Me.eShopInvoiceGridLayoutManagerCTRL.Size = New System.Drawing.Size(506, 36)
        Me.eShopInvoiceGridLayoutManagerCTRL.TabIndex = 5
        '
        'InvoiceGrid
        '
        Me.InvoiceGrid.Location = New System.Drawing.Point(12, 52)
        Me.InvoiceGrid.MainView = Me.InvoiceGridView
        Me.InvoiceGrid.Name = "InvoiceGrid"
        Me.InvoiceGrid.Size = New System.Drawing.Size(1099, 386)
        Me.InvoiceGrid.TabIndex = 4
        Me.InvoiceGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.InvoiceGridView})
        '
        'InvoiceGridView
        '
        Me.InvoiceGridView.GridControl = Me.InvoiceGrid
        Me.InvoiceGridView.Name = "InvoiceGridView"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1123, 450)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.InvoiceGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1103, 390)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.eShopInvoiceGridLayoutManagerCTRL
        Me.LayoutControlItem2.Location = New System.Drawing.Point(593, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(510, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.RefreshInvoiceBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(142, 40)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.InvoiceInfoBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(288, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(152, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.SaveInvoiceBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(440, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(153, 40)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.InvoiceRemoveBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(142, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(146, 40)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'eShopInviceListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1123, 450)
        Me.Controls.Add(Me.MainLayout)
        Me.HelpButton = True
        Me.Name = "eShopInviceListForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "لیست فاکتورهای ثبت نشده فروشگاه اینترنتی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.InvoiceGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents InvoiceGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents InvoiceGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefreshInvoiceBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents eShopInvoiceGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceRemoveBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveInvoiceBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents InvoiceInfoBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
