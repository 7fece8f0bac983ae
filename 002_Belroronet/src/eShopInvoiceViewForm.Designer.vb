<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eShopInvoiceViewForm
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.plateNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.postalAddressBox = New DevExpress.XtraEditors.TextEdit()
        Me.postalCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.unitNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.addressIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.provinceTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.firstnameBox = New DevExpress.XtraEditors.TextEdit()
        Me.cityTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.lastnameBox = New DevExpress.XtraEditors.TextEdit()
        Me.phoneBox = New DevExpress.XtraEditors.TextEdit()
        Me.detailCountBox = New DevExpress.XtraEditors.TextEdit()
        Me.invoiceDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.commentBox = New DevExpress.XtraEditors.TextEdit()
        Me.accountAccountingIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.accountIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.invoiceIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.addressIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.invoiceIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.commentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.detailCountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.accountIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.invoiceDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.accountAccountingIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AddressGroupLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.postalCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cityTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.provinceTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.postalAddressLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.plateNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.unitNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.phoneLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lastnameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.firstnameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plateNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.postalAddressBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.postalCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unitNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.addressIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provinceTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.firstnameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cityTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lastnameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phoneBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailCountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.invoiceDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.commentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.accountAccountingIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.accountIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.invoiceIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.addressIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.invoiceIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.commentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detailCountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.accountIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.invoiceDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.accountAccountingIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressGroupLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.postalCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cityTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.provinceTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.postalAddressLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plateNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unitNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phoneLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lastnameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.firstnameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.LayoutControl1.Controls.Add(Me.DetailGrid)
        Me.LayoutControl1.Controls.Add(Me.plateNoBox)
        Me.LayoutControl1.Controls.Add(Me.postalAddressBox)
        Me.LayoutControl1.Controls.Add(Me.postalCodeBox)
        Me.LayoutControl1.Controls.Add(Me.unitNoBox)
        Me.LayoutControl1.Controls.Add(Me.addressIdBox)
        Me.LayoutControl1.Controls.Add(Me.provinceTitleBox)
        Me.LayoutControl1.Controls.Add(Me.firstnameBox)
        Me.LayoutControl1.Controls.Add(Me.cityTitleBox)
        Me.LayoutControl1.Controls.Add(Me.lastnameBox)
        Me.LayoutControl1.Controls.Add(Me.phoneBox)
        Me.LayoutControl1.Controls.Add(Me.detailCountBox)
        Me.LayoutControl1.Controls.Add(Me.invoiceDateBox)
        Me.LayoutControl1.Controls.Add(Me.commentBox)
        Me.LayoutControl1.Controls.Add(Me.accountAccountingIdBox)
        Me.LayoutControl1.Controls.Add(Me.accountIdBox)
        Me.LayoutControl1.Controls.Add(Me.invoiceIdBox)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.addressIdLay})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1160, 498)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "MainLayout"
        '
        'GridLayoutManagerCTRL1
        '
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.DetailGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.DetailView
        Me.GridLayoutManagerCTRL1.HelpMenuVisible = True
        Me.GridLayoutManagerCTRL1.Location = New System.Drawing.Point(12, 113)
        Me.GridLayoutManagerCTRL1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        Me.GridLayoutManagerCTRL1.Size = New System.Drawing.Size(1136, 34)
        Me.GridLayoutManagerCTRL1.TabIndex = 22
        '
        'DetailGrid
        '
        Me.DetailGrid.Location = New System.Drawing.Point(12, 151)
        Me.DetailGrid.MainView = Me.DetailView
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.Size = New System.Drawing.Size(1136, 335)
        Me.DetailGrid.TabIndex = 21
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailView})
        '
        'DetailView
        '
        Me.DetailView.GridControl = Me.DetailGrid
        Me.DetailView.Name = "DetailView"
        '
        'plateNoBox
        '
        Me.plateNoBox.Location = New System.Drawing.Point(388, 75)
        Me.plateNoBox.Name = "plateNoBox"
        Me.plateNoBox.Size = New System.Drawing.Size(62, 22)
        Me.plateNoBox.StyleController = Me.LayoutControl1
        Me.plateNoBox.TabIndex = 20
        '
        'postalAddressBox
        '
        Me.postalAddressBox.Location = New System.Drawing.Point(514, 75)
        Me.postalAddressBox.Name = "postalAddressBox"
        Me.postalAddressBox.Size = New System.Drawing.Size(537, 22)
        Me.postalAddressBox.StyleController = Me.LayoutControl1
        Me.postalAddressBox.TabIndex = 19
        '
        'postalCodeBox
        '
        Me.postalCodeBox.Location = New System.Drawing.Point(24, 75)
        Me.postalCodeBox.Name = "postalCodeBox"
        Me.postalCodeBox.Size = New System.Drawing.Size(158, 22)
        Me.postalCodeBox.StyleController = Me.LayoutControl1
        Me.postalCodeBox.TabIndex = 18
        '
        'unitNoBox
        '
        Me.unitNoBox.Location = New System.Drawing.Point(246, 75)
        Me.unitNoBox.Name = "unitNoBox"
        Me.unitNoBox.Size = New System.Drawing.Size(78, 22)
        Me.unitNoBox.StyleController = Me.LayoutControl1
        Me.unitNoBox.TabIndex = 17
        '
        'addressIdBox
        '
        Me.addressIdBox.Location = New System.Drawing.Point(989, 75)
        Me.addressIdBox.Name = "addressIdBox"
        Me.addressIdBox.Size = New System.Drawing.Size(62, 22)
        Me.addressIdBox.StyleController = Me.LayoutControl1
        Me.addressIdBox.TabIndex = 16
        '
        'provinceTitleBox
        '
        Me.provinceTitleBox.Location = New System.Drawing.Point(246, 49)
        Me.provinceTitleBox.Name = "provinceTitleBox"
        Me.provinceTitleBox.Size = New System.Drawing.Size(204, 22)
        Me.provinceTitleBox.StyleController = Me.LayoutControl1
        Me.provinceTitleBox.TabIndex = 15
        '
        'firstnameBox
        '
        Me.firstnameBox.Location = New System.Drawing.Point(930, 49)
        Me.firstnameBox.Name = "firstnameBox"
        Me.firstnameBox.Size = New System.Drawing.Size(121, 22)
        Me.firstnameBox.StyleController = Me.LayoutControl1
        Me.firstnameBox.TabIndex = 14
        '
        'cityTitleBox
        '
        Me.cityTitleBox.Location = New System.Drawing.Point(24, 49)
        Me.cityTitleBox.Name = "cityTitleBox"
        Me.cityTitleBox.Size = New System.Drawing.Size(158, 22)
        Me.cityTitleBox.StyleController = Me.LayoutControl1
        Me.cityTitleBox.TabIndex = 13
        '
        'lastnameBox
        '
        Me.lastnameBox.Location = New System.Drawing.Point(726, 49)
        Me.lastnameBox.Name = "lastnameBox"
        Me.lastnameBox.Size = New System.Drawing.Size(140, 22)
        Me.lastnameBox.StyleController = Me.LayoutControl1
        Me.lastnameBox.TabIndex = 12
        '
        'phoneBox
        '
        Me.phoneBox.Location = New System.Drawing.Point(514, 49)
        Me.phoneBox.Name = "phoneBox"
        Me.phoneBox.Size = New System.Drawing.Size(148, 22)
        Me.phoneBox.StyleController = Me.LayoutControl1
        Me.phoneBox.TabIndex = 11
        '
        'detailCountBox
        '
        Me.detailCountBox.Location = New System.Drawing.Point(12, 12)
        Me.detailCountBox.Name = "detailCountBox"
        Me.detailCountBox.Size = New System.Drawing.Size(62, 22)
        Me.detailCountBox.StyleController = Me.LayoutControl1
        Me.detailCountBox.TabIndex = 10
        '
        'invoiceDateBox
        '
        Me.invoiceDateBox.Location = New System.Drawing.Point(514, 12)
        Me.invoiceDateBox.Name = "invoiceDateBox"
        Me.invoiceDateBox.Size = New System.Drawing.Size(86, 22)
        Me.invoiceDateBox.StyleController = Me.LayoutControl1
        Me.invoiceDateBox.TabIndex = 9
        '
        'commentBox
        '
        Me.commentBox.Location = New System.Drawing.Point(264, 12)
        Me.commentBox.Name = "commentBox"
        Me.commentBox.Size = New System.Drawing.Size(186, 22)
        Me.commentBox.StyleController = Me.LayoutControl1
        Me.commentBox.TabIndex = 8
        '
        'accountAccountingIdBox
        '
        Me.accountAccountingIdBox.Location = New System.Drawing.Point(138, 12)
        Me.accountAccountingIdBox.Name = "accountAccountingIdBox"
        Me.accountAccountingIdBox.Size = New System.Drawing.Size(62, 22)
        Me.accountAccountingIdBox.StyleController = Me.LayoutControl1
        Me.accountAccountingIdBox.TabIndex = 6
        '
        'accountIdBox
        '
        Me.accountIdBox.Location = New System.Drawing.Point(664, 12)
        Me.accountIdBox.Name = "accountIdBox"
        Me.accountIdBox.Size = New System.Drawing.Size(200, 22)
        Me.accountIdBox.StyleController = Me.LayoutControl1
        Me.accountIdBox.TabIndex = 5
        '
        'invoiceIdBox
        '
        Me.invoiceIdBox.Location = New System.Drawing.Point(928, 12)
        Me.invoiceIdBox.Name = "invoiceIdBox"
        Me.invoiceIdBox.Size = New System.Drawing.Size(160, 22)
        Me.invoiceIdBox.StyleController = Me.LayoutControl1
        Me.invoiceIdBox.TabIndex = 4
        '
        'addressIdLay
        '
        Me.addressIdLay.Control = Me.addressIdBox
        Me.addressIdLay.Location = New System.Drawing.Point(965, 26)
        Me.addressIdLay.Name = "addressIdLay"
        Me.addressIdLay.Size = New System.Drawing.Size(126, 26)
        Me.addressIdLay.Text = "کد آدرس"
        Me.addressIdLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.invoiceIdLay, Me.commentLay, Me.detailCountLay, Me.accountIdLay, Me.invoiceDateLay, Me.accountAccountingIdLay, Me.AddressGroupLay, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1160, 498)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'invoiceIdLay
        '
        Me.invoiceIdLay.Control = Me.invoiceIdBox
        Me.invoiceIdLay.Location = New System.Drawing.Point(916, 0)
        Me.invoiceIdLay.Name = "invoiceIdLay"
        Me.invoiceIdLay.Size = New System.Drawing.Size(224, 26)
        Me.invoiceIdLay.Text = "کد فاکتور"
        Me.invoiceIdLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'commentLay
        '
        Me.commentLay.Control = Me.commentBox
        Me.commentLay.Location = New System.Drawing.Point(252, 0)
        Me.commentLay.Name = "commentLay"
        Me.commentLay.Size = New System.Drawing.Size(250, 26)
        Me.commentLay.Text = "توضیحات"
        Me.commentLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'detailCountLay
        '
        Me.detailCountLay.Control = Me.detailCountBox
        Me.detailCountLay.Location = New System.Drawing.Point(0, 0)
        Me.detailCountLay.Name = "detailCountLay"
        Me.detailCountLay.Size = New System.Drawing.Size(126, 26)
        Me.detailCountLay.Text = "تعداد اقلام"
        Me.detailCountLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'accountIdLay
        '
        Me.accountIdLay.Control = Me.accountIdBox
        Me.accountIdLay.Location = New System.Drawing.Point(652, 0)
        Me.accountIdLay.Name = "accountIdLay"
        Me.accountIdLay.Size = New System.Drawing.Size(264, 26)
        Me.accountIdLay.Text = "کد کاربر"
        Me.accountIdLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'invoiceDateLay
        '
        Me.invoiceDateLay.Control = Me.invoiceDateBox
        Me.invoiceDateLay.Location = New System.Drawing.Point(502, 0)
        Me.invoiceDateLay.Name = "invoiceDateLay"
        Me.invoiceDateLay.Size = New System.Drawing.Size(150, 26)
        Me.invoiceDateLay.Text = "تاریخ فاکتور"
        Me.invoiceDateLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'accountAccountingIdLay
        '
        Me.accountAccountingIdLay.Control = Me.accountAccountingIdBox
        Me.accountAccountingIdLay.Location = New System.Drawing.Point(126, 0)
        Me.accountAccountingIdLay.Name = "accountAccountingIdLay"
        Me.accountAccountingIdLay.Size = New System.Drawing.Size(126, 26)
        Me.accountAccountingIdLay.Text = "کد حساب"
        Me.accountAccountingIdLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'AddressGroupLay
        '
        Me.AddressGroupLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.postalCodeLay, Me.cityTitleLay, Me.provinceTitleLay, Me.postalAddressLay, Me.plateNoLay, Me.unitNoLay, Me.phoneLay, Me.lastnameLay, Me.firstnameLay})
        Me.AddressGroupLay.Location = New System.Drawing.Point(0, 26)
        Me.AddressGroupLay.Name = "AddressGroupLay"
        Me.AddressGroupLay.Size = New System.Drawing.Size(1140, 75)
        Me.AddressGroupLay.Text = "آدرس"
        Me.AddressGroupLay.TextLocation = DevExpress.Utils.Locations.Top
        '
        'postalCodeLay
        '
        Me.postalCodeLay.Control = Me.postalCodeBox
        Me.postalCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.postalCodeLay.Name = "postalCodeLay"
        Me.postalCodeLay.Size = New System.Drawing.Size(222, 26)
        Me.postalCodeLay.Text = "کد پستی"
        Me.postalCodeLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'cityTitleLay
        '
        Me.cityTitleLay.Control = Me.cityTitleBox
        Me.cityTitleLay.Location = New System.Drawing.Point(0, 0)
        Me.cityTitleLay.Name = "cityTitleLay"
        Me.cityTitleLay.Size = New System.Drawing.Size(222, 26)
        Me.cityTitleLay.Text = "شهر"
        Me.cityTitleLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'provinceTitleLay
        '
        Me.provinceTitleLay.Control = Me.provinceTitleBox
        Me.provinceTitleLay.Location = New System.Drawing.Point(222, 0)
        Me.provinceTitleLay.Name = "provinceTitleLay"
        Me.provinceTitleLay.Size = New System.Drawing.Size(268, 26)
        Me.provinceTitleLay.Text = "استان"
        Me.provinceTitleLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'postalAddressLay
        '
        Me.postalAddressLay.Control = Me.postalAddressBox
        Me.postalAddressLay.Location = New System.Drawing.Point(490, 26)
        Me.postalAddressLay.Name = "postalAddressLay"
        Me.postalAddressLay.Size = New System.Drawing.Size(601, 26)
        Me.postalAddressLay.Text = "آدرس"
        Me.postalAddressLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'plateNoLay
        '
        Me.plateNoLay.Control = Me.plateNoBox
        Me.plateNoLay.Location = New System.Drawing.Point(364, 26)
        Me.plateNoLay.Name = "plateNoLay"
        Me.plateNoLay.Size = New System.Drawing.Size(126, 26)
        Me.plateNoLay.Text = "پلاک"
        Me.plateNoLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'unitNoLay
        '
        Me.unitNoLay.Control = Me.unitNoBox
        Me.unitNoLay.Location = New System.Drawing.Point(222, 26)
        Me.unitNoLay.Name = "unitNoLay"
        Me.unitNoLay.Size = New System.Drawing.Size(142, 26)
        Me.unitNoLay.Text = "واحد"
        Me.unitNoLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'phoneLay
        '
        Me.phoneLay.Control = Me.phoneBox
        Me.phoneLay.Location = New System.Drawing.Point(490, 0)
        Me.phoneLay.Name = "phoneLay"
        Me.phoneLay.Size = New System.Drawing.Size(212, 26)
        Me.phoneLay.Text = "موبایل"
        Me.phoneLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'lastnameLay
        '
        Me.lastnameLay.Control = Me.lastnameBox
        Me.lastnameLay.Location = New System.Drawing.Point(702, 0)
        Me.lastnameLay.Name = "lastnameLay"
        Me.lastnameLay.Size = New System.Drawing.Size(204, 26)
        Me.lastnameLay.Text = "نام خانوادگی"
        Me.lastnameLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'firstnameLay
        '
        Me.firstnameLay.Control = Me.firstnameBox
        Me.firstnameLay.Location = New System.Drawing.Point(906, 0)
        Me.firstnameLay.Name = "firstnameLay"
        Me.firstnameLay.Size = New System.Drawing.Size(185, 26)
        Me.firstnameLay.Text = "نام"
        Me.firstnameLay.TextSize = New System.Drawing.Size(57, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DetailGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 139)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1140, 339)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1140, 38)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'eShopInvoiceViewForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 498)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "eShopInvoiceViewForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "اطلاعات فاکتور فروشگاه اینترنتی"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plateNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.postalAddressBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.postalCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unitNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.addressIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provinceTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.firstnameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cityTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lastnameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phoneBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailCountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.invoiceDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.commentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.accountAccountingIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.accountIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.invoiceIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.addressIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.invoiceIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.commentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detailCountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.accountIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.invoiceDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.accountAccountingIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressGroupLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.postalCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cityTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.provinceTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.postalAddressLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plateNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unitNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phoneLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lastnameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.firstnameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DetailGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DetailView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents plateNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents postalAddressBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents postalCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents unitNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents addressIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents provinceTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents firstnameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cityTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lastnameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents phoneBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents detailCountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents invoiceDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents commentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents accountAccountingIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents accountIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents invoiceIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents invoiceIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents commentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents detailCountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents accountIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents invoiceDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents accountAccountingIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AddressGroupLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents phoneLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents firstnameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents unitNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents plateNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lastnameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cityTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents postalAddressLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents addressIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents provinceTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents postalCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
