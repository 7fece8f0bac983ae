<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocRowCTRL))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AccountsCMB
        '
        Me.AccountsCMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Delete)
        Me.AccountsCMB.Properties.NullText = resources.GetString("AccountsCMB.Properties.NullText")
        Me.AccountsCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.AccountsCMB.StyleController = Me.MainLayout
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.AccountsCMB)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(888, 276, 812, 500))
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.AlwaysScrollActiveControlIntoView = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        '
        'StatCMB
        '
        resources.ApplyResources(Me.StatCMB, "StatCMB")
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("StatCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.StatCMB.Properties.Items.AddRange(New Object() {resources.GetString("StatCMB.Properties.Items"), resources.GetString("StatCMB.Properties.Items1")})
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.StatCMB.StyleController = Me.MainLayout
        '
        'AmountBox
        '
        resources.ApplyResources(Me.AmountBox, "AmountBox")
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountBox.Properties.Mask.EditMask = resources.GetString("AmountBox.Properties.Mask.EditMask")
        Me.AmountBox.Properties.Mask.MaskType = CType(resources.GetObject("AmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.AmountBox.StyleController = Me.MainLayout
        '
        'CommentBox
        '
        Me.CommentBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
        Me.CommentBox.StyleController = Me.MainLayout
        '
        'DocPanel
        '
        resources.ApplyResources(ButtonImageOptions1, "ButtonImageOptions1")
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton(resources.GetString("DocPanel.CustomHeaderButtons"), CType(resources.GetObject("DocPanel.CustomHeaderButtons1"), Boolean), ButtonImageOptions1, CType(resources.GetObject("DocPanel.CustomHeaderButtons2"), DevExpress.XtraBars.Docking2010.ButtonStyle), resources.GetString("DocPanel.CustomHeaderButtons3"), CType(resources.GetObject("DocPanel.CustomHeaderButtons4"), Integer), CType(resources.GetObject("DocPanel.CustomHeaderButtons5"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons6"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("DocPanel.CustomHeaderButtons7"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons8"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons9"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons10"), Object), CType(resources.GetObject("DocPanel.CustomHeaderButtons11"), Integer))})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem3})
        Me.DocPanel.Name = "Root"
        Me.DocPanel.OptionsItemText.AlignControlsWithHiddenText = True
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(915, 56)
        resources.ApplyResources(Me.DocPanel, "DocPanel")
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AccountsCMB
        Me.LayoutControlItem1.FillControlToClientArea = False
        Me.LayoutControlItem1.Location = New System.Drawing.Point(533, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(500, 26)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(300, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(376, 26)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(39, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        Me.LayoutControlItem1.TrimClientAreaToControl = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.AmountBox
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(333, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(300, 26)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.StatCMB
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(170, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(170, 26)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(50, 17)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CommentBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(170, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(133, 26)
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(62, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem4.Location = New System.Drawing.Point(303, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(30, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'DocRowCTRL
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "DocRowCTRL"
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem

End Class
