<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocShowForm
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocShowForm))
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocViewLC = New DevExpress.XtraLayout.LayoutControl()
        Me.ReturnBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.PrintBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ViewDetail = New DevExpress.XtraEditors.SimpleButton()
        Me.LockChk = New System.Windows.Forms.CheckBox()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocNoLbl = New DevExpress.XtraEditors.TextEdit()
        Me.DeleteBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.EditBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.TimeBox = New System.Windows.Forms.Label()
        Me.UserBox = New System.Windows.Forms.Label()
        Me.SystemDateBox = New System.Windows.Forms.Label()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.DateBox = New System.Windows.Forms.Label()
        Me.CommentBox = New System.Windows.Forms.Label()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DocInfoLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DocNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DeleteBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LockChkLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ViewDetailLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ReturnBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ادغامدرسنددیگرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
        Me.ProjectBox = New DevExpress.XtraEditors.TextEdit()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocViewLC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocViewLC.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocNoLbl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeleteBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LockChkLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewDetailLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReturnBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ProjectBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NumCodeBox
        '
        Me.NumCodeBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.NumCodeBox, "NumCodeBox")
        Me.NumCodeBox.Name = "NumCodeBox"
        Me.NumCodeBox.Properties.Mask.EditMask = resources.GetString("NumCodeBox.Properties.Mask.EditMask")
        Me.NumCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("NumCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumCodeBox.Properties.ReadOnly = True
        Me.NumCodeBox.StyleController = Me.DocViewLC
        '
        'DocViewLC
        '
        Me.DocViewLC.Controls.Add(Me.ProjectBox)
        Me.DocViewLC.Controls.Add(Me.ReturnBtn)
        Me.DocViewLC.Controls.Add(Me.NumCodeBox)
        Me.DocViewLC.Controls.Add(Me.PrintBtn)
        Me.DocViewLC.Controls.Add(Me.MainGrid)
        Me.DocViewLC.Controls.Add(Me.ViewDetail)
        Me.DocViewLC.Controls.Add(Me.LockChk)
        Me.DocViewLC.Controls.Add(Me.StrCodeBox)
        Me.DocViewLC.Controls.Add(Me.DocNoLbl)
        Me.DocViewLC.Controls.Add(Me.DeleteBTN)
        Me.DocViewLC.Controls.Add(Me.EditBtn)
        Me.DocViewLC.Controls.Add(Me.TimeBox)
        Me.DocViewLC.Controls.Add(Me.UserBox)
        Me.DocViewLC.Controls.Add(Me.SystemDateBox)
        Me.DocViewLC.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.DocViewLC.Controls.Add(Me.DateBox)
        Me.DocViewLC.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.DocViewLC, "DocViewLC")
        Me.DocViewLC.Name = "DocViewLC"
        Me.DocViewLC.OptionsView.RightToLeftMirroringApplied = True
        Me.DocViewLC.Root = Me.LayoutControlGroup1
        '
        'ReturnBtn
        '
        resources.ApplyResources(Me.ReturnBtn, "ReturnBtn")
        Me.ReturnBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReturnBtn.ImageOptions.Image = CType(resources.GetObject("ReturnBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ReturnBtn.Name = "ReturnBtn"
        Me.ReturnBtn.StyleController = Me.DocViewLC
        '
        'PrintBtn
        '
        resources.ApplyResources(Me.PrintBtn, "PrintBtn")
        Me.PrintBtn.ImageOptions.Image = CType(resources.GetObject("PrintBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintBtn.Name = "PrintBtn"
        Me.PrintBtn.StyleController = Me.DocViewLC
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.MainView = Me.GridView1
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.DetailHeight = 431
        Me.GridView1.FixedLineWidth = 3
        Me.GridView1.GridControl = Me.MainGrid
        Me.GridView1.Name = "GridView1"
        '
        'ViewDetail
        '
        resources.ApplyResources(Me.ViewDetail, "ViewDetail")
        Me.ViewDetail.ImageOptions.Image = CType(resources.GetObject("ViewDetail.ImageOptions.Image"), System.Drawing.Image)
        Me.ViewDetail.Name = "ViewDetail"
        Me.ViewDetail.StyleController = Me.DocViewLC
        '
        'LockChk
        '
        resources.ApplyResources(Me.LockChk, "LockChk")
        Me.LockChk.Name = "LockChk"
        Me.LockChk.UseVisualStyleBackColor = True
        '
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.Properties.ReadOnly = True
        Me.StrCodeBox.StyleController = Me.DocViewLC
        '
        'DocNoLbl
        '
        resources.ApplyResources(Me.DocNoLbl, "DocNoLbl")
        Me.DocNoLbl.EnterMoveNextControl = True
        Me.DocNoLbl.Name = "DocNoLbl"
        Me.DocNoLbl.Properties.ReadOnly = True
        Me.DocNoLbl.StyleController = Me.DocViewLC
        '
        'DeleteBTN
        '
        resources.ApplyResources(Me.DeleteBTN, "DeleteBTN")
        Me.DeleteBTN.ImageOptions.Image = My.Resources.Resources._exit
        Me.DeleteBTN.Name = "DeleteBTN"
        Me.DeleteBTN.StyleController = Me.DocViewLC
        '
        'EditBtn
        '
        resources.ApplyResources(Me.EditBtn, "EditBtn")
        Me.EditBtn.ImageOptions.Image = CType(resources.GetObject("EditBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.EditBtn.Name = "EditBtn"
        Me.EditBtn.StyleController = Me.DocViewLC
        '
        'TimeBox
        '
        Me.TimeBox.BackColor = System.Drawing.Color.White
        Me.TimeBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.TimeBox, "TimeBox")
        Me.TimeBox.Name = "TimeBox"
        '
        'UserBox
        '
        Me.UserBox.BackColor = System.Drawing.Color.White
        Me.UserBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.UserBox, "UserBox")
        Me.UserBox.Name = "UserBox"
        '
        'SystemDateBox
        '
        resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
        Me.SystemDateBox.BackColor = System.Drawing.Color.White
        Me.SystemDateBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SystemDateBox.Name = "SystemDateBox"
        '
        'GridLayoutManagerCTRL1
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.GridView1
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.BackColor = System.Drawing.Color.White
        Me.DateBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DateBox.Name = "DateBox"
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.BackColor = System.Drawing.Color.White
        Me.CommentBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CommentBox.Name = "CommentBox"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.DocInfoLay, Me.EditBtnLay, Me.DeleteBTNLay, Me.LockChkLay, Me.ViewDetailLay, Me.PrintBtnLay, Me.ReturnBtnLay})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1031, 511)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GridLayoutManagerLay, Me.MainGridLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 132)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1011, 319)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'GridLayoutManagerLay
        '
        Me.GridLayoutManagerLay.Control = Me.GridLayoutManagerCTRL1
        Me.GridLayoutManagerLay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerLay.MaxSize = New System.Drawing.Size(0, 32)
        Me.GridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 32)
        Me.GridLayoutManagerLay.Name = "GridLayoutManagerLay"
        Me.GridLayoutManagerLay.Size = New System.Drawing.Size(987, 32)
        Me.GridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.GridLayoutManagerLay, "GridLayoutManagerLay")
        Me.GridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerLay.TextVisible = False
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 32)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(987, 263)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'DocInfoLay
        '
        Me.DocInfoLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.SystemDateLay, Me.TimeLay, Me.UserLay, Me.DocNoLay, Me.StrCodeLay, Me.NumCodeLay, Me.CommentLay, Me.ProjectLay})
        Me.DocInfoLay.Location = New System.Drawing.Point(0, 0)
        Me.DocInfoLay.Name = "DocInfoLay"
        Me.DocInfoLay.Size = New System.Drawing.Size(1011, 132)
        resources.ApplyResources(Me.DocInfoLay, "DocInfoLay")
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(736, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(251, 29)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'SystemDateLay
        '
        Me.SystemDateLay.Control = Me.SystemDateBox
        Me.SystemDateLay.Location = New System.Drawing.Point(491, 0)
        Me.SystemDateLay.Name = "SystemDateLay"
        Me.SystemDateLay.Size = New System.Drawing.Size(245, 29)
        resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
        Me.SystemDateLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeBox
        Me.TimeLay.Location = New System.Drawing.Point(246, 0)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(245, 29)
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'UserLay
        '
        Me.UserLay.Control = Me.UserBox
        Me.UserLay.Location = New System.Drawing.Point(0, 0)
        Me.UserLay.MaxSize = New System.Drawing.Size(0, 29)
        Me.UserLay.MinSize = New System.Drawing.Size(106, 29)
        Me.UserLay.Name = "UserLay"
        Me.UserLay.Size = New System.Drawing.Size(246, 29)
        Me.UserLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.UserLay, "UserLay")
        Me.UserLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'DocNoLay
        '
        Me.DocNoLay.Control = Me.DocNoLbl
        Me.DocNoLay.Location = New System.Drawing.Point(736, 29)
        Me.DocNoLay.Name = "DocNoLay"
        Me.DocNoLay.Size = New System.Drawing.Size(251, 26)
        resources.ApplyResources(Me.DocNoLay, "DocNoLay")
        Me.DocNoLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(246, 29)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(490, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(0, 29)
        Me.NumCodeLay.MaxSize = New System.Drawing.Size(0, 26)
        Me.NumCodeLay.MinSize = New System.Drawing.Size(143, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(246, 26)
        Me.NumCodeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(246, 55)
        Me.CommentLay.MaxSize = New System.Drawing.Size(0, 29)
        Me.CommentLay.MinSize = New System.Drawing.Size(102, 29)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(741, 29)
        Me.CommentLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'EditBtnLay
        '
        Me.EditBtnLay.Control = Me.EditBtn
        Me.EditBtnLay.Location = New System.Drawing.Point(887, 451)
        Me.EditBtnLay.MaxSize = New System.Drawing.Size(124, 40)
        Me.EditBtnLay.MinSize = New System.Drawing.Size(124, 40)
        Me.EditBtnLay.Name = "EditBtnLay"
        Me.EditBtnLay.Size = New System.Drawing.Size(124, 40)
        Me.EditBtnLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.EditBtnLay, "EditBtnLay")
        Me.EditBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.EditBtnLay.TextVisible = False
        '
        'DeleteBTNLay
        '
        Me.DeleteBTNLay.Control = Me.DeleteBTN
        Me.DeleteBTNLay.Location = New System.Drawing.Point(762, 451)
        Me.DeleteBTNLay.MaxSize = New System.Drawing.Size(125, 40)
        Me.DeleteBTNLay.MinSize = New System.Drawing.Size(125, 40)
        Me.DeleteBTNLay.Name = "DeleteBTNLay"
        Me.DeleteBTNLay.Size = New System.Drawing.Size(125, 40)
        Me.DeleteBTNLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DeleteBTNLay, "DeleteBTNLay")
        Me.DeleteBTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.DeleteBTNLay.TextVisible = False
        '
        'LockChkLay
        '
        Me.LockChkLay.Control = Me.LockChk
        Me.LockChkLay.Location = New System.Drawing.Point(430, 451)
        Me.LockChkLay.Name = "LockChkLay"
        Me.LockChkLay.Size = New System.Drawing.Size(332, 40)
        resources.ApplyResources(Me.LockChkLay, "LockChkLay")
        Me.LockChkLay.TextSize = New System.Drawing.Size(0, 0)
        Me.LockChkLay.TextVisible = False
        '
        'ViewDetailLay
        '
        Me.ViewDetailLay.Control = Me.ViewDetail
        Me.ViewDetailLay.Location = New System.Drawing.Point(271, 451)
        Me.ViewDetailLay.MaxSize = New System.Drawing.Size(159, 40)
        Me.ViewDetailLay.MinSize = New System.Drawing.Size(159, 40)
        Me.ViewDetailLay.Name = "ViewDetailLay"
        Me.ViewDetailLay.Size = New System.Drawing.Size(159, 40)
        Me.ViewDetailLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.ViewDetailLay, "ViewDetailLay")
        Me.ViewDetailLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ViewDetailLay.TextVisible = False
        '
        'PrintBtnLay
        '
        Me.PrintBtnLay.Control = Me.PrintBtn
        Me.PrintBtnLay.Location = New System.Drawing.Point(134, 451)
        Me.PrintBtnLay.MaxSize = New System.Drawing.Size(137, 40)
        Me.PrintBtnLay.MinSize = New System.Drawing.Size(137, 40)
        Me.PrintBtnLay.Name = "PrintBtnLay"
        Me.PrintBtnLay.Size = New System.Drawing.Size(137, 40)
        Me.PrintBtnLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.PrintBtnLay, "PrintBtnLay")
        Me.PrintBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintBtnLay.TextVisible = False
        '
        'ReturnBtnLay
        '
        Me.ReturnBtnLay.Control = Me.ReturnBtn
        Me.ReturnBtnLay.Location = New System.Drawing.Point(0, 451)
        Me.ReturnBtnLay.MaxSize = New System.Drawing.Size(134, 40)
        Me.ReturnBtnLay.MinSize = New System.Drawing.Size(134, 40)
        Me.ReturnBtnLay.Name = "ReturnBtnLay"
        Me.ReturnBtnLay.Size = New System.Drawing.Size(134, 40)
        Me.ReturnBtnLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.ReturnBtnLay, "ReturnBtnLay")
        Me.ReturnBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ReturnBtnLay.TextVisible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.عملیاتToolStripMenuItem, Me.عملیاتToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'عملیاتToolStripMenuItem
        '
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چاپToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
        '
        'چاپToolStripMenuItem
        '
        Me.چاپToolStripMenuItem.Name = "چاپToolStripMenuItem"
        resources.ApplyResources(Me.چاپToolStripMenuItem, "چاپToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'SelectPrintLayoutM
        '
        Me.SelectPrintLayoutM.Name = "SelectPrintLayoutM"
        resources.ApplyResources(Me.SelectPrintLayoutM, "SelectPrintLayoutM")
        '
        'PrintLayoutsManagerM
        '
        Me.PrintLayoutsManagerM.Name = "PrintLayoutsManagerM"
        resources.ApplyResources(Me.PrintLayoutsManagerM, "PrintLayoutsManagerM")
        '
        'عملیاتToolStripMenuItem1
        '
        Me.عملیاتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ادغامدرسنددیگرToolStripMenuItem})
        Me.عملیاتToolStripMenuItem1.Name = "عملیاتToolStripMenuItem1"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem1, "عملیاتToolStripMenuItem1")
        '
        'ادغامدرسنددیگرToolStripMenuItem
        '
        Me.ادغامدرسنددیگرToolStripMenuItem.Name = "ادغامدرسنددیگرToolStripMenuItem"
        resources.ApplyResources(Me.ادغامدرسنددیگرToolStripMenuItem, "ادغامدرسنددیگرToolStripMenuItem")
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'CurrencyRateEditCtrl1
        '
        Me.CurrencyRateEditCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.Editable = False
        resources.ApplyResources(Me.CurrencyRateEditCtrl1, "CurrencyRateEditCtrl1")
        Me.CurrencyRateEditCtrl1.Name = "CurrencyRateEditCtrl1"
        Me.CurrencyRateEditCtrl1.TabStop = False
        '
        'ProjectBox
        '
        resources.ApplyResources(Me.ProjectBox, "ProjectBox")
        Me.ProjectBox.Name = "ProjectBox"
        Me.ProjectBox.StyleController = Me.DocViewLC
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectBox
        Me.ProjectLay.Location = New System.Drawing.Point(0, 55)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(246, 29)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'DocShowForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ReturnBtn
        Me.Controls.Add(Me.DocViewLC)
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "DocShowForm"
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocViewLC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocViewLC.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocNoLbl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeleteBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LockChkLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewDetailLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReturnBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ProjectBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ReturnBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrintBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimeBox As Label
    Friend WithEvents CommentBox As Label
    Friend WithEvents UserBox As Label
    Friend WithEvents DateBox As Label
    Friend WithEvents SystemDateBox As Label
    Friend WithEvents ViewDetail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents LockChk As CheckBox
    Friend WithEvents عملیاتToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ادغامدرسنددیگرToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DocNoLbl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents DocViewLC As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DocInfoLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DocNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DeleteBTNLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LockChkLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ViewDetailLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ReturnBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProjectBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
End Class
