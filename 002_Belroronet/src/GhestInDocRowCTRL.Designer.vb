<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GhestInDocRowCTRL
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GhestInDocRowCTRL))
        Me.GhestCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BelongToCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.GhestCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GhestCommentBox
        '
        Me.GhestCommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GhestCommentBox.EnterMoveNextControl = True
        Me.GhestCommentBox.Location = New System.Drawing.Point(521, 55)
        Me.GhestCommentBox.Name = "GhestCommentBox"
        Me.GhestCommentBox.Size = New System.Drawing.Size(496, 22)
        Me.GhestCommentBox.StyleController = Me.MainLayout
        Me.GhestCommentBox.TabIndex = 4
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.BelongToCMB)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.NumberBox)
        Me.MainLayout.Controls.Add(Me.GhestCommentBox)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1108, 0, 812, 500))
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(1091, 90)
        Me.MainLayout.TabIndex = 72
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(205, 55)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 22)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 69
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        Me.AmountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox.EditValue = ""
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(235, 55)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.AmountBox.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountBox.Properties.Mask.EditMask = "c"
        Me.AmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.AmountBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountBox.Size = New System.Drawing.Size(252, 22)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 5
        '
        'DateBox
        '
        Me.DateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.MiladiAndShamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1397/01/31"
        Me.DateBox.Location = New System.Drawing.Point(542, 29)
        Me.DateBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DateBox.MiladiDate = New Date(2018, 4, 20, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1397/01/31"
        Me.DateBox.Size = New System.Drawing.Size(156, 22)
        Me.DateBox.TabIndex = 1
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 55)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.ReadOnly = True
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(141, 22)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 6
        Me.StatCMB.TabStop = False
        '
        'BelongToCMB
        '
        Me.BelongToCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelongToCMB.EnterMoveNextControl = True
        Me.BelongToCMB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BelongToCMB.Location = New System.Drawing.Point(769, 29)
        Me.BelongToCMB.Name = "BelongToCMB"
        Me.BelongToCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.BelongToCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BelongToCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BelongToCMB.Properties.NullText = "نام حساب مورد نظر"
        Me.BelongToCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.BelongToCMB.Size = New System.Drawing.Size(260, 22)
        Me.BelongToCMB.StyleController = Me.MainLayout
        Me.BelongToCMB.TabIndex = 0
        Me.BelongToCMB.ToolTipTitle = "مانده حساب"
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(5, 29)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(266, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 3
        '
        'NumberBox
        '
        Me.NumberBox.EditValue = "0"
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Location = New System.Drawing.Point(342, 29)
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.Mask.EditMask = "f0"
        Me.NumberBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NumberBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.NumberBox.Size = New System.Drawing.Size(152, 22)
        Me.NumberBox.StyleController = Me.MainLayout
        Me.NumberBox.TabIndex = 2
        '
        'DocPanel
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Close", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(1091, 82)
        Me.DocPanel.Text = " "
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CommentBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(337, 26)
        Me.LayoutControlItem1.Text = "شرح ردیف"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(62, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.GhestCommentBox
        Me.LayoutControlItem5.Location = New System.Drawing.Point(516, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(569, 26)
        Me.LayoutControlItem5.Text = "شرح قسط"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(64, 17)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.BelongToCMB
        Me.LayoutControlItem2.Location = New System.Drawing.Point(764, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(321, 26)
        Me.LayoutControlItem2.Text = "متعلق به"
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(52, 17)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DateBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(537, 0)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(250, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(200, 21)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(227, 26)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "تاریخ قسط"
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(62, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.NumberBox
        Me.LayoutControlItem4.Location = New System.Drawing.Point(337, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(150, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "شماره"
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(39, 17)
        Me.LayoutControlItem4.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.AmountBox
        Me.LayoutControlItem6.Location = New System.Drawing.Point(230, 26)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(300, 26)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(286, 26)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Text = "مبلغ"
        Me.LayoutControlItem6.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem6.TextToControlDistance = 5
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.StatCMB
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.Text = "تشخیص"
        Me.LayoutControlItem7.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(50, 17)
        Me.LayoutControlItem7.TextToControlDistance = 5
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem8.Location = New System.Drawing.Point(200, 26)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(30, 26)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'GhestInDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "GhestInDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1091, 90)
        CType(Me.GhestCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GhestCommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BelongToCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As Belroro.net.CurrencyChangeBottonCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
End Class
