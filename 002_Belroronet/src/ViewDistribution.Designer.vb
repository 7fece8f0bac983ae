<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewDistribution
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewDistribution))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PrintGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.Menu1 = New Belroro.net.CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.مشاهدهسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.TransferViewLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CarBox = New DevExpress.XtraEditors.TextEdit()
        Me.DistributorBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New DevExpress.XtraEditors.TextEdit()
        Me.SystemDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.TimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.SerialBox = New DevExpress.XtraEditors.TextEdit()
        Me.PricingNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.UserBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.Field1Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field2Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field3Box = New DevExpress.XtraEditors.TextEdit()
        Me.DriverBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.InfoGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DriverLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DistributorLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CarLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PricingNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferViewLayout.SuspendLayout()
        CType(Me.CarBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DistributorBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricingNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DriverBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricingNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        '
        '
        '
        Me.MainGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleDescription")
        Me.MainGrid.EmbeddedNavigator.AccessibleName = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleName")
        Me.MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("MainGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTip = resources.GetString("MainGrid.EmbeddedNavigator.ToolTip")
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.MainGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("MainGrid.EmbeddedNavigator.ToolTipTitle")
        Me.MainGrid.MainView = Me.GridView1
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        resources.ApplyResources(Me.GridView1, "GridView1")
        Me.GridView1.DetailHeight = 431
        Me.GridView1.FixedLineWidth = 3
        Me.GridView1.GridControl = Me.MainGrid
        Me.GridView1.Name = "GridView1"
        '
        'PrintGridLayoutManagerCTRL
        '
        resources.ApplyResources(Me.PrintGridLayoutManagerCTRL, "PrintGridLayoutManagerCTRL")
        Me.PrintGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.PrintGridLayoutManagerCTRL.GL = Nothing
        Me.PrintGridLayoutManagerCTRL.GridControl = Nothing
        Me.PrintGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.PrintGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.PrintGridLayoutManagerCTRL.GridMenuEnable = True
        Me.PrintGridLayoutManagerCTRL.GridMenuVisible = False
        Me.PrintGridLayoutManagerCTRL.GridView = Nothing
        Me.PrintGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.PrintGridLayoutManagerCTRL.Name = "PrintGridLayoutManagerCTRL"
        Me.PrintGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.PrintGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.PrintGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.PrintGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.PrintGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.PrintGridLayoutManagerCTRL.RP = Nothing
        Me.PrintGridLayoutManagerCTRL.SearchMenuVisible = False
        '
        'MainGridLayoutManagerCTRL
        '
        resources.ApplyResources(Me.MainGridLayoutManagerCTRL, "MainGridLayoutManagerCTRL")
        Me.MainGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.MainGridLayoutManagerCTRL.GL = Nothing
        Me.MainGridLayoutManagerCTRL.GridControl = Me.MainGrid
        Me.MainGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.MainGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.MainGridLayoutManagerCTRL.GridMenuEnable = True
        Me.MainGridLayoutManagerCTRL.GridMenuVisible = True
        Me.MainGridLayoutManagerCTRL.GridView = Me.GridView1
        Me.MainGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.MainGridLayoutManagerCTRL.Name = "MainGridLayoutManagerCTRL"
        Me.MainGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.MainGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.MainGridLayoutManagerCTRL.PrintMenuVisible = False
        Me.MainGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.MainGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.MainGridLayoutManagerCTRL.RP = Nothing
        Me.MainGridLayoutManagerCTRL.SearchMenuVisible = False
        '
        'Menu1
        '
        resources.ApplyResources(Me.Menu1, "Menu1")
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.عملیاتToolStripMenuItem})
        Me.Menu1.Name = "Menu1"
        '
        'عملیاتToolStripMenuItem
        '
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تغییرToolStripMenuItem1, Me.چاپToolStripMenuItem, Me.ToolStripSeparator1, Me.مشاهدهسندToolStripMenuItem, Me.ToolStripSeparator2, Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        '
        'تغییرToolStripMenuItem1
        '
        resources.ApplyResources(Me.تغییرToolStripMenuItem1, "تغییرToolStripMenuItem1")
        Me.تغییرToolStripMenuItem1.Name = "تغییرToolStripMenuItem1"
        '
        'چاپToolStripMenuItem
        '
        resources.ApplyResources(Me.چاپToolStripMenuItem, "چاپToolStripMenuItem")
        Me.چاپToolStripMenuItem.Name = "چاپToolStripMenuItem"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'مشاهدهسندToolStripMenuItem
        '
        resources.ApplyResources(Me.مشاهدهسندToolStripMenuItem, "مشاهدهسندToolStripMenuItem")
        Me.مشاهدهسندToolStripMenuItem.Name = "مشاهدهسندToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'SelectPrintLayoutM
        '
        resources.ApplyResources(Me.SelectPrintLayoutM, "SelectPrintLayoutM")
        Me.SelectPrintLayoutM.Name = "SelectPrintLayoutM"
        '
        'PrintLayoutsManagerM
        '
        resources.ApplyResources(Me.PrintLayoutsManagerM, "PrintLayoutsManagerM")
        Me.PrintLayoutsManagerM.Name = "PrintLayoutsManagerM"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'TransferViewLayout
        '
        resources.ApplyResources(Me.TransferViewLayout, "TransferViewLayout")
        Me.TransferViewLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.TransferViewLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TransferViewLayout.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TransferViewLayout.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.TransferViewLayout.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.TransferViewLayout.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TransferViewLayout.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TransferViewLayout.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("TransferViewLayout.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.TransferViewLayout.Controls.Add(Me.CarBox)
        Me.TransferViewLayout.Controls.Add(Me.DistributorBox)
        Me.TransferViewLayout.Controls.Add(Me.MainGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.PrintGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.MainGrid)
        Me.TransferViewLayout.Controls.Add(Me.DateBox)
        Me.TransferViewLayout.Controls.Add(Me.SystemDateBox)
        Me.TransferViewLayout.Controls.Add(Me.TimeBox)
        Me.TransferViewLayout.Controls.Add(Me.SerialBox)
        Me.TransferViewLayout.Controls.Add(Me.PricingNoBox)
        Me.TransferViewLayout.Controls.Add(Me.UserBox)
        Me.TransferViewLayout.Controls.Add(Me.CommentBox)
        Me.TransferViewLayout.Controls.Add(Me.Field1Box)
        Me.TransferViewLayout.Controls.Add(Me.Field2Box)
        Me.TransferViewLayout.Controls.Add(Me.Field3Box)
        Me.TransferViewLayout.Controls.Add(Me.DriverBox)
        Me.TransferViewLayout.Name = "TransferViewLayout"
        Me.TransferViewLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.TransferViewLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TransferViewLayout.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TransferViewLayout.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.TransferViewLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.TransferViewLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TransferViewLayout.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TransferViewLayout.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("TransferViewLayout.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.TransferViewLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.TransferViewLayout.Root = Me.LayoutControlGroup1
        '
        'CarBox
        '
        resources.ApplyResources(Me.CarBox, "CarBox")
        Me.CarBox.Name = "CarBox"
        Me.CarBox.Properties.AccessibleDescription = resources.GetString("CarBox.Properties.AccessibleDescription")
        Me.CarBox.Properties.AccessibleName = resources.GetString("CarBox.Properties.AccessibleName")
        Me.CarBox.Properties.AutoHeight = CType(resources.GetObject("CarBox.Properties.AutoHeight"), Boolean)
        Me.CarBox.Properties.Mask.AutoComplete = CType(resources.GetObject("CarBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.CarBox.Properties.Mask.BeepOnError = CType(resources.GetObject("CarBox.Properties.Mask.BeepOnError"), Boolean)
        Me.CarBox.Properties.Mask.EditMask = resources.GetString("CarBox.Properties.Mask.EditMask")
        Me.CarBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CarBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CarBox.Properties.Mask.MaskType = CType(resources.GetObject("CarBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CarBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CarBox.Properties.Mask.PlaceHolder"), Char)
        Me.CarBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CarBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CarBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CarBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CarBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CarBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CarBox.Properties.NullValuePrompt = resources.GetString("CarBox.Properties.NullValuePrompt")
        Me.CarBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CarBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.CarBox.StyleController = Me.TransferViewLayout
        '
        'DistributorBox
        '
        resources.ApplyResources(Me.DistributorBox, "DistributorBox")
        Me.DistributorBox.Name = "DistributorBox"
        Me.DistributorBox.Properties.AccessibleDescription = resources.GetString("DistributorBox.Properties.AccessibleDescription")
        Me.DistributorBox.Properties.AccessibleName = resources.GetString("DistributorBox.Properties.AccessibleName")
        Me.DistributorBox.Properties.AutoHeight = CType(resources.GetObject("DistributorBox.Properties.AutoHeight"), Boolean)
        Me.DistributorBox.Properties.Mask.AutoComplete = CType(resources.GetObject("DistributorBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DistributorBox.Properties.Mask.BeepOnError = CType(resources.GetObject("DistributorBox.Properties.Mask.BeepOnError"), Boolean)
        Me.DistributorBox.Properties.Mask.EditMask = resources.GetString("DistributorBox.Properties.Mask.EditMask")
        Me.DistributorBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DistributorBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.DistributorBox.Properties.Mask.MaskType = CType(resources.GetObject("DistributorBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DistributorBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("DistributorBox.Properties.Mask.PlaceHolder"), Char)
        Me.DistributorBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("DistributorBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.DistributorBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("DistributorBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.DistributorBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DistributorBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DistributorBox.Properties.NullValuePrompt = resources.GetString("DistributorBox.Properties.NullValuePrompt")
        Me.DistributorBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DistributorBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DistributorBox.StyleController = Me.TransferViewLayout
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.Name = "DateBox"
        Me.DateBox.Properties.AccessibleDescription = resources.GetString("DateBox.Properties.AccessibleDescription")
        Me.DateBox.Properties.AccessibleName = resources.GetString("DateBox.Properties.AccessibleName")
        Me.DateBox.Properties.AutoHeight = CType(resources.GetObject("DateBox.Properties.AutoHeight"), Boolean)
        Me.DateBox.Properties.Mask.AutoComplete = CType(resources.GetObject("DateBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DateBox.Properties.Mask.BeepOnError = CType(resources.GetObject("DateBox.Properties.Mask.BeepOnError"), Boolean)
        Me.DateBox.Properties.Mask.EditMask = resources.GetString("DateBox.Properties.Mask.EditMask")
        Me.DateBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DateBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.DateBox.Properties.Mask.MaskType = CType(resources.GetObject("DateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DateBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("DateBox.Properties.Mask.PlaceHolder"), Char)
        Me.DateBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("DateBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.DateBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("DateBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.DateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DateBox.Properties.NullValuePrompt = resources.GetString("DateBox.Properties.NullValuePrompt")
        Me.DateBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DateBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DateBox.StyleController = Me.TransferViewLayout
        '
        'SystemDateBox
        '
        resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
        Me.SystemDateBox.Name = "SystemDateBox"
        Me.SystemDateBox.Properties.AccessibleDescription = resources.GetString("SystemDateBox.Properties.AccessibleDescription")
        Me.SystemDateBox.Properties.AccessibleName = resources.GetString("SystemDateBox.Properties.AccessibleName")
        Me.SystemDateBox.Properties.AutoHeight = CType(resources.GetObject("SystemDateBox.Properties.AutoHeight"), Boolean)
        Me.SystemDateBox.Properties.Mask.AutoComplete = CType(resources.GetObject("SystemDateBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SystemDateBox.Properties.Mask.BeepOnError = CType(resources.GetObject("SystemDateBox.Properties.Mask.BeepOnError"), Boolean)
        Me.SystemDateBox.Properties.Mask.EditMask = resources.GetString("SystemDateBox.Properties.Mask.EditMask")
        Me.SystemDateBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SystemDateBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SystemDateBox.Properties.Mask.MaskType = CType(resources.GetObject("SystemDateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SystemDateBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("SystemDateBox.Properties.Mask.PlaceHolder"), Char)
        Me.SystemDateBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("SystemDateBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.SystemDateBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SystemDateBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SystemDateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SystemDateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SystemDateBox.Properties.NullValuePrompt = resources.GetString("SystemDateBox.Properties.NullValuePrompt")
        Me.SystemDateBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SystemDateBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.SystemDateBox.StyleController = Me.TransferViewLayout
        '
        'TimeBox
        '
        resources.ApplyResources(Me.TimeBox, "TimeBox")
        Me.TimeBox.Name = "TimeBox"
        Me.TimeBox.Properties.AccessibleDescription = resources.GetString("TimeBox.Properties.AccessibleDescription")
        Me.TimeBox.Properties.AccessibleName = resources.GetString("TimeBox.Properties.AccessibleName")
        Me.TimeBox.Properties.AutoHeight = CType(resources.GetObject("TimeBox.Properties.AutoHeight"), Boolean)
        Me.TimeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("TimeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TimeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("TimeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.TimeBox.Properties.Mask.EditMask = resources.GetString("TimeBox.Properties.Mask.EditMask")
        Me.TimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TimeBox.Properties.Mask.MaskType = CType(resources.GetObject("TimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TimeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("TimeBox.Properties.Mask.PlaceHolder"), Char)
        Me.TimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("TimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.TimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TimeBox.Properties.NullValuePrompt = resources.GetString("TimeBox.Properties.NullValuePrompt")
        Me.TimeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TimeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TimeBox.StyleController = Me.TransferViewLayout
        '
        'SerialBox
        '
        resources.ApplyResources(Me.SerialBox, "SerialBox")
        Me.SerialBox.Name = "SerialBox"
        Me.SerialBox.Properties.AccessibleDescription = resources.GetString("SerialBox.Properties.AccessibleDescription")
        Me.SerialBox.Properties.AccessibleName = resources.GetString("SerialBox.Properties.AccessibleName")
        Me.SerialBox.Properties.AutoHeight = CType(resources.GetObject("SerialBox.Properties.AutoHeight"), Boolean)
        Me.SerialBox.Properties.Mask.AutoComplete = CType(resources.GetObject("SerialBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.SerialBox.Properties.Mask.BeepOnError = CType(resources.GetObject("SerialBox.Properties.Mask.BeepOnError"), Boolean)
        Me.SerialBox.Properties.Mask.EditMask = resources.GetString("SerialBox.Properties.Mask.EditMask")
        Me.SerialBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SerialBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.SerialBox.Properties.Mask.MaskType = CType(resources.GetObject("SerialBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SerialBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("SerialBox.Properties.Mask.PlaceHolder"), Char)
        Me.SerialBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("SerialBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.SerialBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SerialBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.SerialBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SerialBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SerialBox.Properties.NullValuePrompt = resources.GetString("SerialBox.Properties.NullValuePrompt")
        Me.SerialBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SerialBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.SerialBox.StyleController = Me.TransferViewLayout
        '
        'PricingNoBox
        '
        resources.ApplyResources(Me.PricingNoBox, "PricingNoBox")
        Me.PricingNoBox.Name = "PricingNoBox"
        Me.PricingNoBox.Properties.AccessibleDescription = resources.GetString("PricingNoBox.Properties.AccessibleDescription")
        Me.PricingNoBox.Properties.AccessibleName = resources.GetString("PricingNoBox.Properties.AccessibleName")
        Me.PricingNoBox.Properties.AutoHeight = CType(resources.GetObject("PricingNoBox.Properties.AutoHeight"), Boolean)
        Me.PricingNoBox.Properties.Mask.AutoComplete = CType(resources.GetObject("PricingNoBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.PricingNoBox.Properties.Mask.BeepOnError = CType(resources.GetObject("PricingNoBox.Properties.Mask.BeepOnError"), Boolean)
        Me.PricingNoBox.Properties.Mask.EditMask = resources.GetString("PricingNoBox.Properties.Mask.EditMask")
        Me.PricingNoBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("PricingNoBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.PricingNoBox.Properties.Mask.MaskType = CType(resources.GetObject("PricingNoBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PricingNoBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("PricingNoBox.Properties.Mask.PlaceHolder"), Char)
        Me.PricingNoBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("PricingNoBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.PricingNoBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("PricingNoBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.PricingNoBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PricingNoBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PricingNoBox.Properties.NullValuePrompt = resources.GetString("PricingNoBox.Properties.NullValuePrompt")
        Me.PricingNoBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("PricingNoBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.PricingNoBox.StyleController = Me.TransferViewLayout
        '
        'UserBox
        '
        resources.ApplyResources(Me.UserBox, "UserBox")
        Me.UserBox.Name = "UserBox"
        Me.UserBox.Properties.AccessibleDescription = resources.GetString("UserBox.Properties.AccessibleDescription")
        Me.UserBox.Properties.AccessibleName = resources.GetString("UserBox.Properties.AccessibleName")
        Me.UserBox.Properties.AutoHeight = CType(resources.GetObject("UserBox.Properties.AutoHeight"), Boolean)
        Me.UserBox.Properties.Mask.AutoComplete = CType(resources.GetObject("UserBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.UserBox.Properties.Mask.BeepOnError = CType(resources.GetObject("UserBox.Properties.Mask.BeepOnError"), Boolean)
        Me.UserBox.Properties.Mask.EditMask = resources.GetString("UserBox.Properties.Mask.EditMask")
        Me.UserBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("UserBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.UserBox.Properties.Mask.MaskType = CType(resources.GetObject("UserBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UserBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("UserBox.Properties.Mask.PlaceHolder"), Char)
        Me.UserBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("UserBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.UserBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("UserBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.UserBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UserBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UserBox.Properties.NullValuePrompt = resources.GetString("UserBox.Properties.NullValuePrompt")
        Me.UserBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("UserBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.UserBox.StyleController = Me.TransferViewLayout
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AccessibleDescription = resources.GetString("CommentBox.Properties.AccessibleDescription")
        Me.CommentBox.Properties.AccessibleName = resources.GetString("CommentBox.Properties.AccessibleName")
        Me.CommentBox.Properties.AutoHeight = CType(resources.GetObject("CommentBox.Properties.AutoHeight"), Boolean)
        Me.CommentBox.Properties.Mask.AutoComplete = CType(resources.GetObject("CommentBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.CommentBox.Properties.Mask.BeepOnError = CType(resources.GetObject("CommentBox.Properties.Mask.BeepOnError"), Boolean)
        Me.CommentBox.Properties.Mask.EditMask = resources.GetString("CommentBox.Properties.Mask.EditMask")
        Me.CommentBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CommentBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CommentBox.Properties.Mask.MaskType = CType(resources.GetObject("CommentBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CommentBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CommentBox.Properties.Mask.PlaceHolder"), Char)
        Me.CommentBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CommentBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CommentBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CommentBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CommentBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CommentBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CommentBox.Properties.NullValuePrompt = resources.GetString("CommentBox.Properties.NullValuePrompt")
        Me.CommentBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CommentBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.CommentBox.StyleController = Me.TransferViewLayout
        '
        'Field1Box
        '
        resources.ApplyResources(Me.Field1Box, "Field1Box")
        Me.Field1Box.Name = "Field1Box"
        Me.Field1Box.Properties.AccessibleDescription = resources.GetString("Field1Box.Properties.AccessibleDescription")
        Me.Field1Box.Properties.AccessibleName = resources.GetString("Field1Box.Properties.AccessibleName")
        Me.Field1Box.Properties.AutoHeight = CType(resources.GetObject("Field1Box.Properties.AutoHeight"), Boolean)
        Me.Field1Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field1Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field1Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field1Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field1Box.Properties.Mask.EditMask = resources.GetString("Field1Box.Properties.Mask.EditMask")
        Me.Field1Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field1Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field1Box.Properties.Mask.MaskType = CType(resources.GetObject("Field1Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field1Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field1Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field1Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field1Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field1Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field1Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field1Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field1Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field1Box.Properties.NullValuePrompt = resources.GetString("Field1Box.Properties.NullValuePrompt")
        Me.Field1Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field1Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field1Box.StyleController = Me.TransferViewLayout
        '
        'Field2Box
        '
        resources.ApplyResources(Me.Field2Box, "Field2Box")
        Me.Field2Box.Name = "Field2Box"
        Me.Field2Box.Properties.AccessibleDescription = resources.GetString("Field2Box.Properties.AccessibleDescription")
        Me.Field2Box.Properties.AccessibleName = resources.GetString("Field2Box.Properties.AccessibleName")
        Me.Field2Box.Properties.AutoHeight = CType(resources.GetObject("Field2Box.Properties.AutoHeight"), Boolean)
        Me.Field2Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field2Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field2Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field2Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field2Box.Properties.Mask.EditMask = resources.GetString("Field2Box.Properties.Mask.EditMask")
        Me.Field2Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field2Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field2Box.Properties.Mask.MaskType = CType(resources.GetObject("Field2Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field2Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field2Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field2Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field2Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field2Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field2Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field2Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field2Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field2Box.Properties.NullValuePrompt = resources.GetString("Field2Box.Properties.NullValuePrompt")
        Me.Field2Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field2Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field2Box.StyleController = Me.TransferViewLayout
        '
        'Field3Box
        '
        resources.ApplyResources(Me.Field3Box, "Field3Box")
        Me.Field3Box.Name = "Field3Box"
        Me.Field3Box.Properties.AccessibleDescription = resources.GetString("Field3Box.Properties.AccessibleDescription")
        Me.Field3Box.Properties.AccessibleName = resources.GetString("Field3Box.Properties.AccessibleName")
        Me.Field3Box.Properties.AutoHeight = CType(resources.GetObject("Field3Box.Properties.AutoHeight"), Boolean)
        Me.Field3Box.Properties.Mask.AutoComplete = CType(resources.GetObject("Field3Box.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.Field3Box.Properties.Mask.BeepOnError = CType(resources.GetObject("Field3Box.Properties.Mask.BeepOnError"), Boolean)
        Me.Field3Box.Properties.Mask.EditMask = resources.GetString("Field3Box.Properties.Mask.EditMask")
        Me.Field3Box.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Field3Box.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Field3Box.Properties.Mask.MaskType = CType(resources.GetObject("Field3Box.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Field3Box.Properties.Mask.PlaceHolder = CType(resources.GetObject("Field3Box.Properties.Mask.PlaceHolder"), Char)
        Me.Field3Box.Properties.Mask.SaveLiteral = CType(resources.GetObject("Field3Box.Properties.Mask.SaveLiteral"), Boolean)
        Me.Field3Box.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Field3Box.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Field3Box.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Field3Box.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Field3Box.Properties.NullValuePrompt = resources.GetString("Field3Box.Properties.NullValuePrompt")
        Me.Field3Box.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("Field3Box.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.Field3Box.StyleController = Me.TransferViewLayout
        '
        'DriverBox
        '
        resources.ApplyResources(Me.DriverBox, "DriverBox")
        Me.DriverBox.Name = "DriverBox"
        Me.DriverBox.Properties.AccessibleDescription = resources.GetString("DriverBox.Properties.AccessibleDescription")
        Me.DriverBox.Properties.AccessibleName = resources.GetString("DriverBox.Properties.AccessibleName")
        Me.DriverBox.Properties.AllowFocused = False
        Me.DriverBox.Properties.AutoHeight = CType(resources.GetObject("DriverBox.Properties.AutoHeight"), Boolean)
        Me.DriverBox.Properties.Mask.AutoComplete = CType(resources.GetObject("DriverBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DriverBox.Properties.Mask.BeepOnError = CType(resources.GetObject("DriverBox.Properties.Mask.BeepOnError"), Boolean)
        Me.DriverBox.Properties.Mask.EditMask = resources.GetString("DriverBox.Properties.Mask.EditMask")
        Me.DriverBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DriverBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.DriverBox.Properties.Mask.MaskType = CType(resources.GetObject("DriverBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DriverBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("DriverBox.Properties.Mask.PlaceHolder"), Char)
        Me.DriverBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("DriverBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.DriverBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("DriverBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.DriverBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DriverBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DriverBox.Properties.NullValuePrompt = resources.GetString("DriverBox.Properties.NullValuePrompt")
        Me.DriverBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DriverBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DriverBox.StyleController = Me.TransferViewLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodListGL, Me.InfoGC})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1172, 491)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.FontSizeDelta = CType(resources.GetObject("GoodListGL.AppearanceGroup.FontSizeDelta"), Integer)
        Me.GoodListGL.AppearanceGroup.FontStyleDelta = CType(resources.GetObject("GoodListGL.AppearanceGroup.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GoodListGL.AppearanceGroup.GradientMode = CType(resources.GetObject("GoodListGL.AppearanceGroup.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GoodListGL.AppearanceGroup.Image = CType(resources.GetObject("GoodListGL.AppearanceGroup.Image"), System.Drawing.Image)
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.BackgroundImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.BackgroundImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.CaptionImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.CaptionImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.CaptionImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.ContentImageOptions.ImageIndex = CType(resources.GetObject("GoodListGL.ContentImageOptions.ImageIndex"), Integer)
        Me.GoodListGL.ContentImageOptions.SvgImage = CType(resources.GetObject("GoodListGL.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.MainGridLayoutManagerLay, Me.PrintGridLayoutManagerLay, Me.EmptySpaceItem1})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 127)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(1152, 344)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Left
        '
        'MainGridLay
        '
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.ImageOptions.ImageIndex = CType(resources.GetObject("MainGridLay.ImageOptions.ImageIndex"), Integer)
        Me.MainGridLay.ImageOptions.SvgImage = CType(resources.GetObject("MainGridLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.MainGridLay.Location = New System.Drawing.Point(0, 39)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1103, 282)
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'MainGridLayoutManagerLay
        '
        resources.ApplyResources(Me.MainGridLayoutManagerLay, "MainGridLayoutManagerLay")
        Me.MainGridLayoutManagerLay.Control = Me.MainGridLayoutManagerCTRL
        Me.MainGridLayoutManagerLay.ImageOptions.ImageIndex = CType(resources.GetObject("MainGridLayoutManagerLay.ImageOptions.ImageIndex"), Integer)
        Me.MainGridLayoutManagerLay.ImageOptions.SvgImage = CType(resources.GetObject("MainGridLayoutManagerLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.MainGridLayoutManagerLay.Location = New System.Drawing.Point(999, 0)
        Me.MainGridLayoutManagerLay.Name = "MainGridLayoutManagerLay"
        Me.MainGridLayoutManagerLay.Size = New System.Drawing.Size(104, 39)
        Me.MainGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLayoutManagerLay.TextVisible = False
        '
        'PrintGridLayoutManagerLay
        '
        resources.ApplyResources(Me.PrintGridLayoutManagerLay, "PrintGridLayoutManagerLay")
        Me.PrintGridLayoutManagerLay.Control = Me.PrintGridLayoutManagerCTRL
        Me.PrintGridLayoutManagerLay.ImageOptions.ImageIndex = CType(resources.GetObject("PrintGridLayoutManagerLay.ImageOptions.ImageIndex"), Integer)
        Me.PrintGridLayoutManagerLay.ImageOptions.SvgImage = CType(resources.GetObject("PrintGridLayoutManagerLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PrintGridLayoutManagerLay.Location = New System.Drawing.Point(895, 0)
        Me.PrintGridLayoutManagerLay.Name = "PrintGridLayoutManagerLay"
        Me.PrintGridLayoutManagerLay.Size = New System.Drawing.Size(104, 39)
        Me.PrintGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintGridLayoutManagerLay.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(895, 39)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'InfoGC
        '
        Me.InfoGC.AppearanceGroup.FontSizeDelta = CType(resources.GetObject("InfoGC.AppearanceGroup.FontSizeDelta"), Integer)
        Me.InfoGC.AppearanceGroup.FontStyleDelta = CType(resources.GetObject("InfoGC.AppearanceGroup.FontStyleDelta"), System.Drawing.FontStyle)
        Me.InfoGC.AppearanceGroup.GradientMode = CType(resources.GetObject("InfoGC.AppearanceGroup.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.InfoGC.AppearanceGroup.Image = CType(resources.GetObject("InfoGC.AppearanceGroup.Image"), System.Drawing.Image)
        Me.InfoGC.AppearanceGroup.Options.UseTextOptions = True
        Me.InfoGC.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.InfoGC.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("InfoGC.BackgroundImageOptions.ImageIndex"), Integer)
        Me.InfoGC.BackgroundImageOptions.SvgImage = CType(resources.GetObject("InfoGC.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGC.CaptionImageOptions.ImageIndex = CType(resources.GetObject("InfoGC.CaptionImageOptions.ImageIndex"), Integer)
        Me.InfoGC.CaptionImageOptions.SvgImage = CType(resources.GetObject("InfoGC.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGC.ContentImageOptions.ImageIndex = CType(resources.GetObject("InfoGC.ContentImageOptions.ImageIndex"), Integer)
        Me.InfoGC.ContentImageOptions.SvgImage = CType(resources.GetObject("InfoGC.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.InfoGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.SystemDateLay, Me.DriverLay, Me.TimeLay, Me.UserLay, Me.Field1Lay, Me.Field3Lay, Me.SerialLay, Me.CommentLay, Me.DistributorLay, Me.CarLay, Me.Field2Lay, Me.PricingNoLay})
        Me.InfoGC.Location = New System.Drawing.Point(0, 0)
        Me.InfoGC.Name = "InfoGC"
        Me.InfoGC.Size = New System.Drawing.Size(1152, 127)
        resources.ApplyResources(Me.InfoGC, "InfoGC")
        Me.InfoGC.TextLocation = DevExpress.Utils.Locations.Left
        '
        'DateLay
        '
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.ImageOptions.ImageIndex = CType(resources.GetObject("DateLay.ImageOptions.ImageIndex"), Integer)
        Me.DateLay.ImageOptions.SvgImage = CType(resources.GetObject("DateLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DateLay.Location = New System.Drawing.Point(542, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(185, 26)
        Me.DateLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'SystemDateLay
        '
        resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
        Me.SystemDateLay.Control = Me.SystemDateBox
        Me.SystemDateLay.ImageOptions.ImageIndex = CType(resources.GetObject("SystemDateLay.ImageOptions.ImageIndex"), Integer)
        Me.SystemDateLay.ImageOptions.SvgImage = CType(resources.GetObject("SystemDateLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SystemDateLay.Location = New System.Drawing.Point(180, 0)
        Me.SystemDateLay.Name = "SystemDateLay"
        Me.SystemDateLay.Size = New System.Drawing.Size(197, 26)
        Me.SystemDateLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'DriverLay
        '
        resources.ApplyResources(Me.DriverLay, "DriverLay")
        Me.DriverLay.Control = Me.DriverBox
        Me.DriverLay.ImageOptions.ImageIndex = CType(resources.GetObject("DriverLay.ImageOptions.ImageIndex"), Integer)
        Me.DriverLay.ImageOptions.SvgImage = CType(resources.GetObject("DriverLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DriverLay.Location = New System.Drawing.Point(727, 0)
        Me.DriverLay.Name = "DriverLay"
        Me.DriverLay.Size = New System.Drawing.Size(376, 26)
        Me.DriverLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'TimeLay
        '
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.Control = Me.TimeBox
        Me.TimeLay.ImageOptions.ImageIndex = CType(resources.GetObject("TimeLay.ImageOptions.ImageIndex"), Integer)
        Me.TimeLay.ImageOptions.SvgImage = CType(resources.GetObject("TimeLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.TimeLay.Location = New System.Drawing.Point(0, 0)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(180, 26)
        Me.TimeLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'UserLay
        '
        resources.ApplyResources(Me.UserLay, "UserLay")
        Me.UserLay.Control = Me.UserBox
        Me.UserLay.ImageOptions.ImageIndex = CType(resources.GetObject("UserLay.ImageOptions.ImageIndex"), Integer)
        Me.UserLay.ImageOptions.SvgImage = CType(resources.GetObject("UserLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.UserLay.Location = New System.Drawing.Point(0, 26)
        Me.UserLay.Name = "UserLay"
        Me.UserLay.Size = New System.Drawing.Size(180, 26)
        Me.UserLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'Field1Lay
        '
        resources.ApplyResources(Me.Field1Lay, "Field1Lay")
        Me.Field1Lay.Control = Me.Field1Box
        Me.Field1Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field1Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field1Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field1Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field1Lay.Location = New System.Drawing.Point(377, 78)
        Me.Field1Lay.Name = "Field1Lay"
        Me.Field1Lay.Size = New System.Drawing.Size(726, 26)
        Me.Field1Lay.TextSize = New System.Drawing.Size(72, 16)
        '
        'Field3Lay
        '
        resources.ApplyResources(Me.Field3Lay, "Field3Lay")
        Me.Field3Lay.Control = Me.Field3Box
        Me.Field3Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field3Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field3Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field3Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field3Lay.Location = New System.Drawing.Point(0, 78)
        Me.Field3Lay.Name = "Field3Lay"
        Me.Field3Lay.Size = New System.Drawing.Size(377, 26)
        Me.Field3Lay.TextSize = New System.Drawing.Size(72, 16)
        '
        'SerialLay
        '
        resources.ApplyResources(Me.SerialLay, "SerialLay")
        Me.SerialLay.Control = Me.SerialBox
        Me.SerialLay.ImageOptions.ImageIndex = CType(resources.GetObject("SerialLay.ImageOptions.ImageIndex"), Integer)
        Me.SerialLay.ImageOptions.SvgImage = CType(resources.GetObject("SerialLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SerialLay.Location = New System.Drawing.Point(377, 0)
        Me.SerialLay.Name = "SerialLay"
        Me.SerialLay.Size = New System.Drawing.Size(165, 26)
        Me.SerialLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'CommentLay
        '
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.ImageOptions.ImageIndex = CType(resources.GetObject("CommentLay.ImageOptions.ImageIndex"), Integer)
        Me.CommentLay.ImageOptions.SvgImage = CType(resources.GetObject("CommentLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CommentLay.Location = New System.Drawing.Point(377, 52)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(726, 26)
        Me.CommentLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'DistributorLay
        '
        resources.ApplyResources(Me.DistributorLay, "DistributorLay")
        Me.DistributorLay.Control = Me.DistributorBox
        Me.DistributorLay.ImageOptions.ImageIndex = CType(resources.GetObject("DistributorLay.ImageOptions.ImageIndex"), Integer)
        Me.DistributorLay.ImageOptions.SvgImage = CType(resources.GetObject("DistributorLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DistributorLay.Location = New System.Drawing.Point(727, 26)
        Me.DistributorLay.Name = "DistributorLay"
        Me.DistributorLay.Size = New System.Drawing.Size(376, 26)
        Me.DistributorLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'CarLay
        '
        resources.ApplyResources(Me.CarLay, "CarLay")
        Me.CarLay.Control = Me.CarBox
        Me.CarLay.ImageOptions.ImageIndex = CType(resources.GetObject("CarLay.ImageOptions.ImageIndex"), Integer)
        Me.CarLay.ImageOptions.SvgImage = CType(resources.GetObject("CarLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CarLay.Location = New System.Drawing.Point(377, 26)
        Me.CarLay.Name = "CarLay"
        Me.CarLay.Size = New System.Drawing.Size(350, 26)
        Me.CarLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'Field2Lay
        '
        resources.ApplyResources(Me.Field2Lay, "Field2Lay")
        Me.Field2Lay.Control = Me.Field2Box
        Me.Field2Lay.ImageOptions.ImageIndex = CType(resources.GetObject("Field2Lay.ImageOptions.ImageIndex"), Integer)
        Me.Field2Lay.ImageOptions.SvgImage = CType(resources.GetObject("Field2Lay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Field2Lay.Location = New System.Drawing.Point(0, 52)
        Me.Field2Lay.Name = "Field2Lay"
        Me.Field2Lay.Size = New System.Drawing.Size(377, 26)
        Me.Field2Lay.TextSize = New System.Drawing.Size(72, 16)
        '
        'PricingNoLay
        '
        resources.ApplyResources(Me.PricingNoLay, "PricingNoLay")
        Me.PricingNoLay.Control = Me.PricingNoBox
        Me.PricingNoLay.ImageOptions.ImageIndex = CType(resources.GetObject("PricingNoLay.ImageOptions.ImageIndex"), Integer)
        Me.PricingNoLay.ImageOptions.SvgImage = CType(resources.GetObject("PricingNoLay.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PricingNoLay.Location = New System.Drawing.Point(180, 26)
        Me.PricingNoLay.Name = "PricingNoLay"
        Me.PricingNoLay.Size = New System.Drawing.Size(197, 26)
        Me.PricingNoLay.TextSize = New System.Drawing.Size(72, 16)
        '
        'ViewDistribution
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("ViewDistribution.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("ViewDistribution.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("ViewDistribution.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("ViewDistribution.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TransferViewLayout)
        Me.Controls.Add(Me.Menu1)
        Me.MainMenuStrip = Me.Menu1
        Me.MaximizeBox = False
        Me.Name = "ViewDistribution"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferViewLayout.ResumeLayout(False)
        CType(Me.CarBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DistributorBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricingNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DriverBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricingNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents تغییرToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents مشاهدهسندToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PrintGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents MainGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents TransferViewLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents InfoGC As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SystemDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TimeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SerialBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PricingNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UserBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field2Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DriverBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DriverLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PricingNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field3Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CarBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DistributorBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DistributorLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CarLay As DevExpress.XtraLayout.LayoutControlItem
End Class
