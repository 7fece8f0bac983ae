<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class eShopPersonListForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eShopPersonListForm))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.SuspendUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ActiveUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.UserInfoBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SavePersonToShopBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.PersonGrid = New DevExpress.XtraGrid.GridControl()
        Me.PersonGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PersonGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.PersonGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainLayout.Controls.Add(Me.SuspendUserBtn)
        Me.MainLayout.Controls.Add(Me.ActiveUserBtn)
        Me.MainLayout.Controls.Add(Me.UserInfoBtn)
        Me.MainLayout.Controls.Add(Me.SavePersonToShopBtn)
        Me.MainLayout.Controls.Add(Me.PersonGrid)
        Me.MainLayout.Controls.Add(Me.PersonGridLayoutManagerCTRL)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1164, 450)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'SuspendUserBtn
        '
        Me.SuspendUserBtn.ImageOptions.Image = CType(resources.GetObject("SuspendUserBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SuspendUserBtn.Location = New System.Drawing.Point(290, 12)
        Me.SuspendUserBtn.Name = "SuspendUserBtn"
        Me.SuspendUserBtn.Size = New System.Drawing.Size(130, 36)
        Me.SuspendUserBtn.StyleController = Me.MainLayout
        ToolTipTitleItem1.Text = "مسدود کردن(تعلیق)"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "با انجام این عملیات حساب کاربر مسدود یا به اصطلاح تعلیق می گردد و امکان استفاده " &
    "و ثبت فاکتور در فروشگاه را نخواهد داشت"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.SuspendUserBtn.SuperTip = SuperToolTip1
        Me.SuspendUserBtn.TabIndex = 9
        Me.SuspendUserBtn.Text = "مسدود کردن کاربر"
        '
        'ActiveUserBtn
        '
        Me.ActiveUserBtn.ImageOptions.Image = CType(resources.GetObject("ActiveUserBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ActiveUserBtn.Location = New System.Drawing.Point(424, 12)
        Me.ActiveUserBtn.Name = "ActiveUserBtn"
        Me.ActiveUserBtn.Size = New System.Drawing.Size(115, 36)
        Me.ActiveUserBtn.StyleController = Me.MainLayout
        ToolTipTitleItem2.Text = "فعال سازی(عدم تعلیق)"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "با انجام این عملیات حساب کاربر از حالت تعلیق خارج می گردد و امکان استفاده از فرو" &
    "شگاه اینترنتی را خواهد داشت"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.ActiveUserBtn.SuperTip = SuperToolTip2
        Me.ActiveUserBtn.TabIndex = 10
        Me.ActiveUserBtn.Text = "فعال سازی"
        '
        'UserInfoBtn
        '
        Me.UserInfoBtn.ImageOptions.Image = CType(resources.GetObject("UserInfoBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.UserInfoBtn.Location = New System.Drawing.Point(132, 12)
        Me.UserInfoBtn.Name = "UserInfoBtn"
        Me.UserInfoBtn.Size = New System.Drawing.Size(154, 36)
        Me.UserInfoBtn.StyleController = Me.MainLayout
        Me.UserInfoBtn.TabIndex = 7
        Me.UserInfoBtn.Text = "اطلاعات حساب کاربری"
        '
        'SavePersonToShopBtn
        '
        Me.SavePersonToShopBtn.ImageOptions.Image = CType(resources.GetObject("SavePersonToShopBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SavePersonToShopBtn.Location = New System.Drawing.Point(12, 12)
        Me.SavePersonToShopBtn.Name = "SavePersonToShopBtn"
        Me.SavePersonToShopBtn.Size = New System.Drawing.Size(116, 36)
        Me.SavePersonToShopBtn.StyleController = Me.MainLayout
        Me.SavePersonToShopBtn.TabIndex = 6
        Me.SavePersonToShopBtn.Text = "ثبت در فروشگاه"
        '
        'PersonGrid
        '
        Me.PersonGrid.Location = New System.Drawing.Point(12, 52)
        Me.PersonGrid.MainView = Me.PersonGridView
        Me.PersonGrid.Name = "PersonGrid"
        Me.PersonGrid.Size = New System.Drawing.Size(1140, 386)
        Me.PersonGrid.TabIndex = 5
        Me.PersonGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PersonGridView})
        '
        'PersonGridView
        '
        Me.PersonGridView.GridControl = Me.PersonGrid
        Me.PersonGridView.Name = "PersonGridView"
        '
        'PersonGridLayoutManagerCTRL
        '
        Me.PersonGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.PersonGridLayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.PersonGridLayoutManagerCTRL.GL = Nothing
        Me.PersonGridLayoutManagerCTRL.GridControl = Me.PersonGrid
        Me.PersonGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.PersonGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.PersonGridLayoutManagerCTRL.GridMenuEnable = True
        Me.PersonGridLayoutManagerCTRL.GridMenuVisible = True
        Me.PersonGridLayoutManagerCTRL.GridView = Me.PersonGridView
        Me.PersonGridLayoutManagerCTRL.HelpMenuVisible = True
        Me.PersonGridLayoutManagerCTRL.Location = New System.Drawing.Point(543, 12)
        Me.PersonGridLayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(4)
        Me.PersonGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.PersonGridLayoutManagerCTRL.Name = "PersonGridLayoutManagerCTRL"
        Me.PersonGridLayoutManagerCTRL.NoAutoRowNo = False
        Me.PersonGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.PersonGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.PersonGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.PersonGridLayoutManagerCTRL.RefreshMenuVisible = True
        Me.PersonGridLayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PersonGridLayoutManagerCTRL.RP = Nothing
        Me.PersonGridLayoutManagerCTRL.SearchMenuVisible = True
        Me.PersonGridLayoutManagerCTRL.Size = New System.Drawing.Size(609, 36)
        Me.PersonGridLayoutManagerCTRL.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1164, 450)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PersonGridLayoutManagerCTRL
        Me.LayoutControlItem1.Location = New System.Drawing.Point(531, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(613, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.PersonGrid
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1144, 390)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SavePersonToShopBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(120, 40)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.UserInfoBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(120, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(158, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ActiveUserBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(412, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(119, 40)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.SuspendUserBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(278, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(134, 40)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'eShopPersonListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1164, 450)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "eShopPersonListForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "لیست اشخاص و فروشگاه اینترنتی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.PersonGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents UserInfoBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SavePersonToShopBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PersonGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PersonGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PersonGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ActiveUserBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SuspendUserBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
