<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocSimpleCheckOUTForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocSimpleCheckOUTForm))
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
        Me.FirstCheckDate = New PelvaVel.DateBoxPro()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.CurrencyRateEditCtrl1 = New Belroro.net.CurrencyRateEditCtrl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DateCol = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridSerialEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridAmountEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PrintCol = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BankListCmb = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridMiladiDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.SabtCheckBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NumbersBox = New DevExpress.XtraEditors.TextEdit()
        Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AmountBox = New DevExpress.XtraEditors.CalcEdit()
        Me.MainAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.FirstCheckSerial = New DevExpress.XtraEditors.TextEdit()
        Me.BanksNameCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.CheckCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.InformationLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AccountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BankNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PayGroupLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.NumbersBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainAmountBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AmountBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckCommentBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FirstCheckSerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FirstCheckDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DoneBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SMSLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumbersBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstCheckSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PayGroupLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumbersBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainAmountBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCommentBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstCheckSerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstCheckDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DoneBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMSLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.TopLeft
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
        'FirstCheckDate
        '
        Me.FirstCheckDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.FirstCheckDate.Editable = True
        Me.FirstCheckDate.EditValue = "1390/03/29"
        resources.ApplyResources(Me.FirstCheckDate, "FirstCheckDate")
        Me.FirstCheckDate.MiladiDate = New Date(2011, 6, 19, 0, 0, 0, 0)
        Me.FirstCheckDate.Name = "FirstCheckDate"
        Me.FirstCheckDate.ShamsiDate = "1390/03/29"
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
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
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.Tempbtn)
        Me.MainLayout.Controls.Add(Me.ProjectCmb)
        Me.MainLayout.Controls.Add(Me.SMSActivatedCHK)
        Me.MainLayout.Controls.Add(Me.GridControl1)
        Me.MainLayout.Controls.Add(Me.PrintActivateChk)
        Me.MainLayout.Controls.Add(Me.SabtCheckBtn)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.NumCodeBox)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        Me.MainLayout.Controls.Add(Me.NumbersBox)
        Me.MainLayout.Controls.Add(Me.AccountsCMB)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.FirstCheckDate)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.MainAmountBox)
        Me.MainLayout.Controls.Add(Me.FirstCheckSerial)
        Me.MainLayout.Controls.Add(Me.BanksNameCMB)
        Me.MainLayout.Controls.Add(Me.StrCodeBox)
        Me.MainLayout.Controls.Add(Me.CheckCommentBox)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(795, 297, 812, 500)
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'GridControl1
        '
        resources.ApplyResources(Me.GridControl1, "GridControl1")
        Me.GridControl1.EmbeddedNavigator.Margin = CType(resources.GetObject("GridControl1.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BankListCmb, Me.GridDateEditor, Me.GridSerialEditor, Me.GridAmountEditor, Me.PrintCol, Me.GridMiladiDateEditor})
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.BackColor = CType(resources.GetObject("GridView1.Appearance.HeaderPanel.BackColor"), System.Drawing.Color)
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.DateCol, Me.GridColumn4, Me.GridColumn6, Me.GridColumn3})
        Me.GridView1.DetailHeight = 431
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
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Comment"
        Me.GridColumn1.MinWidth = 23
        Me.GridColumn1.Name = "GridColumn1"
        '
        'DateCol
        '
        Me.DateCol.AppearanceCell.Options.UseTextOptions = True
        Me.DateCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.DateCol.AppearanceHeader.Options.UseTextOptions = True
        Me.DateCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.DateCol, "DateCol")
        Me.DateCol.ColumnEdit = Me.GridDateEditor
        Me.DateCol.FieldName = "CheckDate"
        Me.DateCol.MinWidth = 23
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
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.ColumnEdit = Me.GridSerialEditor
        Me.GridColumn4.FieldName = "CheckSerial"
        Me.GridColumn4.MinWidth = 23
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
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.ColumnEdit = Me.GridAmountEditor
        Me.GridColumn6.DisplayFormat.FormatString = "c"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Ammount"
        Me.GridColumn6.MinWidth = 23
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridAmountEditor
        '
        resources.ApplyResources(Me.GridAmountEditor, "GridAmountEditor")
        Me.GridAmountEditor.Mask.EditMask = resources.GetString("GridAmountEditor.Mask.EditMask")
        Me.GridAmountEditor.Mask.MaskType = CType(resources.GetObject("GridAmountEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridAmountEditor.Name = "GridAmountEditor"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.ColumnEdit = Me.PrintCol
        Me.GridColumn3.FieldName = "print"
        Me.GridColumn3.MinWidth = 23
        Me.GridColumn3.Name = "GridColumn3"
        '
        'PrintCol
        '
        resources.ApplyResources(Me.PrintCol, "PrintCol")
        Me.PrintCol.Name = "PrintCol"
        '
        'BankListCmb
        '
        resources.ApplyResources(Me.BankListCmb, "BankListCmb")
        Me.BankListCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BankListCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BankListCmb.Name = "BankListCmb"
        '
        'GridMiladiDateEditor
        '
        Me.GridMiladiDateEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridMiladiDateEditor.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridMiladiDateEditor.Name = "GridMiladiDateEditor"
        '
        'SabtCheckBtn
        '
        resources.ApplyResources(Me.SabtCheckBtn, "SabtCheckBtn")
        Me.SabtCheckBtn.Name = "SabtCheckBtn"
        Me.SabtCheckBtn.StyleController = Me.MainLayout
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
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.MainLayout
        '
        'NumbersBox
        '
        resources.ApplyResources(Me.NumbersBox, "NumbersBox")
        Me.NumbersBox.Name = "NumbersBox"
        Me.NumbersBox.Properties.Mask.EditMask = resources.GetString("NumbersBox.Properties.Mask.EditMask")
        Me.NumbersBox.StyleController = Me.MainLayout
        '
        'AccountsCMB
        '
        resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
        Me.AccountsCMB.EnterMoveNextControl = True
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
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
        'AmountBox
        '
        Me.AmountBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.AmountBox, "AmountBox")
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AmountBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AmountBox.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.AmountBox.Properties.Mask.EditMask = resources.GetString("AmountBox.Properties.Mask.EditMask")
        Me.AmountBox.StyleController = Me.MainLayout
        '
        'MainAmountBox
        '
        resources.ApplyResources(Me.MainAmountBox, "MainAmountBox")
        Me.MainAmountBox.EnterMoveNextControl = True
        Me.MainAmountBox.Name = "MainAmountBox"
        Me.MainAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("MainAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.MainAmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("MainAmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.MainAmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.MainAmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.MainAmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.MainAmountBox.Properties.Mask.EditMask = resources.GetString("MainAmountBox.Properties.Mask.EditMask")
        Me.MainAmountBox.Properties.Mask.MaskType = CType(resources.GetObject("MainAmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.MainAmountBox.StyleController = Me.MainLayout
        '
        'FirstCheckSerial
        '
        Me.FirstCheckSerial.EnterMoveNextControl = True
        resources.ApplyResources(Me.FirstCheckSerial, "FirstCheckSerial")
        Me.FirstCheckSerial.Name = "FirstCheckSerial"
        Me.FirstCheckSerial.Properties.AutoHeight = CType(resources.GetObject("FirstCheckSerial.Properties.AutoHeight"), Boolean)
        Me.FirstCheckSerial.Properties.Mask.EditMask = resources.GetString("FirstCheckSerial.Properties.Mask.EditMask")
        Me.FirstCheckSerial.StyleController = Me.MainLayout
        '
        'BanksNameCMB
        '
        resources.ApplyResources(Me.BanksNameCMB, "BanksNameCMB")
        Me.BanksNameCMB.EnterMoveNextControl = True
        Me.BanksNameCMB.Name = "BanksNameCMB"
        Me.BanksNameCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BanksNameCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AutoSearchColumnIndex = 1
        Me.BanksNameCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BanksNameCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BanksNameCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.BanksNameCMB.Properties.DisplayMember = "Title"
        Me.BanksNameCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.BanksNameCMB.Properties.NullText = resources.GetString("BanksNameCMB.Properties.NullText")
        Me.BanksNameCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BanksNameCMB.Properties.ValueMember = "AccountSysCode"
        Me.BanksNameCMB.StyleController = Me.MainLayout
        '
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.StyleController = Me.MainLayout
        '
        'CheckCommentBox
        '
        Me.CheckCommentBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CheckCommentBox, "CheckCommentBox")
        Me.CheckCommentBox.Name = "CheckCommentBox"
        Me.CheckCommentBox.StyleController = Me.MainLayout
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
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InformationLay, Me.AccountLay, Me.BankNameLay, Me.PayGroupLay, Me.GridLay, Me.SaveBtnLay, Me.CancelBtnLay, Me.PrintLay, Me.SMSLay, Me.TempSaveLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(726, 603)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'InformationLay
        '
        Me.InformationLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.NumCodeLay, Me.CommentLay, Me.StrCodeLay, Me.ProjectLay})
        Me.InformationLay.Location = New System.Drawing.Point(0, 0)
        Me.InformationLay.Name = "InformationLay"
        Me.InformationLay.Size = New System.Drawing.Size(706, 126)
        resources.ApplyResources(Me.InformationLay, "InformationLay")
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(453, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(229, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(229, 21)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(229, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(453, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(229, 26)
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(453, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(453, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'AccountLay
        '
        Me.AccountLay.Control = Me.AccountsCMB
        Me.AccountLay.Location = New System.Drawing.Point(0, 126)
        Me.AccountLay.Name = "AccountLay"
        Me.AccountLay.Size = New System.Drawing.Size(706, 26)
        resources.ApplyResources(Me.AccountLay, "AccountLay")
        Me.AccountLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'BankNameLay
        '
        Me.BankNameLay.Control = Me.BanksNameCMB
        Me.BankNameLay.Location = New System.Drawing.Point(0, 152)
        Me.BankNameLay.Name = "BankNameLay"
        Me.BankNameLay.Size = New System.Drawing.Size(706, 26)
        resources.ApplyResources(Me.BankNameLay, "BankNameLay")
        Me.BankNameLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'PayGroupLay
        '
        Me.PayGroupLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NumbersBoxLay, Me.MainAmountBoxLay, Me.AmountBoxLay, Me.CheckCommentBoxLay, Me.FirstCheckSerialLay, Me.FirstCheckDateLay, Me.DoneBtnLay})
        Me.PayGroupLay.Location = New System.Drawing.Point(0, 178)
        Me.PayGroupLay.Name = "PayGroupLay"
        Me.PayGroupLay.Size = New System.Drawing.Size(706, 131)
        resources.ApplyResources(Me.PayGroupLay, "PayGroupLay")
        '
        'NumbersBoxLay
        '
        Me.NumbersBoxLay.Control = Me.NumbersBox
        Me.NumbersBoxLay.Location = New System.Drawing.Point(514, 0)
        Me.NumbersBoxLay.MaxSize = New System.Drawing.Size(168, 26)
        Me.NumbersBoxLay.MinSize = New System.Drawing.Size(168, 26)
        Me.NumbersBoxLay.Name = "NumbersBoxLay"
        Me.NumbersBoxLay.Size = New System.Drawing.Size(168, 26)
        Me.NumbersBoxLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumbersBoxLay, "NumbersBoxLay")
        Me.NumbersBoxLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'MainAmountBoxLay
        '
        Me.MainAmountBoxLay.Control = Me.MainAmountBox
        Me.MainAmountBoxLay.Location = New System.Drawing.Point(289, 0)
        Me.MainAmountBoxLay.MaxSize = New System.Drawing.Size(225, 26)
        Me.MainAmountBoxLay.MinSize = New System.Drawing.Size(225, 26)
        Me.MainAmountBoxLay.Name = "MainAmountBoxLay"
        Me.MainAmountBoxLay.Size = New System.Drawing.Size(225, 26)
        Me.MainAmountBoxLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.MainAmountBoxLay, "MainAmountBoxLay")
        Me.MainAmountBoxLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'AmountBoxLay
        '
        Me.AmountBoxLay.Control = Me.AmountBox
        Me.AmountBoxLay.Location = New System.Drawing.Point(0, 0)
        Me.AmountBoxLay.Name = "AmountBoxLay"
        Me.AmountBoxLay.Size = New System.Drawing.Size(289, 26)
        resources.ApplyResources(Me.AmountBoxLay, "AmountBoxLay")
        Me.AmountBoxLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'CheckCommentBoxLay
        '
        Me.CheckCommentBoxLay.Control = Me.CheckCommentBox
        Me.CheckCommentBoxLay.Location = New System.Drawing.Point(0, 26)
        Me.CheckCommentBoxLay.Name = "CheckCommentBoxLay"
        Me.CheckCommentBoxLay.Size = New System.Drawing.Size(682, 26)
        resources.ApplyResources(Me.CheckCommentBoxLay, "CheckCommentBoxLay")
        Me.CheckCommentBoxLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'FirstCheckSerialLay
        '
        Me.FirstCheckSerialLay.Control = Me.FirstCheckSerial
        Me.FirstCheckSerialLay.Location = New System.Drawing.Point(489, 52)
        Me.FirstCheckSerialLay.Name = "FirstCheckSerialLay"
        Me.FirstCheckSerialLay.Size = New System.Drawing.Size(193, 31)
        resources.ApplyResources(Me.FirstCheckSerialLay, "FirstCheckSerialLay")
        Me.FirstCheckSerialLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'FirstCheckDateLay
        '
        Me.FirstCheckDateLay.Control = Me.FirstCheckDate
        Me.FirstCheckDateLay.Location = New System.Drawing.Point(254, 52)
        Me.FirstCheckDateLay.Name = "FirstCheckDateLay"
        Me.FirstCheckDateLay.Size = New System.Drawing.Size(235, 31)
        resources.ApplyResources(Me.FirstCheckDateLay, "FirstCheckDateLay")
        Me.FirstCheckDateLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'DoneBtnLay
        '
        Me.DoneBtnLay.Control = Me.SabtCheckBtn
        Me.DoneBtnLay.Location = New System.Drawing.Point(0, 52)
        Me.DoneBtnLay.Name = "DoneBtnLay"
        Me.DoneBtnLay.Size = New System.Drawing.Size(254, 31)
        resources.ApplyResources(Me.DoneBtnLay, "DoneBtnLay")
        Me.DoneBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.DoneBtnLay.TextVisible = False
        '
        'GridLay
        '
        Me.GridLay.Control = Me.GridControl1
        Me.GridLay.Location = New System.Drawing.Point(0, 309)
        Me.GridLay.Name = "GridLay"
        Me.GridLay.Size = New System.Drawing.Size(706, 234)
        resources.ApplyResources(Me.GridLay, "GridLay")
        Me.GridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLay.TextVisible = False
        '
        'SaveBtnLay
        '
        Me.SaveBtnLay.Control = Me.SabtBtn
        Me.SaveBtnLay.Location = New System.Drawing.Point(583, 543)
        Me.SaveBtnLay.Name = "SaveBtnLay"
        Me.SaveBtnLay.Size = New System.Drawing.Size(123, 40)
        resources.ApplyResources(Me.SaveBtnLay, "SaveBtnLay")
        Me.SaveBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SaveBtnLay.TextVisible = False
        '
        'CancelBtnLay
        '
        Me.CancelBtnLay.Control = Me.CancelBtn
        Me.CancelBtnLay.Location = New System.Drawing.Point(0, 543)
        Me.CancelBtnLay.Name = "CancelBtnLay"
        Me.CancelBtnLay.Size = New System.Drawing.Size(173, 40)
        resources.ApplyResources(Me.CancelBtnLay, "CancelBtnLay")
        Me.CancelBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelBtnLay.TextVisible = False
        '
        'PrintLay
        '
        Me.PrintLay.Control = Me.PrintActivateChk
        Me.PrintLay.Location = New System.Drawing.Point(339, 543)
        Me.PrintLay.Name = "PrintLay"
        Me.PrintLay.Size = New System.Drawing.Size(126, 40)
        resources.ApplyResources(Me.PrintLay, "PrintLay")
        Me.PrintLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintLay.TextVisible = False
        '
        'SMSLay
        '
        Me.SMSLay.Control = Me.SMSActivatedCHK
        Me.SMSLay.Location = New System.Drawing.Point(173, 543)
        Me.SMSLay.Name = "SMSLay"
        Me.SMSLay.Size = New System.Drawing.Size(166, 40)
        resources.ApplyResources(Me.SMSLay, "SMSLay")
        Me.SMSLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SMSLay.TextVisible = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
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
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(0, 52)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(682, 26)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(99, 17)
        '
        'Tempbtn
        '
        Me.Tempbtn.ImageOptions.Image = CType(resources.GetObject("Tempbtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Tempbtn, "Tempbtn")
        Me.Tempbtn.Name = "Tempbtn"
        Me.Tempbtn.StyleController = Me.MainLayout
        '
        'TempSaveLay
        '
        Me.TempSaveLay.Control = Me.Tempbtn
        Me.TempSaveLay.Location = New System.Drawing.Point(465, 543)
        Me.TempSaveLay.Name = "TempSaveLay"
        Me.TempSaveLay.Size = New System.Drawing.Size(118, 40)
        resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
        Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TempSaveLay.TextVisible = False
        '
        'DocSimpleCheckOUTForm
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
        Me.Name = "DocSimpleCheckOUTForm"
        Me.ShowInTaskbar = False
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintCol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumbersBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstCheckSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PayGroupLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumbersBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainAmountBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCommentBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstCheckSerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstCheckDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DoneBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMSLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents PrintActivateChk As System.Windows.Forms.CheckBox
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPrintLayoutM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents عملیاتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ستفادهازسیستمسندپیشرفتهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents SMSActivatedCHK As System.Windows.Forms.CheckBox
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SabtCheckBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NumbersBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents MainAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstCheckDate As PelvaVel.DateBoxPro
    Friend WithEvents FirstCheckSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckCommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BanksNameCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DateCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridSerialEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridAmountEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PrintCol As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BankListCmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridMiladiDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents InformationLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AccountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BankNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PayGroupLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NumbersBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainAmountBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AmountBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckCommentBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FirstCheckSerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FirstCheckDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DoneBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaveBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CancelBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SMSLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
End Class
