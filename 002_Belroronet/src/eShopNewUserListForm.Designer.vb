<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eShopNewUserListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eShopNewUserListForm))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ActiveUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SetAccountSysCodeBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RefreshBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.UserGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.UserGrid = New DevExpress.XtraGrid.GridControl()
        Me.UserGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainLayout.Controls.Add(Me.ActiveUserBtn)
        Me.MainLayout.Controls.Add(Me.SuspendUserBtn)
        Me.MainLayout.Controls.Add(Me.SetAccountSysCodeBtn)
        Me.MainLayout.Controls.Add(Me.RefreshBtn)
        Me.MainLayout.Controls.Add(Me.UserGridLayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.UserGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1152, 450)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'ActiveUserBtn
        '
        Me.ActiveUserBtn.ImageOptions.Image = CType(resources.GetObject("ActiveUserBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ActiveUserBtn.Location = New System.Drawing.Point(433, 12)
        Me.ActiveUserBtn.Name = "ActiveUserBtn"
        Me.ActiveUserBtn.Size = New System.Drawing.Size(133, 36)
        Me.ActiveUserBtn.StyleController = Me.MainLayout
        ToolTipTitleItem1.Text = "فعال سازی(عدم تعلیق)"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "با انجام این عملیات حساب کاربر از حالت تعلیق خارج می گردد و امکان استفاده از فرو" &
    "شگاه اینترنتی را خواهد داشت"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ActiveUserBtn.SuperTip = SuperToolTip1
        Me.ActiveUserBtn.TabIndex = 9
        Me.ActiveUserBtn.Text = "فعال سازی"
        '
        'SuspendUserBtn
        '
        Me.SuspendUserBtn.ImageOptions.Image = CType(resources.GetObject("SuspendUserBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SuspendUserBtn.Location = New System.Drawing.Point(297, 12)
        Me.SuspendUserBtn.Name = "SuspendUserBtn"
        Me.SuspendUserBtn.Size = New System.Drawing.Size(132, 36)
        Me.SuspendUserBtn.StyleController = Me.MainLayout
        ToolTipTitleItem2.Text = "مسدود کردن(تعلیق)"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "با انجام این عملیات حساب کاربر مسدود یا به اصطلاح تعلیق می گردد و امکان استفاده " &
    "و ثبت فاکتور در فروشگاه را نخواهد داشت"
        SuperToolTip4.Items.Add(ToolTipTitleItem2)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.SuspendUserBtn.SuperTip = SuperToolTip4
        Me.SuspendUserBtn.TabIndex = 8
        Me.SuspendUserBtn.Text = "مسدود کردن کاربر"
        '
        'SetAccountSysCodeBtn
        '
        Me.SetAccountSysCodeBtn.ImageOptions.Image = CType(resources.GetObject("SetAccountSysCodeBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SetAccountSysCodeBtn.Location = New System.Drawing.Point(143, 12)
        Me.SetAccountSysCodeBtn.Name = "SetAccountSysCodeBtn"
        Me.SetAccountSysCodeBtn.Size = New System.Drawing.Size(150, 36)
        Me.SetAccountSysCodeBtn.StyleController = Me.MainLayout
        ToolTipTitleItem3.Text = "اتصال حساب شخص و حساب کاربری فروشگاه"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = resources.GetString("ToolTipItem3.Text")
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "نکته:با توجه به موارد بالا دقت کنید که شخص مورد نظر به درستی انتخاب شده باشد ، " &
    "در غیر اینصورت ممکن است اطلاعات حساب یک مشتری به مشتری دیگری در فروشگاه نمایش" &
    " داده شود"
        SuperToolTip5.Items.Add(ToolTipTitleItem3)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.Items.Add(ToolTipItem10)
        Me.SetAccountSysCodeBtn.SuperTip = SuperToolTip5
        Me.SetAccountSysCodeBtn.TabIndex = 7
        Me.SetAccountSysCodeBtn.Text = "اتصال به حساب شخص"
        '
        'RefreshBtn
        '
        Me.RefreshBtn.ImageOptions.Image = CType(resources.GetObject("RefreshBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshBtn.Location = New System.Drawing.Point(12, 12)
        Me.RefreshBtn.Name = "RefreshBtn"
        Me.RefreshBtn.Size = New System.Drawing.Size(127, 36)
        Me.RefreshBtn.StyleController = Me.MainLayout
        Me.RefreshBtn.TabIndex = 6
        Me.RefreshBtn.Text = "بازخوانی اطلاعات"
        '
        'UserGridLayoutManagerCTRL
        '
        Me.UserGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.UserGridLayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UserGridLayoutManagerCTRL.GL = Nothing
        Me.UserGridLayoutManagerCTRL.GridControl = Me.UserGrid
        Me.UserGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.UserGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.UserGridLayoutManagerCTRL.GridMenuEnable = True
        Me.UserGridLayoutManagerCTRL.GridMenuVisible = True
        Me.UserGridLayoutManagerCTRL.GridView = Me.UserGridView
        Me.UserGridLayoutManagerCTRL.Location = New System.Drawing.Point(570, 12)
        Me.UserGridLayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UserGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.UserGridLayoutManagerCTRL.Name = "UserGridLayoutManagerCTRL"
        Me.UserGridLayoutManagerCTRL.NoAutoRowNo = False
        Me.UserGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.UserGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.UserGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.UserGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.UserGridLayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UserGridLayoutManagerCTRL.RP = Nothing
        Me.UserGridLayoutManagerCTRL.SearchMenuVisible = True
        Me.UserGridLayoutManagerCTRL.Size = New System.Drawing.Size(570, 36)
        Me.UserGridLayoutManagerCTRL.TabIndex = 5
        '
        'UserGrid
        '
        Me.UserGrid.Location = New System.Drawing.Point(12, 52)
        Me.UserGrid.MainView = Me.UserGridView
        Me.UserGrid.Name = "UserGrid"
        Me.UserGrid.Size = New System.Drawing.Size(1128, 386)
        Me.UserGrid.TabIndex = 4
        Me.UserGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.UserGridView})
        '
        'UserGridView
        '
        Me.UserGridView.GridControl = Me.UserGrid
        Me.UserGridView.Name = "UserGridView"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1152, 450)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.UserGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1132, 390)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.UserGridLayoutManagerCTRL
        Me.LayoutControlItem2.Location = New System.Drawing.Point(558, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(574, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.RefreshBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(131, 40)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.SetAccountSysCodeBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(131, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(154, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.SuspendUserBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(285, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(136, 40)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ActiveUserBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(421, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(137, 40)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'eShopNewUserListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 450)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "eShopNewUserListForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "لیست کاربران جدید فروشگاه"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents UserGridLayoutManagerCTRL As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents UserGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents UserGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefreshBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SetAccountSysCodeBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ActiveUserBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SuspendUserBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
