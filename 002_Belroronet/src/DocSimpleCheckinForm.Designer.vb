<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocSimpleCheckinForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocSimpleCheckinForm))
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DateCol = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BankListCmb = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridAmountEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridSerialEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColSayadiCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSayadiStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SayadiLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColIsTransfferd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsTransfferdCHK = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridMiladiDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
        Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AccountsCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SmsLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
        Me.خروجToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SayadiLookUpEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsTransfferdCHK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmsLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.Tempbtn)
        Me.MainLayout.Controls.Add(Me.ProjectCmb)
        Me.MainLayout.Controls.Add(Me.GridControl1)
        Me.MainLayout.Controls.Add(Me.StrCodeBox)
        Me.MainLayout.Controls.Add(Me.NumCodeBox)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.SMSActivatedCHK)
        Me.MainLayout.Controls.Add(Me.AccountsCMB)
        Me.MainLayout.Controls.Add(Me.PrintActivateChk)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1063, 205, 812, 500)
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
        'GridControl1
        '
        Me.GridControl1.EmbeddedNavigator.Margin = CType(resources.GetObject("GridControl1.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.GridControl1, "GridControl1")
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BankListCmb, Me.GridDateEditor, Me.GridSerialEditor, Me.GridAmountEditor, Me.GridMiladiDateEditor, Me.SayadiLookUpEdit, Me.IsTransfferdCHK})
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.BackColor = CType(resources.GetObject("GridView1.Appearance.HeaderPanel.BackColor"), System.Drawing.Color)
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.DateCol, Me.GridColumn3, Me.GridColumn5, Me.GridColumn6, Me.ColSerial, Me.ColSayadiCode, Me.ColSayadiStatus, Me.ColIsTransfferd})
        Me.GridView1.DetailHeight = 431
        Me.GridView1.FixedLineWidth = 3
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
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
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
        Me.GridColumn1.MinWidth = 24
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
        Me.DateCol.FieldName = "CheckDate"
        Me.DateCol.MinWidth = 24
        Me.DateCol.Name = "DateCol"
        '
        'GridDateEditor
        '
        resources.ApplyResources(Me.GridDateEditor, "GridDateEditor")
        Me.GridDateEditor.Mask.MaskType = CType(resources.GetObject("GridDateEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridDateEditor.Name = "GridDateEditor"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.ColumnEdit = Me.BankListCmb
        Me.GridColumn3.FieldName = "BankName"
        Me.GridColumn3.MinWidth = 24
        Me.GridColumn3.Name = "GridColumn3"
        '
        'BankListCmb
        '
        resources.ApplyResources(Me.BankListCmb, "BankListCmb")
        Me.BankListCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BankListCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BankListCmb.Name = "BankListCmb"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.FieldName = "AccountNo"
        Me.GridColumn5.MinWidth = 24
        Me.GridColumn5.Name = "GridColumn5"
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
        Me.GridColumn6.MinWidth = 24
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridAmountEditor
        '
        resources.ApplyResources(Me.GridAmountEditor, "GridAmountEditor")
        Me.GridAmountEditor.Mask.EditMask = resources.GetString("GridAmountEditor.Mask.EditMask")
        Me.GridAmountEditor.Mask.MaskType = CType(resources.GetObject("GridAmountEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridAmountEditor.Name = "GridAmountEditor"
        '
        'ColSerial
        '
        Me.ColSerial.AppearanceCell.Options.UseTextOptions = True
        Me.ColSerial.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColSerial.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSerial.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSerial, "ColSerial")
        Me.ColSerial.ColumnEdit = Me.GridSerialEditor
        Me.ColSerial.FieldName = "CheckSerial"
        Me.ColSerial.MinWidth = 24
        Me.ColSerial.Name = "ColSerial"
        '
        'GridSerialEditor
        '
        resources.ApplyResources(Me.GridSerialEditor, "GridSerialEditor")
        Me.GridSerialEditor.Mask.EditMask = resources.GetString("GridSerialEditor.Mask.EditMask")
        Me.GridSerialEditor.Mask.MaskType = CType(resources.GetObject("GridSerialEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridSerialEditor.Name = "GridSerialEditor"
        '
        'ColSayadiCode
        '
        Me.ColSayadiCode.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSayadiCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSayadiCode, "ColSayadiCode")
        Me.ColSayadiCode.FieldName = "SayadiCode"
        Me.ColSayadiCode.MinWidth = 25
        Me.ColSayadiCode.Name = "ColSayadiCode"
        '
        'ColSayadiStatus
        '
        Me.ColSayadiStatus.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSayadiStatus.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSayadiStatus, "ColSayadiStatus")
        Me.ColSayadiStatus.ColumnEdit = Me.SayadiLookUpEdit
        Me.ColSayadiStatus.FieldName = "SayadiInquiryStatusCode"
        Me.ColSayadiStatus.MinWidth = 25
        Me.ColSayadiStatus.Name = "ColSayadiStatus"
        '
        'SayadiLookUpEdit
        '
        resources.ApplyResources(Me.SayadiLookUpEdit, "SayadiLookUpEdit")
        Me.SayadiLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SayadiLookUpEdit.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SayadiLookUpEdit.Name = "SayadiLookUpEdit"
        '
        'ColIsTransfferd
        '
        resources.ApplyResources(Me.ColIsTransfferd, "ColIsTransfferd")
        Me.ColIsTransfferd.ColumnEdit = Me.IsTransfferdCHK
        Me.ColIsTransfferd.FieldName = "IsTransferred"
        Me.ColIsTransfferd.MinWidth = 25
        Me.ColIsTransfferd.Name = "ColIsTransfferd"
        '
        'IsTransfferdCHK
        '
        resources.ApplyResources(Me.IsTransfferdCHK, "IsTransfferdCHK")
        Me.IsTransfferdCHK.Name = "IsTransfferdCHK"
        '
        'GridMiladiDateEditor
        '
        resources.ApplyResources(Me.GridMiladiDateEditor, "GridMiladiDateEditor")
        Me.GridMiladiDateEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridMiladiDateEditor.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridMiladiDateEditor.Name = "GridMiladiDateEditor"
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
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.SufixDateButton
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1390/10/29"
        Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/10/29"
        '
        'SMSActivatedCHK
        '
        resources.ApplyResources(Me.SMSActivatedCHK, "SMSActivatedCHK")
        Me.SMSActivatedCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSActivatedCHK.Name = "SMSActivatedCHK"
        Me.SMSActivatedCHK.UseVisualStyleBackColor = False
        '
        'AccountsCMB
        '
        resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
        Me.AccountsCMB.EnterMoveNextControl = True
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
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
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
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
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.MainLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.AccountsCMBLay, Me.SaveBtnLay, Me.CancelBtnLay, Me.PrintLay, Me.SmsLay, Me.LayoutControlGroup2, Me.GridLay, Me.TempSaveLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1065, 494)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'AccountsCMBLay
        '
        Me.AccountsCMBLay.Control = Me.AccountsCMB
        Me.AccountsCMBLay.Location = New System.Drawing.Point(0, 126)
        Me.AccountsCMBLay.Name = "AccountsCMBLay"
        Me.AccountsCMBLay.Size = New System.Drawing.Size(1045, 26)
        resources.ApplyResources(Me.AccountsCMBLay, "AccountsCMBLay")
        Me.AccountsCMBLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'SaveBtnLay
        '
        Me.SaveBtnLay.Control = Me.SabtBtn
        Me.SaveBtnLay.Location = New System.Drawing.Point(872, 434)
        Me.SaveBtnLay.Name = "SaveBtnLay"
        Me.SaveBtnLay.Size = New System.Drawing.Size(173, 40)
        resources.ApplyResources(Me.SaveBtnLay, "SaveBtnLay")
        Me.SaveBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SaveBtnLay.TextVisible = False
        '
        'CancelBtnLay
        '
        Me.CancelBtnLay.Control = Me.CancelBtn
        Me.CancelBtnLay.Location = New System.Drawing.Point(0, 434)
        Me.CancelBtnLay.Name = "CancelBtnLay"
        Me.CancelBtnLay.Size = New System.Drawing.Size(214, 40)
        resources.ApplyResources(Me.CancelBtnLay, "CancelBtnLay")
        Me.CancelBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelBtnLay.TextVisible = False
        '
        'PrintLay
        '
        Me.PrintLay.Control = Me.PrintActivateChk
        Me.PrintLay.Location = New System.Drawing.Point(496, 434)
        Me.PrintLay.Name = "PrintLay"
        Me.PrintLay.Size = New System.Drawing.Size(213, 40)
        resources.ApplyResources(Me.PrintLay, "PrintLay")
        Me.PrintLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintLay.TextVisible = False
        '
        'SmsLay
        '
        Me.SmsLay.Control = Me.SMSActivatedCHK
        Me.SmsLay.Location = New System.Drawing.Point(214, 434)
        Me.SmsLay.Name = "SmsLay"
        Me.SmsLay.Size = New System.Drawing.Size(282, 40)
        resources.ApplyResources(Me.SmsLay, "SmsLay")
        Me.SmsLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SmsLay.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NumCodeLay, Me.DateLay, Me.CommentLay, Me.StrCodeLay, Me.ProjectLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1045, 126)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.StrCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(865, 26)
        Me.NumCodeLay.MaxSize = New System.Drawing.Size(156, 24)
        Me.NumCodeLay.MinSize = New System.Drawing.Size(156, 24)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(156, 26)
        Me.NumCodeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(865, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(156, 24)
        Me.DateLay.MinSize = New System.Drawing.Size(156, 24)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(156, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(865, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.NumCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(865, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(0, 52)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(1021, 26)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'GridLay
        '
        Me.GridLay.Control = Me.GridControl1
        Me.GridLay.Location = New System.Drawing.Point(0, 152)
        Me.GridLay.Name = "GridLay"
        Me.GridLay.Size = New System.Drawing.Size(1045, 282)
        resources.ApplyResources(Me.GridLay, "GridLay")
        Me.GridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLay.TextVisible = False
        '
        'TempSaveLay
        '
        Me.TempSaveLay.Control = Me.Tempbtn
        Me.TempSaveLay.Location = New System.Drawing.Point(709, 434)
        Me.TempSaveLay.Name = "TempSaveLay"
        Me.TempSaveLay.Size = New System.Drawing.Size(163, 40)
        resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
        Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TempSaveLay.TextVisible = False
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
        Me.عملیاتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem, Me.خروجToolStripMenuItem})
        Me.عملیاتToolStripMenuItem1.Name = "عملیاتToolStripMenuItem1"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem1, "عملیاتToolStripMenuItem1")
        '
        'ستفادهازسیستمسندپیشرفتهToolStripMenuItem
        '
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Name = "ستفادهازسیستمسندپیشرفتهToolStripMenuItem"
        resources.ApplyResources(Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem, "ستفادهازسیستمسندپیشرفتهToolStripMenuItem")
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AppearanceTitle.Options.UseTextOptions = True
        Me.ToolTipController1.AppearanceTitle.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ToolTipController1.AutoPopDelay = 2000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.BottomCenter
        '
        'CurrencyRateEditCtrl1
        '
        Me.CurrencyRateEditCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = 0
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = 0
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = 0
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = 0
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = 0
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = 0
        Me.CurrencyRateEditCtrl1.Editable = True
        resources.ApplyResources(Me.CurrencyRateEditCtrl1, "CurrencyRateEditCtrl1")
        Me.CurrencyRateEditCtrl1.Name = "CurrencyRateEditCtrl1"
        Me.CurrencyRateEditCtrl1.TabStop = False
        '
        'خروجToolStripMenuItem
        '
        Me.خروجToolStripMenuItem.Name = "خروجToolStripMenuItem"
        resources.ApplyResources(Me.خروجToolStripMenuItem, "خروجToolStripMenuItem")
        '
        'DocSimpleCheckinForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocSimpleCheckinForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SayadiLookUpEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsTransfferdCHK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmsLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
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
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents SMSActivatedCHK As System.Windows.Forms.CheckBox
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DateCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BankListCmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridAmountEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridSerialEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridMiladiDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AccountsCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaveBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CancelBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SmsLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ColSayadiCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColSayadiStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SayadiLookUpEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColIsTransfferd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IsTransfferdCHK As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents خروجToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
