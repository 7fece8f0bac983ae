<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GhestInOUTDocRowCTRL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GhestInOUTDocRowCTRL))
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GhestCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GhestCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(205, 29)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(82, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 0
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.GhestCmb)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 0, 812, 500)
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(1147, 77)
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
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(358, 29)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 22)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 69
        '
        'AmountBox
        '
        Me.AmountBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox.EditValue = ""
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(388, 29)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.AmountBox.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.AmountBox.Properties.Mask.EditMask = "c"
        Me.AmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.AmountBox.Properties.ReadOnly = True
        Me.AmountBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountBox.Size = New System.Drawing.Size(183, 22)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 2
        Me.AmountBox.TabStop = False
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 29)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.ReadOnly = True
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(141, 22)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 3
        Me.StatCMB.TabStop = False
        '
        'GhestCmb
        '
        Me.GhestCmb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GhestCmb.EnterMoveNextControl = True
        Me.GhestCmb.Location = New System.Drawing.Point(605, 29)
        Me.GhestCmb.Name = "GhestCmb"
        Me.GhestCmb.Properties.Appearance.Options.UseTextOptions = True
        Me.GhestCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GhestCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GhestCmb.Properties.NullText = "قسط مورد نظر را از اینجا انتخاب کنید"
        Me.GhestCmb.Properties.PopupView = Me.GridLookUpEdit1View
        Me.GhestCmb.Size = New System.Drawing.Size(501, 22)
        Me.GhestCmb.StyleController = Me.MainLayout
        Me.GhestCmb.TabIndex = 1
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'DocPanel
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Close", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem4})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(1147, 56)
        Me.DocPanel.Text = " "
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CommentBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(200, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(153, 26)
        Me.LayoutControlItem1.Text = "شرح ردیف"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(62, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GhestCmb
        Me.LayoutControlItem2.Location = New System.Drawing.Point(600, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 26)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(500, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(541, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "قسط"
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(31, 17)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.AmountBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(383, 0)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(300, 26)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(217, 26)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.Text = "مبلغ"
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.StatCMB
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.Text = "تشخیص"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(50, 17)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem4.Location = New System.Drawing.Point(353, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(30, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'GhestInOUTDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "GhestInOUTDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1147, 77)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GhestCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GhestCmb As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As Belroro.net.CurrencyChangeBottonCtrl
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem

End Class
