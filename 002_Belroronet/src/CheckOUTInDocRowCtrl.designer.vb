<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckOUTInDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl

    'XtraUserControl overrides dispose to clean up the component list.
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckOUTInDocRowCTRL))
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CheckCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.چک = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StatLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.جستجوبراساسستونToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جستجوبراساسمحتواToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.چک, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(205, 29)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AutoHeight = False
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(242, 27)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 1
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.CheckCmb)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(873, 61)
        Me.MainLayout.TabIndex = 70
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(518, 29)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 27)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 1
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        Me.AmountBox.EditValue = ""
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(548, 29)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.AmountBox.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.AutoHeight = False
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountBox.Properties.Mask.EditMask = "c"
        Me.AmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.AmountBox.Properties.ReadOnly = True
        Me.AmountBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountBox.Size = New System.Drawing.Size(166, 27)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 0
        Me.AmountBox.TabStop = False
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 29)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.StatCMB.Properties.AutoHeight = False
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.ReadOnly = True
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(141, 27)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 3
        Me.StatCMB.TabStop = False
        '
        'CheckCmb
        '
        Me.CheckCmb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckCmb.EnterMoveNextControl = True
        Me.CheckCmb.Location = New System.Drawing.Point(748, 29)
        Me.CheckCmb.Name = "CheckCmb"
        Me.CheckCmb.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CheckCmb.Properties.AutoHeight = False
        Me.CheckCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CheckCmb.Properties.NullText = "چک مورد نظر را از اینجا انتخاب کنید"
        Me.CheckCmb.Properties.PopupView = Me.GridLookUpEdit1View
        Me.CheckCmb.Size = New System.Drawing.Size(92, 27)
        Me.CheckCmb.StyleController = Me.MainLayout
        Me.CheckCmb.TabIndex = 0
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
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.False
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.چک, Me.CommentLay, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.StatLay})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(873, 61)
        Me.DocPanel.Text = " "
        '
        'چک
        '
        Me.چک.Control = Me.CheckCmb
        Me.چک.Location = New System.Drawing.Point(743, 0)
        Me.چک.Name = "چک"
        Me.چک.Size = New System.Drawing.Size(124, 31)
        Me.چک.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.چک.TextSize = New System.Drawing.Size(23, 17)
        Me.چک.TextToControlDistance = 5
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(200, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(313, 31)
        Me.CommentLay.Text = "شرح ردیف"
        Me.CommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CommentLay.TextSize = New System.Drawing.Size(62, 17)
        Me.CommentLay.TextToControlDistance = 5
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AmountBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(543, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(300, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(200, 31)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "مبلغ"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(513, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(30, 31)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'StatLay
        '
        Me.StatLay.Control = Me.StatCMB
        Me.StatLay.Location = New System.Drawing.Point(0, 0)
        Me.StatLay.MaxSize = New System.Drawing.Size(200, 0)
        Me.StatLay.MinSize = New System.Drawing.Size(200, 26)
        Me.StatLay.Name = "StatLay"
        Me.StatLay.Size = New System.Drawing.Size(200, 31)
        Me.StatLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.StatLay.Text = "تشخیص"
        Me.StatLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.StatLay.TextSize = New System.Drawing.Size(50, 17)
        Me.StatLay.TextToControlDistance = 5
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.جستجوبراساسستونToolStripMenuItem, Me.جستجوبراساسمحتواToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 52)
        '
        'جستجوبراساسستونToolStripMenuItem
        '
        Me.جستجوبراساسستونToolStripMenuItem.Name = "جستجوبراساسستونToolStripMenuItem"
        Me.جستجوبراساسستونToolStripMenuItem.Size = New System.Drawing.Size(220, 24)
        Me.جستجوبراساسستونToolStripMenuItem.Text = "جستجو بر اساس ستون"
        '
        'جستجوبراساسمحتواToolStripMenuItem
        '
        Me.جستجوبراساسمحتواToolStripMenuItem.Name = "جستجوبراساسمحتواToolStripMenuItem"
        Me.جستجوبراساسمحتواToolStripMenuItem.Size = New System.Drawing.Size(220, 24)
        Me.جستجوبراساسمحتواToolStripMenuItem.Text = "جستجو بر اساس محتوا"
        '
        'CheckOUTInDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CheckOUTInDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(873, 61)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.چک, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents جستجوبراساسستونToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents جستجوبراساسمحتواToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckCmb As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents چک As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
