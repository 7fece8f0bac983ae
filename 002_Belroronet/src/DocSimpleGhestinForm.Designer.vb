<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocSimpleGhestinForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocSimpleGhestinForm))
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.MenuStrip1 = New Belroro.net.CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.SoodAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.CurrencyRateEditCtrl1 = New Belroro.net.CurrencyRateEditCtrl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DateCol = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridSerialEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridAmountEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BankListCmb = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridMiladiDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SoodAmountBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AccountsCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SoodAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoodAmountBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AppearanceTitle.Options.UseTextOptions = True
        Me.ToolTipController1.AppearanceTitle.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ToolTipController1.AutoPopDelay = 2000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.BottomRight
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
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM, Me.ToolStripSeparator1})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'عملیاتToolStripMenuItem1
        '
        Me.عملیاتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem})
        Me.عملیاتToolStripMenuItem1.Name = "عملیاتToolStripMenuItem1"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem1, "عملیاتToolStripMenuItem1")
        '
        'ستفادهازسیستمسندپیشرفتهToolStripMenuItem
        '
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Name = "ستفادهازسیستمسندپیشرفتهToolStripMenuItem"
        resources.ApplyResources(Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem, "ستفادهازسیستمسندپیشرفتهToolStripMenuItem")
        '
        'SMSActivatedCHK
        '
        resources.ApplyResources(Me.SMSActivatedCHK, "SMSActivatedCHK")
        Me.SMSActivatedCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSActivatedCHK.Name = "SMSActivatedCHK"
        Me.SMSActivatedCHK.UseVisualStyleBackColor = False
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.SoodAmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.UseWaitCursor = True
        '
        'SoodAmountBox
        '
        resources.ApplyResources(Me.SoodAmountBox, "SoodAmountBox")
        Me.SoodAmountBox.EnterMoveNextControl = True
        Me.SoodAmountBox.Name = "SoodAmountBox"
        Me.SoodAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("SoodAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.SoodAmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("SoodAmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.SoodAmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.SoodAmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.SoodAmountBox.Properties.AutoHeight = CType(resources.GetObject("SoodAmountBox.Properties.AutoHeight"), Boolean)
        Me.SoodAmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.SoodAmountBox.Properties.Mask.EditMask = resources.GetString("SoodAmountBox.Properties.Mask.EditMask")
        Me.SoodAmountBox.Properties.Mask.MaskType = CType(resources.GetObject("SoodAmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SoodAmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SoodAmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SoodAmountBox.UseWaitCursor = True
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ContiniousPickList
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1390/10/29"
        Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/10/29"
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
        Me.CurrencyRateEditCtrl1.Editable = True
        resources.ApplyResources(Me.CurrencyRateEditCtrl1, "CurrencyRateEditCtrl1")
        Me.CurrencyRateEditCtrl1.Name = "CurrencyRateEditCtrl1"
        Me.CurrencyRateEditCtrl1.TabStop = False
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.Tempbtn)
        Me.MainLayout.Controls.Add(Me.ProjectCmb)
        Me.MainLayout.Controls.Add(Me.StrCodeBox)
        Me.MainLayout.Controls.Add(Me.NumCodeBox)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.SMSActivatedCHK)
        Me.MainLayout.Controls.Add(Me.AccountsCMB)
        Me.MainLayout.Controls.Add(Me.PrintActivateChk)
        Me.MainLayout.Controls.Add(Me.GroupControl1)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        Me.MainLayout.Controls.Add(Me.GridControl1)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1056, 222, 812, 500))
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'Tempbtn
        '
        Me.Tempbtn.ImageOptions.Image = CType(resources.GetObject("Tempbtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Tempbtn, "Tempbtn")
        Me.Tempbtn.Name = "Tempbtn"
        Me.Tempbtn.StyleController = Me.MainLayout
        '
        'ProjectCmb
        '
        resources.ApplyResources(Me.ProjectCmb, "ProjectCmb")
        Me.ProjectCmb.Name = "ProjectCmb"
        Me.ProjectCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ProjectCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ProjectCmb.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("ProjectCmb.Properties.Columns"), resources.GetString("ProjectCmb.Properties.Columns1")), New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("ProjectCmb.Properties.Columns2"), resources.GetString("ProjectCmb.Properties.Columns3"))})
        Me.ProjectCmb.Properties.DisplayMember = "Title"
        Me.ProjectCmb.Properties.NullText = resources.GetString("ProjectCmb.Properties.NullText")
        Me.ProjectCmb.Properties.ShowFooter = False
        Me.ProjectCmb.Properties.ValueMember = "ID"
        Me.ProjectCmb.StyleController = Me.MainLayout
        '
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.StyleController = Me.MainLayout
        '
        'NumCodeBox
        '
        resources.ApplyResources(Me.NumCodeBox, "NumCodeBox")
        Me.NumCodeBox.EnterMoveNextControl = True
        Me.NumCodeBox.Name = "NumCodeBox"
        Me.NumCodeBox.Properties.Mask.EditMask = resources.GetString("NumCodeBox.Properties.Mask.EditMask")
        Me.NumCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("NumCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumCodeBox.StyleController = Me.MainLayout
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CommentBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
        Me.CommentBox.StyleController = Me.MainLayout
        '
        'AccountsCMB
        '
        resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
        Me.AccountsCMB.EnterMoveNextControl = True
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.AutoHeight = CType(resources.GetObject("AccountsCMB.Properties.AutoHeight"), Boolean)
        Me.AccountsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCMB.Properties.NullText = resources.GetString("AccountsCMB.Properties.NullText")
        Me.AccountsCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCMB.StyleController = Me.MainLayout
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SoodAmountBox)
        Me.GroupControl1.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.MainLayout
        '
        'GridControl1
        '
        Me.GridControl1.EmbeddedNavigator.Margin = CType(resources.GetObject("GridControl1.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.GridControl1, "GridControl1")
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BankListCmb, Me.GridDateEditor, Me.GridSerialEditor, Me.GridAmountEditor, Me.GridMiladiDateEditor})
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.BackColor = CType(resources.GetObject("GridView1.Appearance.HeaderPanel.BackColor"), System.Drawing.Color)
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.DateCol, Me.GridColumn4, Me.GridColumn6})
        Me.GridView1.DetailHeight = 330
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(CType(resources.GetObject("GridView1.GroupSummary"), DevExpress.Data.SummaryItemType), resources.GetString("GridView1.GroupSummary1"), Me.GridColumn6, resources.GetString("GridView1.GroupSummary2"))})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView1.OptionsFilter.AllowMRUFilterList = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.PaintStyleName = "Skin"
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Comment"
        Me.GridColumn1.MinWidth = 17
        Me.GridColumn1.Name = "GridColumn1"
        '
        'DateCol
        '
        Me.DateCol.AppearanceCell.Options.UseTextOptions = True
        Me.DateCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DateCol.AppearanceHeader.Options.UseTextOptions = True
        Me.DateCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.DateCol, "DateCol")
        Me.DateCol.ColumnEdit = Me.GridDateEditor
        Me.DateCol.DisplayFormat.FormatString = "d"
        Me.DateCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateCol.FieldName = "GhestDate"
        Me.DateCol.MinWidth = 17
        Me.DateCol.Name = "DateCol"
        '
        'GridDateEditor
        '
        resources.ApplyResources(Me.GridDateEditor, "GridDateEditor")
        Me.GridDateEditor.Mask.MaskType = CType(resources.GetObject("GridDateEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridDateEditor.Name = "GridDateEditor"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.ColumnEdit = Me.GridSerialEditor
        Me.GridColumn4.FieldName = "GhestSerial"
        Me.GridColumn4.MinWidth = 17
        Me.GridColumn4.Name = "GridColumn4"
        '
        'GridSerialEditor
        '
        resources.ApplyResources(Me.GridSerialEditor, "GridSerialEditor")
        Me.GridSerialEditor.Mask.EditMask = resources.GetString("GridSerialEditor.Mask.EditMask")
        Me.GridSerialEditor.Mask.MaskType = CType(resources.GetObject("GridSerialEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridSerialEditor.Name = "GridSerialEditor"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.ColumnEdit = Me.GridAmountEditor
        Me.GridColumn6.DisplayFormat.FormatString = "c"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Ammount"
        Me.GridColumn6.MinWidth = 17
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridAmountEditor
        '
        resources.ApplyResources(Me.GridAmountEditor, "GridAmountEditor")
        Me.GridAmountEditor.Mask.EditMask = resources.GetString("GridAmountEditor.Mask.EditMask")
        Me.GridAmountEditor.Mask.MaskType = CType(resources.GetObject("GridAmountEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridAmountEditor.Name = "GridAmountEditor"
        '
        'BankListCmb
        '
        resources.ApplyResources(Me.BankListCmb, "BankListCmb")
        Me.BankListCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BankListCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BankListCmb.Name = "BankListCmb"
        '
        'GridMiladiDateEditor
        '
        resources.ApplyResources(Me.GridMiladiDateEditor, "GridMiladiDateEditor")
        Me.GridMiladiDateEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridMiladiDateEditor.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridMiladiDateEditor.Name = "GridMiladiDateEditor"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.SoodAmountBoxLay, Me.LayoutControlItem2, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.AccountsCMBLay, Me.LayoutControlGroup2, Me.TempSaveLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(679, 504)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.GridControl1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 160)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(659, 284)
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'SoodAmountBoxLay
        '
        Me.SoodAmountBoxLay.Control = Me.GroupControl1
        Me.SoodAmountBoxLay.Location = New System.Drawing.Point(0, 126)
        Me.SoodAmountBoxLay.MaxSize = New System.Drawing.Size(245, 34)
        Me.SoodAmountBoxLay.MinSize = New System.Drawing.Size(245, 34)
        Me.SoodAmountBoxLay.Name = "SoodAmountBoxLay"
        Me.SoodAmountBoxLay.Size = New System.Drawing.Size(245, 34)
        Me.SoodAmountBoxLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.SoodAmountBoxLay, "SoodAmountBoxLay")
        Me.SoodAmountBoxLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SabtBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(525, 444)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(134, 40)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(134, 40)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(134, 40)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.CancelBtn
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 444)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(127, 40)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(127, 40)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(127, 40)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.PrintActivateChk
        Me.LayoutControlItem9.Location = New System.Drawing.Point(299, 444)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(92, 29)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(92, 29)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(92, 40)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.SMSActivatedCHK
        Me.LayoutControlItem10.Location = New System.Drawing.Point(127, 444)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(172, 40)
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'AccountsCMBLay
        '
        Me.AccountsCMBLay.Control = Me.AccountsCMB
        Me.AccountsCMBLay.Location = New System.Drawing.Point(245, 126)
        Me.AccountsCMBLay.Name = "AccountsCMBLay"
        Me.AccountsCMBLay.Size = New System.Drawing.Size(414, 34)
        resources.ApplyResources(Me.AccountsCMBLay, "AccountsCMBLay")
        Me.AccountsCMBLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.NumCodeLay, Me.StrCodeLay, Me.CommentLay, Me.ProjectLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(659, 126)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(416, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(219, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(219, 21)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(219, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(416, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(219, 26)
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(416, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(416, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(0, 52)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(635, 26)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'TempSaveLay
        '
        Me.TempSaveLay.Control = Me.Tempbtn
        Me.TempSaveLay.Location = New System.Drawing.Point(391, 444)
        Me.TempSaveLay.MaxSize = New System.Drawing.Size(134, 40)
        Me.TempSaveLay.MinSize = New System.Drawing.Size(134, 40)
        Me.TempSaveLay.Name = "TempSaveLay"
        Me.TempSaveLay.Size = New System.Drawing.Size(134, 40)
        Me.TempSaveLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
        Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TempSaveLay.TextVisible = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DocSimpleGhestinForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocSimpleGhestinForm"
        Me.ShowInTaskbar = False
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.SoodAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoodAmountBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents PrintActivateChk As CheckBox
    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents عملیاتToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ستفادهازسیستمسندپیشرفتهToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents SMSActivatedCHK As CheckBox
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents SoodAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DateCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridSerialEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridAmountEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BankListCmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridMiladiDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SoodAmountBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AccountsCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
End Class
