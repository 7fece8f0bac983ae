<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxInvoiceDetailForm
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
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.LogGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.LogGrid = New DevExpress.XtraGrid.GridControl()
        Me.LogGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DetailGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.DetailGrid = New DevExpress.XtraGrid.GridControl()
        Me.DetailGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Seller_ZipCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Seller_EconomicCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Memory_IdBox = New DevExpress.XtraEditors.TextEdit()
        Me.Title_FilaNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.UpdateDateShamsiBox = New DevExpress.XtraEditors.TextEdit()
        Me.Seller_MeliCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.CreateDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.UserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceUidBox = New DevExpress.XtraEditors.TextEdit()
        Me.SettlementTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.CreateDateShamsiBox = New DevExpress.XtraEditors.TextEdit()
        Me.StatusBox = New DevExpress.XtraEditors.TextEdit()
        Me.IssueTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.TypeTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.UpdateDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.RefrenceIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.PatternTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.TaxIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.ErrorListGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.ErrorGrid = New DevExpress.XtraGrid.GridControl()
        Me.ErrorGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.IrTaxIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceSerialNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.InNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.IdBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.InfoTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.IdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ErrorGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TaxIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UpdateDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StatusLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Seller_MeliCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Seller_EconomicCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceSerialNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CreateDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Title_FilaNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CreateDateShamsiLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UpdateDateShamsiLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IssueTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TypeTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PatternTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SettlementTitleLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceUidLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RefrenceIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Seller_ZipCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Memory_IdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IrTaxIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodsTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LogTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InqueryInvoiceBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_ZipCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_EconomicCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memory_IdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_FilaNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateDateShamsiBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_MeliCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreateDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceUidBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettlementTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreateDateShamsiBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IssueTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RefrenceIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatternTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IrTaxIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSerialNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_MeliCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_EconomicCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSerialNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreateDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_FilaNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreateDateShamsiLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateDateShamsiLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IssueTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatternTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettlementTitleLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceUidLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RefrenceIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Seller_ZipCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memory_IdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IrTaxIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.InqueryInvoiceBtn)
        Me.MainLayout.Controls.Add(Me.Seller_ZipCodeBox)
        Me.MainLayout.Controls.Add(Me.Seller_EconomicCodeBox)
        Me.MainLayout.Controls.Add(Me.Memory_IdBox)
        Me.MainLayout.Controls.Add(Me.Title_FilaNameBox)
        Me.MainLayout.Controls.Add(Me.UpdateDateShamsiBox)
        Me.MainLayout.Controls.Add(Me.Seller_MeliCodeBox)
        Me.MainLayout.Controls.Add(Me.CreateDateBox)
        Me.MainLayout.Controls.Add(Me.UserNameBox)
        Me.MainLayout.Controls.Add(Me.InvoiceUidBox)
        Me.MainLayout.Controls.Add(Me.SettlementTitleBox)
        Me.MainLayout.Controls.Add(Me.CreateDateShamsiBox)
        Me.MainLayout.Controls.Add(Me.StatusBox)
        Me.MainLayout.Controls.Add(Me.IssueTitleBox)
        Me.MainLayout.Controls.Add(Me.TypeTitleBox)
        Me.MainLayout.Controls.Add(Me.UpdateDateBox)
        Me.MainLayout.Controls.Add(Me.RefrenceIdBox)
        Me.MainLayout.Controls.Add(Me.PatternTitleBox)
        Me.MainLayout.Controls.Add(Me.TaxIdBox)
        Me.MainLayout.Controls.Add(Me.ErrorListGLM)
        Me.MainLayout.Controls.Add(Me.ErrorGrid)
        Me.MainLayout.Controls.Add(Me.IrTaxIdBox)
        Me.MainLayout.Controls.Add(Me.InvoiceSerialNoBox)
        Me.MainLayout.Controls.Add(Me.InNoBox)
        Me.MainLayout.Controls.Add(Me.IdBox)
        Me.MainLayout.Controls.Add(Me.LogGLM)
        Me.MainLayout.Controls.Add(Me.LogGrid)
        Me.MainLayout.Controls.Add(Me.DetailGLM)
        Me.MainLayout.Controls.Add(Me.DetailGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1437, 630)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'LogGLM
        '
        Me.LogGLM.BackColor = System.Drawing.Color.Transparent
        Me.LogGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.LogGLM.GL = Nothing
        Me.LogGLM.GridControl = Me.LogGrid
        Me.LogGLM.GridInfoObject = Nothing
        Me.LogGLM.GridLayoutMenu = Nothing
        Me.LogGLM.GridMenuEnable = True
        Me.LogGLM.GridMenuVisible = False
        Me.LogGLM.GridView = Me.LogGridView
        Me.LogGLM.HelpMenuVisible = False
        Me.LogGLM.Location = New System.Drawing.Point(24, 53)
        Me.LogGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.LogGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.LogGLM.Name = "LogGLM"
        Me.LogGLM.NoAutoRowNo = False
        Me.LogGLM.PrintMenu = Nothing
        Me.LogGLM.PrintMenuVisible = False
        Me.LogGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.LogGLM.RefreshMenuVisible = False
        Me.LogGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LogGLM.RP = Nothing
        Me.LogGLM.SearchMenuVisible = False
        Me.LogGLM.Size = New System.Drawing.Size(1389, 28)
        Me.LogGLM.TabIndex = 13
        '
        'LogGrid
        '
        Me.LogGrid.Location = New System.Drawing.Point(24, 85)
        Me.LogGrid.MainView = Me.LogGridView
        Me.LogGrid.Name = "LogGrid"
        Me.LogGrid.Size = New System.Drawing.Size(1389, 521)
        Me.LogGrid.TabIndex = 9
        Me.LogGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.LogGridView})
        '
        'LogGridView
        '
        Me.LogGridView.GridControl = Me.LogGrid
        Me.LogGridView.Name = "LogGridView"
        '
        'DetailGLM
        '
        Me.DetailGLM.BackColor = System.Drawing.Color.Transparent
        Me.DetailGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DetailGLM.GL = Nothing
        Me.DetailGLM.GridControl = Me.DetailGrid
        Me.DetailGLM.GridInfoObject = Nothing
        Me.DetailGLM.GridLayoutMenu = Nothing
        Me.DetailGLM.GridMenuEnable = True
        Me.DetailGLM.GridMenuVisible = False
        Me.DetailGLM.GridView = Me.DetailGridView
        Me.DetailGLM.HelpMenuVisible = False
        Me.DetailGLM.Location = New System.Drawing.Point(24, 53)
        Me.DetailGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.DetailGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.DetailGLM.Name = "DetailGLM"
        Me.DetailGLM.NoAutoRowNo = False
        Me.DetailGLM.PrintMenu = Nothing
        Me.DetailGLM.PrintMenuVisible = False
        Me.DetailGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.DetailGLM.RefreshMenuVisible = False
        Me.DetailGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailGLM.RP = Nothing
        Me.DetailGLM.SearchMenuVisible = False
        Me.DetailGLM.Size = New System.Drawing.Size(1389, 31)
        Me.DetailGLM.TabIndex = 12
        '
        'DetailGrid
        '
        Me.DetailGrid.Location = New System.Drawing.Point(24, 88)
        Me.DetailGrid.MainView = Me.DetailGridView
        Me.DetailGrid.Name = "DetailGrid"
        Me.DetailGrid.Size = New System.Drawing.Size(1389, 518)
        Me.DetailGrid.TabIndex = 8
        Me.DetailGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DetailGridView})
        '
        'DetailGridView
        '
        Me.DetailGridView.GridControl = Me.DetailGrid
        Me.DetailGridView.Name = "DetailGridView"
        '
        'Seller_ZipCodeBox
        '
        Me.Seller_ZipCodeBox.Location = New System.Drawing.Point(719, 157)
        Me.Seller_ZipCodeBox.Name = "Seller_ZipCodeBox"
        Me.Seller_ZipCodeBox.Size = New System.Drawing.Size(158, 22)
        Me.Seller_ZipCodeBox.StyleController = Me.MainLayout
        Me.Seller_ZipCodeBox.TabIndex = 31
        '
        'Seller_EconomicCodeBox
        '
        Me.Seller_EconomicCodeBox.Location = New System.Drawing.Point(24, 157)
        Me.Seller_EconomicCodeBox.Name = "Seller_EconomicCodeBox"
        Me.Seller_EconomicCodeBox.Size = New System.Drawing.Size(151, 22)
        Me.Seller_EconomicCodeBox.StyleController = Me.MainLayout
        Me.Seller_EconomicCodeBox.TabIndex = 30
        '
        'Memory_IdBox
        '
        Me.Memory_IdBox.Location = New System.Drawing.Point(719, 105)
        Me.Memory_IdBox.Name = "Memory_IdBox"
        Me.Memory_IdBox.Size = New System.Drawing.Size(158, 22)
        Me.Memory_IdBox.StyleController = Me.MainLayout
        Me.Memory_IdBox.TabIndex = 29
        '
        'Title_FilaNameBox
        '
        Me.Title_FilaNameBox.Location = New System.Drawing.Point(1068, 157)
        Me.Title_FilaNameBox.Name = "Title_FilaNameBox"
        Me.Title_FilaNameBox.Size = New System.Drawing.Size(158, 22)
        Me.Title_FilaNameBox.StyleController = Me.MainLayout
        Me.Title_FilaNameBox.TabIndex = 28
        '
        'UpdateDateShamsiBox
        '
        Me.UpdateDateShamsiBox.Location = New System.Drawing.Point(366, 131)
        Me.UpdateDateShamsiBox.Name = "UpdateDateShamsiBox"
        Me.UpdateDateShamsiBox.Size = New System.Drawing.Size(162, 22)
        Me.UpdateDateShamsiBox.StyleController = Me.MainLayout
        Me.UpdateDateShamsiBox.TabIndex = 27
        '
        'Seller_MeliCodeBox
        '
        Me.Seller_MeliCodeBox.Location = New System.Drawing.Point(366, 157)
        Me.Seller_MeliCodeBox.Name = "Seller_MeliCodeBox"
        Me.Seller_MeliCodeBox.Size = New System.Drawing.Size(162, 22)
        Me.Seller_MeliCodeBox.StyleController = Me.MainLayout
        Me.Seller_MeliCodeBox.TabIndex = 26
        '
        'CreateDateBox
        '
        Me.CreateDateBox.Location = New System.Drawing.Point(719, 131)
        Me.CreateDateBox.Name = "CreateDateBox"
        Me.CreateDateBox.Size = New System.Drawing.Size(158, 22)
        Me.CreateDateBox.StyleController = Me.MainLayout
        Me.CreateDateBox.TabIndex = 25
        '
        'UserNameBox
        '
        Me.UserNameBox.Location = New System.Drawing.Point(1068, 105)
        Me.UserNameBox.Name = "UserNameBox"
        Me.UserNameBox.Size = New System.Drawing.Size(158, 22)
        Me.UserNameBox.StyleController = Me.MainLayout
        Me.UserNameBox.TabIndex = 24
        '
        'InvoiceUidBox
        '
        Me.InvoiceUidBox.Location = New System.Drawing.Point(720, 183)
        Me.InvoiceUidBox.Name = "InvoiceUidBox"
        Me.InvoiceUidBox.Size = New System.Drawing.Size(506, 22)
        Me.InvoiceUidBox.StyleController = Me.MainLayout
        Me.InvoiceUidBox.TabIndex = 23
        '
        'SettlementTitleBox
        '
        Me.SettlementTitleBox.Location = New System.Drawing.Point(24, 79)
        Me.SettlementTitleBox.Name = "SettlementTitleBox"
        Me.SettlementTitleBox.Size = New System.Drawing.Size(151, 22)
        Me.SettlementTitleBox.StyleController = Me.MainLayout
        Me.SettlementTitleBox.TabIndex = 22
        '
        'CreateDateShamsiBox
        '
        Me.CreateDateShamsiBox.Location = New System.Drawing.Point(1068, 131)
        Me.CreateDateShamsiBox.Name = "CreateDateShamsiBox"
        Me.CreateDateShamsiBox.Size = New System.Drawing.Size(158, 22)
        Me.CreateDateShamsiBox.StyleController = Me.MainLayout
        Me.CreateDateShamsiBox.TabIndex = 21
        '
        'StatusBox
        '
        Me.StatusBox.Location = New System.Drawing.Point(366, 105)
        Me.StatusBox.Name = "StatusBox"
        Me.StatusBox.Size = New System.Drawing.Size(162, 22)
        Me.StatusBox.StyleController = Me.MainLayout
        Me.StatusBox.TabIndex = 20
        '
        'IssueTitleBox
        '
        Me.IssueTitleBox.Location = New System.Drawing.Point(366, 79)
        Me.IssueTitleBox.Name = "IssueTitleBox"
        Me.IssueTitleBox.Size = New System.Drawing.Size(163, 22)
        Me.IssueTitleBox.StyleController = Me.MainLayout
        Me.IssueTitleBox.TabIndex = 19
        '
        'TypeTitleBox
        '
        Me.TypeTitleBox.Location = New System.Drawing.Point(1068, 79)
        Me.TypeTitleBox.Name = "TypeTitleBox"
        Me.TypeTitleBox.Size = New System.Drawing.Size(158, 22)
        Me.TypeTitleBox.StyleController = Me.MainLayout
        Me.TypeTitleBox.TabIndex = 18
        '
        'UpdateDateBox
        '
        Me.UpdateDateBox.Location = New System.Drawing.Point(24, 131)
        Me.UpdateDateBox.Name = "UpdateDateBox"
        Me.UpdateDateBox.Size = New System.Drawing.Size(151, 22)
        Me.UpdateDateBox.StyleController = Me.MainLayout
        Me.UpdateDateBox.TabIndex = 17
        '
        'RefrenceIdBox
        '
        Me.RefrenceIdBox.Location = New System.Drawing.Point(24, 183)
        Me.RefrenceIdBox.Name = "RefrenceIdBox"
        Me.RefrenceIdBox.Size = New System.Drawing.Size(505, 22)
        Me.RefrenceIdBox.StyleController = Me.MainLayout
        Me.RefrenceIdBox.TabIndex = 16
        '
        'PatternTitleBox
        '
        Me.PatternTitleBox.Location = New System.Drawing.Point(720, 79)
        Me.PatternTitleBox.Name = "PatternTitleBox"
        Me.PatternTitleBox.Size = New System.Drawing.Size(157, 22)
        Me.PatternTitleBox.StyleController = Me.MainLayout
        Me.PatternTitleBox.TabIndex = 15
        '
        'TaxIdBox
        '
        Me.TaxIdBox.Location = New System.Drawing.Point(366, 53)
        Me.TaxIdBox.Name = "TaxIdBox"
        Me.TaxIdBox.Size = New System.Drawing.Size(162, 22)
        Me.TaxIdBox.StyleController = Me.MainLayout
        Me.TaxIdBox.TabIndex = 14
        '
        'ErrorListGLM
        '
        Me.ErrorListGLM.BackColor = System.Drawing.Color.Transparent
        Me.ErrorListGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ErrorListGLM.GL = Nothing
        Me.ErrorListGLM.GridControl = Me.ErrorGrid
        Me.ErrorListGLM.GridInfoObject = Nothing
        Me.ErrorListGLM.GridLayoutMenu = Nothing
        Me.ErrorListGLM.GridMenuEnable = True
        Me.ErrorListGLM.GridMenuVisible = False
        Me.ErrorListGLM.GridView = Me.ErrorGridView
        Me.ErrorListGLM.HelpMenuVisible = False
        Me.ErrorListGLM.Location = New System.Drawing.Point(720, 209)
        Me.ErrorListGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.ErrorListGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.ErrorListGLM.Name = "ErrorListGLM"
        Me.ErrorListGLM.NoAutoRowNo = False
        Me.ErrorListGLM.PrintMenu = Nothing
        Me.ErrorListGLM.PrintMenuVisible = False
        Me.ErrorListGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.ErrorListGLM.RefreshMenuVisible = False
        Me.ErrorListGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ErrorListGLM.RP = Nothing
        Me.ErrorListGLM.SearchMenuVisible = False
        Me.ErrorListGLM.Size = New System.Drawing.Size(693, 27)
        Me.ErrorListGLM.TabIndex = 11
        '
        'ErrorGrid
        '
        Me.ErrorGrid.Location = New System.Drawing.Point(24, 260)
        Me.ErrorGrid.MainView = Me.ErrorGridView
        Me.ErrorGrid.Name = "ErrorGrid"
        Me.ErrorGrid.Size = New System.Drawing.Size(1389, 346)
        Me.ErrorGrid.TabIndex = 10
        Me.ErrorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ErrorGridView})
        '
        'ErrorGridView
        '
        Me.ErrorGridView.GridControl = Me.ErrorGrid
        Me.ErrorGridView.Name = "ErrorGridView"
        '
        'IrTaxIdBox
        '
        Me.IrTaxIdBox.Location = New System.Drawing.Point(24, 105)
        Me.IrTaxIdBox.Name = "IrTaxIdBox"
        Me.IrTaxIdBox.Size = New System.Drawing.Size(151, 22)
        Me.IrTaxIdBox.StyleController = Me.MainLayout
        Me.IrTaxIdBox.TabIndex = 7
        '
        'InvoiceSerialNoBox
        '
        Me.InvoiceSerialNoBox.Location = New System.Drawing.Point(719, 53)
        Me.InvoiceSerialNoBox.Name = "InvoiceSerialNoBox"
        Me.InvoiceSerialNoBox.Size = New System.Drawing.Size(158, 22)
        Me.InvoiceSerialNoBox.StyleController = Me.MainLayout
        Me.InvoiceSerialNoBox.TabIndex = 6
        '
        'InNoBox
        '
        Me.InNoBox.Location = New System.Drawing.Point(24, 53)
        Me.InNoBox.Name = "InNoBox"
        Me.InNoBox.Size = New System.Drawing.Size(151, 22)
        Me.InNoBox.StyleController = Me.MainLayout
        Me.InNoBox.TabIndex = 5
        '
        'IdBox
        '
        Me.IdBox.Location = New System.Drawing.Point(1068, 53)
        Me.IdBox.Name = "IdBox"
        Me.IdBox.Size = New System.Drawing.Size(158, 22)
        Me.IdBox.StyleController = Me.MainLayout
        Me.IdBox.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1437, 630)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.InfoTab
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(1417, 610)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InfoTab, Me.GoodsTab, Me.LogTab})
        '
        'InfoTab
        '
        Me.InfoTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.IdLay, Me.ErrorGridLay, Me.LayoutControlItem8, Me.TaxIdLay, Me.UpdateDateLay, Me.StatusLay, Me.Seller_MeliCodeLay, Me.Seller_EconomicCodeLay, Me.InvoiceSerialNoLay, Me.CreateDateLay, Me.Title_FilaNameLay, Me.CreateDateShamsiLay, Me.UpdateDateShamsiLay, Me.IssueTitleLay, Me.TypeTitleLay, Me.PatternTitleLay, Me.SettlementTitleLay, Me.UserNameLay, Me.InvoiceUidLay, Me.RefrenceIdLay, Me.Seller_ZipCodeLay, Me.Memory_IdLay, Me.IrTaxIdLay, Me.InNoLay, Me.LayoutControlItem1})
        Me.InfoTab.Location = New System.Drawing.Point(0, 0)
        Me.InfoTab.Name = "InfoTab"
        Me.InfoTab.Size = New System.Drawing.Size(1393, 557)
        Me.InfoTab.Text = "اطلاعات"
        '
        'IdLay
        '
        Me.IdLay.Control = Me.IdBox
        Me.IdLay.Location = New System.Drawing.Point(1044, 0)
        Me.IdLay.Name = "IdLay"
        Me.IdLay.Size = New System.Drawing.Size(349, 26)
        Me.IdLay.Text = "کد"
        Me.IdLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'ErrorGridLay
        '
        Me.ErrorGridLay.Control = Me.ErrorGrid
        Me.ErrorGridLay.Location = New System.Drawing.Point(0, 187)
        Me.ErrorGridLay.Name = "ErrorGridLay"
        Me.ErrorGridLay.Size = New System.Drawing.Size(1393, 370)
        Me.ErrorGridLay.Text = "لیست خطا ها و اخطار های فاکتور"
        Me.ErrorGridLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.ErrorGridLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.ErrorListGLM
        Me.LayoutControlItem8.Location = New System.Drawing.Point(696, 156)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(697, 31)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'TaxIdLay
        '
        Me.TaxIdLay.Control = Me.TaxIdBox
        Me.TaxIdLay.Location = New System.Drawing.Point(342, 0)
        Me.TaxIdLay.Name = "TaxIdLay"
        Me.TaxIdLay.Size = New System.Drawing.Size(353, 26)
        Me.TaxIdLay.Text = "شماره منحصر به فرد مالیاتی"
        Me.TaxIdLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'UpdateDateLay
        '
        Me.UpdateDateLay.Control = Me.UpdateDateBox
        Me.UpdateDateLay.Location = New System.Drawing.Point(0, 78)
        Me.UpdateDateLay.Name = "UpdateDateLay"
        Me.UpdateDateLay.Size = New System.Drawing.Size(342, 26)
        Me.UpdateDateLay.Text = "زمان آخرین تغییر"
        Me.UpdateDateLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'StatusLay
        '
        Me.StatusLay.Control = Me.StatusBox
        Me.StatusLay.Location = New System.Drawing.Point(342, 52)
        Me.StatusLay.Name = "StatusLay"
        Me.StatusLay.Size = New System.Drawing.Size(353, 26)
        Me.StatusLay.Text = "آخرین وضعیت"
        Me.StatusLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'Seller_MeliCodeLay
        '
        Me.Seller_MeliCodeLay.Control = Me.Seller_MeliCodeBox
        Me.Seller_MeliCodeLay.Location = New System.Drawing.Point(342, 104)
        Me.Seller_MeliCodeLay.Name = "Seller_MeliCodeLay"
        Me.Seller_MeliCodeLay.Size = New System.Drawing.Size(353, 26)
        Me.Seller_MeliCodeLay.Text = "کد ملی فروشنده"
        Me.Seller_MeliCodeLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'Seller_EconomicCodeLay
        '
        Me.Seller_EconomicCodeLay.Control = Me.Seller_EconomicCodeBox
        Me.Seller_EconomicCodeLay.Location = New System.Drawing.Point(0, 104)
        Me.Seller_EconomicCodeLay.Name = "Seller_EconomicCodeLay"
        Me.Seller_EconomicCodeLay.Size = New System.Drawing.Size(342, 26)
        Me.Seller_EconomicCodeLay.Text = "کد اقتصادی فروشنده"
        Me.Seller_EconomicCodeLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'InvoiceSerialNoLay
        '
        Me.InvoiceSerialNoLay.Control = Me.InvoiceSerialNoBox
        Me.InvoiceSerialNoLay.Location = New System.Drawing.Point(695, 0)
        Me.InvoiceSerialNoLay.Name = "InvoiceSerialNoLay"
        Me.InvoiceSerialNoLay.Size = New System.Drawing.Size(349, 26)
        Me.InvoiceSerialNoLay.Text = "سریال فاکتور"
        Me.InvoiceSerialNoLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'CreateDateLay
        '
        Me.CreateDateLay.Control = Me.CreateDateBox
        Me.CreateDateLay.Location = New System.Drawing.Point(695, 78)
        Me.CreateDateLay.Name = "CreateDateLay"
        Me.CreateDateLay.Size = New System.Drawing.Size(349, 26)
        Me.CreateDateLay.Text = "زمان ایجاد"
        Me.CreateDateLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'Title_FilaNameLay
        '
        Me.Title_FilaNameLay.Control = Me.Title_FilaNameBox
        Me.Title_FilaNameLay.Location = New System.Drawing.Point(1044, 104)
        Me.Title_FilaNameLay.Name = "Title_FilaNameLay"
        Me.Title_FilaNameLay.Size = New System.Drawing.Size(349, 26)
        Me.Title_FilaNameLay.Text = "نام پرونده"
        Me.Title_FilaNameLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'CreateDateShamsiLay
        '
        Me.CreateDateShamsiLay.Control = Me.CreateDateShamsiBox
        Me.CreateDateShamsiLay.Location = New System.Drawing.Point(1044, 78)
        Me.CreateDateShamsiLay.Name = "CreateDateShamsiLay"
        Me.CreateDateShamsiLay.Size = New System.Drawing.Size(349, 26)
        Me.CreateDateShamsiLay.Text = "تاریخ ایجاد"
        Me.CreateDateShamsiLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'UpdateDateShamsiLay
        '
        Me.UpdateDateShamsiLay.Control = Me.UpdateDateShamsiBox
        Me.UpdateDateShamsiLay.Location = New System.Drawing.Point(342, 78)
        Me.UpdateDateShamsiLay.Name = "UpdateDateShamsiLay"
        Me.UpdateDateShamsiLay.Size = New System.Drawing.Size(353, 26)
        Me.UpdateDateShamsiLay.Text = "تاریخ آخرین تغییر"
        Me.UpdateDateShamsiLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'IssueTitleLay
        '
        Me.IssueTitleLay.Control = Me.IssueTitleBox
        Me.IssueTitleLay.Location = New System.Drawing.Point(342, 26)
        Me.IssueTitleLay.Name = "IssueTitleLay"
        Me.IssueTitleLay.Size = New System.Drawing.Size(354, 26)
        Me.IssueTitleLay.Text = "موضوع صورتحساب"
        Me.IssueTitleLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'TypeTitleLay
        '
        Me.TypeTitleLay.Control = Me.TypeTitleBox
        Me.TypeTitleLay.Location = New System.Drawing.Point(1044, 26)
        Me.TypeTitleLay.Name = "TypeTitleLay"
        Me.TypeTitleLay.Size = New System.Drawing.Size(349, 26)
        Me.TypeTitleLay.Text = "نوع صورتحساب"
        Me.TypeTitleLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'PatternTitleLay
        '
        Me.PatternTitleLay.Control = Me.PatternTitleBox
        Me.PatternTitleLay.Location = New System.Drawing.Point(696, 26)
        Me.PatternTitleLay.Name = "PatternTitleLay"
        Me.PatternTitleLay.Size = New System.Drawing.Size(348, 26)
        Me.PatternTitleLay.Text = "الگوی صورتحساب"
        Me.PatternTitleLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'SettlementTitleLay
        '
        Me.SettlementTitleLay.Control = Me.SettlementTitleBox
        Me.SettlementTitleLay.Location = New System.Drawing.Point(0, 26)
        Me.SettlementTitleLay.Name = "SettlementTitleLay"
        Me.SettlementTitleLay.Size = New System.Drawing.Size(342, 26)
        Me.SettlementTitleLay.Text = "نحوه تسویه"
        Me.SettlementTitleLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'UserNameLay
        '
        Me.UserNameLay.Control = Me.UserNameBox
        Me.UserNameLay.Location = New System.Drawing.Point(1044, 52)
        Me.UserNameLay.Name = "UserNameLay"
        Me.UserNameLay.Size = New System.Drawing.Size(349, 26)
        Me.UserNameLay.Text = "آخرین کاربر"
        Me.UserNameLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'InvoiceUidLay
        '
        Me.InvoiceUidLay.Control = Me.InvoiceUidBox
        Me.InvoiceUidLay.Location = New System.Drawing.Point(696, 130)
        Me.InvoiceUidLay.Name = "InvoiceUidLay"
        Me.InvoiceUidLay.Size = New System.Drawing.Size(697, 26)
        Me.InvoiceUidLay.Text = "شناسه یکتای ارسال صورتحساب"
        Me.InvoiceUidLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'RefrenceIdLay
        '
        Me.RefrenceIdLay.Control = Me.RefrenceIdBox
        Me.RefrenceIdLay.Location = New System.Drawing.Point(0, 130)
        Me.RefrenceIdLay.Name = "RefrenceIdLay"
        Me.RefrenceIdLay.Size = New System.Drawing.Size(696, 26)
        Me.RefrenceIdLay.Text = "رسید یکتای دریافت صورتحساب"
        Me.RefrenceIdLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'Seller_ZipCodeLay
        '
        Me.Seller_ZipCodeLay.Control = Me.Seller_ZipCodeBox
        Me.Seller_ZipCodeLay.Location = New System.Drawing.Point(695, 104)
        Me.Seller_ZipCodeLay.Name = "Seller_ZipCodeLay"
        Me.Seller_ZipCodeLay.Size = New System.Drawing.Size(349, 26)
        Me.Seller_ZipCodeLay.Text = "کد پستی فروشنده"
        Me.Seller_ZipCodeLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'Memory_IdLay
        '
        Me.Memory_IdLay.Control = Me.Memory_IdBox
        Me.Memory_IdLay.Location = New System.Drawing.Point(695, 52)
        Me.Memory_IdLay.Name = "Memory_IdLay"
        Me.Memory_IdLay.Size = New System.Drawing.Size(349, 26)
        Me.Memory_IdLay.Text = "شناسه یکتای حافظه مالیاتی"
        Me.Memory_IdLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'IrTaxIdLay
        '
        Me.IrTaxIdLay.Control = Me.IrTaxIdBox
        Me.IrTaxIdLay.Location = New System.Drawing.Point(0, 52)
        Me.IrTaxIdLay.Name = "IrTaxIdLay"
        Me.IrTaxIdLay.Size = New System.Drawing.Size(342, 26)
        Me.IrTaxIdLay.Text = "شماره  مالیاتی صورتحساب مرجع"
        Me.IrTaxIdLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'InNoLay
        '
        Me.InNoLay.Control = Me.InNoBox
        Me.InNoLay.Location = New System.Drawing.Point(0, 0)
        Me.InNoLay.Name = "InNoLay"
        Me.InNoLay.Size = New System.Drawing.Size(342, 26)
        Me.InNoLay.Text = "سریال صورتحساب داخلی حافظه مالیاتی"
        Me.InNoLay.TextSize = New System.Drawing.Size(184, 17)
        '
        'GoodsTab
        '
        Me.GoodsTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem9})
        Me.GoodsTab.Location = New System.Drawing.Point(0, 0)
        Me.GoodsTab.Name = "GoodsTab"
        Me.GoodsTab.Size = New System.Drawing.Size(1393, 557)
        Me.GoodsTab.Text = "اقلام فاکتور"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.DetailGrid
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 35)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1393, 522)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.DetailGLM
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1393, 35)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LogTab
        '
        Me.LogTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem10})
        Me.LogTab.Location = New System.Drawing.Point(0, 0)
        Me.LogTab.Name = "LogTab"
        Me.LogTab.Size = New System.Drawing.Size(1393, 557)
        Me.LogTab.Text = "جزئبات کارکرد"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.LogGrid
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1393, 525)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.LogGLM
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1393, 32)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'InqueryInvoiceBtn
        '
        Me.InqueryInvoiceBtn.Location = New System.Drawing.Point(24, 209)
        Me.InqueryInvoiceBtn.Name = "InqueryInvoiceBtn"
        Me.InqueryInvoiceBtn.Size = New System.Drawing.Size(692, 27)
        Me.InqueryInvoiceBtn.StyleController = Me.MainLayout
        Me.InqueryInvoiceBtn.TabIndex = 33
        Me.InqueryInvoiceBtn.Text = "استعلام صورتحساب"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.InqueryInvoiceBtn
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 156)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(696, 31)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'TaxInvoiceDetailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1437, 630)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "TaxInvoiceDetailForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "TaxInvoiceDetailForm"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.LogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_ZipCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_EconomicCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memory_IdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_FilaNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateDateShamsiBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_MeliCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreateDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceUidBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettlementTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreateDateShamsiBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IssueTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RefrenceIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PatternTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IrTaxIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSerialNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_MeliCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_EconomicCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSerialNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreateDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_FilaNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreateDateShamsiLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateDateShamsiLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IssueTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PatternTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettlementTitleLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceUidLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RefrenceIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Seller_ZipCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memory_IdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IrTaxIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Main Layout Controls
    ''' </summary>
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LogGLM As GridLayoutManagerCTRL
    Friend WithEvents DetailGLM As GridLayoutManagerCTRL
    Friend WithEvents ErrorListGLM As GridLayoutManagerCTRL
    Friend WithEvents ErrorGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ErrorGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LogGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents LogGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DetailGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents DetailGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents IrTaxIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceSerialNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LogTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InfoTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents IdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceSerialNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IrTaxIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ErrorGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GoodsTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreateDateShamsiBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatusBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IssueTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TypeTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UpdateDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RefrenceIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PatternTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TaxIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TaxIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PatternTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefrenceIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UpdateDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TypeTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IssueTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatusLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreateDateShamsiLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Seller_ZipCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Seller_EconomicCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Memory_IdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Title_FilaNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UpdateDateShamsiBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Seller_MeliCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CreateDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UserNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceUidBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SettlementTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SettlementTitleLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Seller_MeliCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Memory_IdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Seller_EconomicCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Seller_ZipCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceUidLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreateDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UpdateDateShamsiLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Title_FilaNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InqueryInvoiceBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
End Class
