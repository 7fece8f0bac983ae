<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AddContactForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddContactForm))
        Me.TelegramMobileBox = New DevExpress.XtraEditors.TextEdit()
        Me.ContactLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.MapBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox = New DevExpress.XtraEditors.PictureEdit()
        Me.TelTypeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.TelNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.AddTelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DeleteTelBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.TelsTree = New DevExpress.XtraTreeList.TreeList()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AddBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CompanyBox = New DevExpress.XtraEditors.TextEdit()
        Me.CityCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.ZoneCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.OstanCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.TelegramIDBox = New DevExpress.XtraEditors.TextEdit()
        Me.AddressBox = New DevExpress.XtraEditors.TextEdit()
        Me.AccessBox = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TitleBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TelNoBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TelTypeCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImageLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MapLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.BackstageViewTabItem1 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.TelegramMobileBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContactLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContactLayout.SuspendLayout()
        CType(Me.PictureBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelTypeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TelsTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.CompanyBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CityCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoneCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OstanCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelegramIDBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccessBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelNoBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelTypeCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TelegramMobileBox
        '
        Me.TelegramMobileBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.TelegramMobileBox, "TelegramMobileBox")
        Me.TelegramMobileBox.Name = "TelegramMobileBox"
        Me.TelegramMobileBox.StyleController = Me.ContactLayout
        '
        'ContactLayout
        '
        Me.ContactLayout.Controls.Add(Me.MapBTN)
        Me.ContactLayout.Controls.Add(Me.PictureBox)
        Me.ContactLayout.Controls.Add(Me.TelTypeCMB)
        Me.ContactLayout.Controls.Add(Me.TitleBox)
        Me.ContactLayout.Controls.Add(Me.TelNoBox)
        Me.ContactLayout.Controls.Add(Me.GroupControl1)
        Me.ContactLayout.Controls.Add(Me.TelsTree)
        Me.ContactLayout.Controls.Add(Me.NameBox)
        Me.ContactLayout.Controls.Add(Me.PanelControl3)
        Me.ContactLayout.Controls.Add(Me.CompanyBox)
        Me.ContactLayout.Controls.Add(Me.TelegramMobileBox)
        Me.ContactLayout.Controls.Add(Me.CityCMB)
        Me.ContactLayout.Controls.Add(Me.ZoneCMB)
        Me.ContactLayout.Controls.Add(Me.OstanCMB)
        Me.ContactLayout.Controls.Add(Me.TelegramIDBox)
        Me.ContactLayout.Controls.Add(Me.AddressBox)
        Me.ContactLayout.Controls.Add(Me.AccessBox)
        Me.ContactLayout.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.ContactLayout, "ContactLayout")
        Me.ContactLayout.Name = "ContactLayout"
        Me.ContactLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(941, 215, 812, 500)
        Me.ContactLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.ContactLayout.Root = Me.LayoutControlGroup1
        '
        'MapBTN
        '
        Me.MapBTN.AutoWidthInLayoutControl = True
        Me.MapBTN.ImageOptions.Image = CType(resources.GetObject("MapBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.MapBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        resources.ApplyResources(Me.MapBTN, "MapBTN")
        Me.MapBTN.Name = "MapBTN"
        Me.MapBTN.StyleController = Me.ContactLayout
        '
        'PictureBox
        '
        resources.ApplyResources(Me.PictureBox, "PictureBox")
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.[Auto]
        Me.PictureBox.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureBox.StyleController = Me.ContactLayout
        '
        'TelTypeCMB
        '
        Me.TelTypeCMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.TelTypeCMB, "TelTypeCMB")
        Me.TelTypeCMB.Name = "TelTypeCMB"
        Me.TelTypeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("TelTypeCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.TelTypeCMB.StyleController = Me.ContactLayout
        '
        'TitleBox
        '
        Me.TitleBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.TitleBox, "TitleBox")
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.StyleController = Me.ContactLayout
        '
        'TelNoBox
        '
        Me.TelNoBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.TelNoBox, "TelNoBox")
        Me.TelNoBox.Name = "TelNoBox"
        Me.TelNoBox.StyleController = Me.ContactLayout
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.AddTelBtn)
        Me.GroupControl1.Controls.Add(Me.DeleteTelBTN)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        '
        'AddTelBtn
        '
        resources.ApplyResources(Me.AddTelBtn, "AddTelBtn")
        Me.AddTelBtn.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.AddTelBtn.ImageOptions.Image = CType(resources.GetObject("AddTelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.AddTelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("AddTelBtn.ImageOptions.ImageIndex"), Integer)
        Me.AddTelBtn.ImageOptions.ImageList = Me.ImageList1
        Me.AddTelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.AddTelBtn.Name = "AddTelBtn"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "DoubleLeftArrowHS.png")
        Me.ImageList1.Images.SetKeyName(1, "DeleteHS.png")
        Me.ImageList1.Images.SetKeyName(2, "DataContainer_MoveNextHS.png")
        Me.ImageList1.Images.SetKeyName(3, "StopHS.png")
        '
        'DeleteTelBTN
        '
        resources.ApplyResources(Me.DeleteTelBTN, "DeleteTelBTN")
        Me.DeleteTelBTN.ImageOptions.Image = CType(resources.GetObject("DeleteTelBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteTelBTN.ImageOptions.ImageIndex = CType(resources.GetObject("DeleteTelBTN.ImageOptions.ImageIndex"), Integer)
        Me.DeleteTelBTN.ImageOptions.ImageList = Me.ImageList1
        Me.DeleteTelBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.DeleteTelBTN.Name = "DeleteTelBTN"
        '
        'TelsTree
        '
        Me.TelsTree.ColumnsImageList = Me.ImageList1
        Me.TelsTree.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TelsTree.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.TelsTree, "TelsTree")
        Me.TelsTree.Name = "TelsTree"
        Me.TelsTree.SelectImageList = Me.ImageList1
        Me.TelsTree.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'NameBox
        '
        Me.NameBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.NameBox, "NameBox")
        Me.NameBox.Name = "NameBox"
        Me.NameBox.StyleController = Me.ContactLayout
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.CancelBtn)
        Me.PanelControl3.Controls.Add(Me.AddBtn)
        resources.ApplyResources(Me.PanelControl3, "PanelControl3")
        Me.PanelControl3.Name = "PanelControl3"
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.Name = "CancelBtn"
        '
        'AddBtn
        '
        resources.ApplyResources(Me.AddBtn, "AddBtn")
        Me.AddBtn.Name = "AddBtn"
        '
        'CompanyBox
        '
        Me.CompanyBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CompanyBox, "CompanyBox")
        Me.CompanyBox.Name = "CompanyBox"
        Me.CompanyBox.StyleController = Me.ContactLayout
        '
        'CityCMB
        '
        resources.ApplyResources(Me.CityCMB, "CityCMB")
        Me.CityCMB.EnterMoveNextControl = True
        Me.CityCMB.Name = "CityCMB"
        Me.CityCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.CityCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CityCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CityCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CityCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.CityCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CityCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.CityCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CityCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.CityCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CityCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CityCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CityCMB.Properties.DisplayMember = "Name"
        Me.CityCMB.Properties.NullText = resources.GetString("CityCMB.Properties.NullText")
        Me.CityCMB.Properties.ShowFooter = False
        Me.CityCMB.Properties.ShowHeader = False
        Me.CityCMB.Properties.ValueMember = "Code"
        Me.CityCMB.StyleController = Me.ContactLayout
        '
        'ZoneCMB
        '
        resources.ApplyResources(Me.ZoneCMB, "ZoneCMB")
        Me.ZoneCMB.EnterMoveNextControl = True
        Me.ZoneCMB.Name = "ZoneCMB"
        Me.ZoneCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ZoneCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ZoneCMB.Properties.DisplayMember = "Zone"
        Me.ZoneCMB.Properties.NullText = resources.GetString("ZoneCMB.Properties.NullText")
        Me.ZoneCMB.Properties.ShowFooter = False
        Me.ZoneCMB.Properties.ShowHeader = False
        Me.ZoneCMB.Properties.ValueMember = "ID"
        Me.ZoneCMB.StyleController = Me.ContactLayout
        '
        'OstanCMB
        '
        resources.ApplyResources(Me.OstanCMB, "OstanCMB")
        Me.OstanCMB.EnterMoveNextControl = True
        Me.OstanCMB.Name = "OstanCMB"
        Me.OstanCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.OstanCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OstanCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.OstanCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OstanCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.OstanCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OstanCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.OstanCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OstanCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OstanCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OstanCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("OstanCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.OstanCMB.Properties.DisplayMember = "Ostan"
        Me.OstanCMB.Properties.NullText = resources.GetString("OstanCMB.Properties.NullText")
        Me.OstanCMB.Properties.ShowFooter = False
        Me.OstanCMB.Properties.ShowHeader = False
        Me.OstanCMB.Properties.ValueMember = "OstanCode"
        Me.OstanCMB.StyleController = Me.ContactLayout
        '
        'TelegramIDBox
        '
        Me.TelegramIDBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.TelegramIDBox, "TelegramIDBox")
        Me.TelegramIDBox.Name = "TelegramIDBox"
        Me.TelegramIDBox.StyleController = Me.ContactLayout
        '
        'AddressBox
        '
        Me.AddressBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.AddressBox, "AddressBox")
        Me.AddressBox.Name = "AddressBox"
        Me.AddressBox.StyleController = Me.ContactLayout
        '
        'AccessBox
        '
        resources.ApplyResources(Me.AccessBox, "AccessBox")
        Me.AccessBox.EnterMoveNextControl = True
        Me.AccessBox.Name = "AccessBox"
        Me.AccessBox.Properties.Appearance.Options.UseTextOptions = True
        Me.AccessBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccessBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccessBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccessBox.Properties.Items.AddRange(New Object() {resources.GetString("AccessBox.Properties.Items"), resources.GetString("AccessBox.Properties.Items1")})
        Me.AccessBox.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.AccessBox.StyleController = Me.ContactLayout
        '
        'CommentBox
        '
        Me.CommentBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.StyleController = Me.ContactLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem1, Me.LayoutControlItem13, Me.LayoutControlItem8, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.EmptySpaceItem4, Me.LayoutControlItem2, Me.LayoutControlGroup2, Me.ImageLayout, Me.LayoutControlItem12, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.MapLayout, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(531, 552)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.PanelControl3
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 496)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 36)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(5, 36)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(511, 36)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GroupControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(170, 260)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(64, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(64, 5)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(64, 236)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.NameBox
        Me.LayoutControlItem13.Location = New System.Drawing.Point(178, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.AddressBox
        Me.LayoutControlItem8.Location = New System.Drawing.Point(80, 156)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(431, 26)
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.CommentBox
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 208)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(511, 26)
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.AccessBox
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 234)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(511, 26)
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(117, 17)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(234, 422)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(277, 74)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.TelsTree
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 260)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(170, 236)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TitleBoxLay, Me.TelNoBoxLay, Me.TelTypeCMBLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(234, 260)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(277, 162)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'TitleBoxLay
        '
        Me.TitleBoxLay.Control = Me.TitleBox
        Me.TitleBoxLay.Location = New System.Drawing.Point(0, 92)
        Me.TitleBoxLay.Name = "TitleBoxLay"
        Me.TitleBoxLay.Size = New System.Drawing.Size(253, 46)
        resources.ApplyResources(Me.TitleBoxLay, "TitleBoxLay")
        Me.TitleBoxLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.TitleBoxLay.TextSize = New System.Drawing.Size(117, 17)
        '
        'TelNoBoxLay
        '
        Me.TelNoBoxLay.Control = Me.TelNoBox
        Me.TelNoBoxLay.Location = New System.Drawing.Point(0, 46)
        Me.TelNoBoxLay.Name = "TelNoBoxLay"
        Me.TelNoBoxLay.Size = New System.Drawing.Size(253, 46)
        resources.ApplyResources(Me.TelNoBoxLay, "TelNoBoxLay")
        Me.TelNoBoxLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.TelNoBoxLay.TextSize = New System.Drawing.Size(117, 17)
        '
        'TelTypeCMBLay
        '
        Me.TelTypeCMBLay.Control = Me.TelTypeCMB
        Me.TelTypeCMBLay.Location = New System.Drawing.Point(0, 0)
        Me.TelTypeCMBLay.Name = "TelTypeCMBLay"
        Me.TelTypeCMBLay.Size = New System.Drawing.Size(253, 46)
        resources.ApplyResources(Me.TelTypeCMBLay, "TelTypeCMBLay")
        Me.TelTypeCMBLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.TelTypeCMBLay.TextSize = New System.Drawing.Size(117, 17)
        '
        'ImageLayout
        '
        Me.ImageLayout.Control = Me.PictureBox
        Me.ImageLayout.Location = New System.Drawing.Point(0, 0)
        Me.ImageLayout.Name = "ImageLayout"
        Me.ImageLayout.Size = New System.Drawing.Size(178, 156)
        resources.ApplyResources(Me.ImageLayout, "ImageLayout")
        Me.ImageLayout.TextSize = New System.Drawing.Size(0, 0)
        Me.ImageLayout.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.CompanyBox
        Me.LayoutControlItem12.Location = New System.Drawing.Point(178, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.OstanCMB
        Me.LayoutControlItem10.Location = New System.Drawing.Point(178, 52)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.CityCMB
        Me.LayoutControlItem11.Location = New System.Drawing.Point(178, 78)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.TelegramIDBox
        Me.LayoutControlItem6.Location = New System.Drawing.Point(178, 104)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(117, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.TelegramMobileBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(178, 130)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(333, 26)
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(117, 17)
        '
        'MapLayout
        '
        Me.MapLayout.Control = Me.MapBTN
        Me.MapLayout.ControlAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.MapLayout.Location = New System.Drawing.Point(0, 156)
        Me.MapLayout.MaxSize = New System.Drawing.Size(0, 50)
        Me.MapLayout.MinSize = New System.Drawing.Size(42, 40)
        Me.MapLayout.Name = "MapLayout"
        Me.MapLayout.Size = New System.Drawing.Size(80, 52)
        Me.MapLayout.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.MapLayout, "MapLayout")
        Me.MapLayout.TextSize = New System.Drawing.Size(0, 0)
        Me.MapLayout.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.ZoneCMB
        Me.LayoutControlItem9.Location = New System.Drawing.Point(80, 182)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(431, 26)
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(117, 17)
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'BackstageViewTabItem1
        '
        resources.ApplyResources(Me.BackstageViewTabItem1, "BackstageViewTabItem1")
        Me.BackstageViewTabItem1.ContentControl = Me.BackstageViewClientControl1
        Me.BackstageViewTabItem1.Name = "BackstageViewTabItem1"
        '
        'BackstageViewClientControl1
        '
        resources.ApplyResources(Me.BackstageViewClientControl1, "BackstageViewClientControl1")
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        resources.ApplyResources(Me.RibbonPage1, "RibbonPage1")
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.TelTypeCMB
        Me.LayoutControlItem14.Location = New System.Drawing.Point(169, 208)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(1, 234)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(50, 20)
        '
        'AddContactForm
        '
        Me.CancelButton = Me.CancelBtn
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ContactLayout)
        Me.KeyPreview = True
        Me.Name = "AddContactForm"
        CType(Me.TelegramMobileBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContactLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContactLayout.ResumeLayout(False)
        CType(Me.PictureBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelTypeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.TelsTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.CompanyBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CityCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoneCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OstanCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelegramIDBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccessBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelNoBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelTypeCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents AccessBox As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CityCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents OstanCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ZoneCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents BackstageViewTabItem1 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents TelegramMobileBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TelegramIDBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CompanyBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ContactLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TitleBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TelNoBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TelTypeCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MapBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents ImageLayout As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MapLayout As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AddressBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TelTypeCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TelNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DeleteTelBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddTelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TelsTree As DevExpress.XtraTreeList.TreeList
End Class
