<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurrencyRateEditCtrl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CurrencyRateEditCtrl))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.ThdCurrencyRateBox = New DevExpress.XtraEditors.TextEdit()
        Me.SndCurrencyRateBox = New DevExpress.XtraEditors.TextEdit()
        Me.BaseRate3Box = New DevExpress.XtraEditors.TextEdit()
        Me.BaseRate2Box = New DevExpress.XtraEditors.TextEdit()
        Me.BaseRate1Box = New DevExpress.XtraEditors.TextEdit()
        Me.FirstCurrencyRateBox = New DevExpress.XtraEditors.TextEdit()
        Me.Rate3LBL2 = New System.Windows.Forms.Label()
        Me.Rate2LBL2 = New System.Windows.Forms.Label()
        Me.Rate1LBL2 = New System.Windows.Forms.Label()
        Me.Rate3LBL1 = New System.Windows.Forms.Label()
        Me.Rate2LBL1 = New System.Windows.Forms.Label()
        Me.Rate1LBL1 = New System.Windows.Forms.Label()
        Me.PopupBTN = New DevExpress.XtraEditors.DropDownButton()
        Me.PNL1 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.ThdCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SndCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseRate3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseRate2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseRate1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PNL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ThdCurrencyRateBox
        '
        Me.ThdCurrencyRateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ThdCurrencyRateBox.EnterMoveNextControl = True
        Me.ThdCurrencyRateBox.Location = New System.Drawing.Point(77, 71)
        Me.ThdCurrencyRateBox.Name = "ThdCurrencyRateBox"
        Me.ThdCurrencyRateBox.Properties.AutoHeight = False
        Me.ThdCurrencyRateBox.Properties.Mask.EditMask = "n"
        Me.ThdCurrencyRateBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ThdCurrencyRateBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ThdCurrencyRateBox.Properties.MaxLength = 10
        Me.ThdCurrencyRateBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ThdCurrencyRateBox.Size = New System.Drawing.Size(68, 26)
        Me.ThdCurrencyRateBox.StyleController = Me.LayoutControl1
        Me.ThdCurrencyRateBox.TabIndex = 5
        '
        'SndCurrencyRateBox
        '
        Me.SndCurrencyRateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SndCurrencyRateBox.EnterMoveNextControl = True
        Me.SndCurrencyRateBox.Location = New System.Drawing.Point(77, 42)
        Me.SndCurrencyRateBox.Name = "SndCurrencyRateBox"
        Me.SndCurrencyRateBox.Properties.AutoHeight = False
        Me.SndCurrencyRateBox.Properties.Mask.EditMask = "n"
        Me.SndCurrencyRateBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SndCurrencyRateBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.SndCurrencyRateBox.Properties.MaxLength = 10
        Me.SndCurrencyRateBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SndCurrencyRateBox.Size = New System.Drawing.Size(68, 25)
        Me.SndCurrencyRateBox.StyleController = Me.LayoutControl1
        Me.SndCurrencyRateBox.TabIndex = 3
        '
        'BaseRate3Box
        '
        Me.BaseRate3Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseRate3Box.EditValue = ""
        Me.BaseRate3Box.EnterMoveNextControl = True
        Me.BaseRate3Box.Location = New System.Drawing.Point(207, 71)
        Me.BaseRate3Box.Name = "BaseRate3Box"
        Me.BaseRate3Box.Properties.AutoHeight = False
        Me.BaseRate3Box.Properties.Mask.EditMask = "n0"
        Me.BaseRate3Box.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.BaseRate3Box.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.BaseRate3Box.Properties.MaxLength = 10
        Me.BaseRate3Box.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BaseRate3Box.Size = New System.Drawing.Size(62, 26)
        Me.BaseRate3Box.StyleController = Me.LayoutControl1
        Me.BaseRate3Box.TabIndex = 4
        '
        'BaseRate2Box
        '
        Me.BaseRate2Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseRate2Box.EditValue = ""
        Me.BaseRate2Box.EnterMoveNextControl = True
        Me.BaseRate2Box.Location = New System.Drawing.Point(207, 42)
        Me.BaseRate2Box.Name = "BaseRate2Box"
        Me.BaseRate2Box.Properties.AutoHeight = False
        Me.BaseRate2Box.Properties.Mask.EditMask = "n0"
        Me.BaseRate2Box.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.BaseRate2Box.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.BaseRate2Box.Properties.MaxLength = 10
        Me.BaseRate2Box.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BaseRate2Box.Size = New System.Drawing.Size(62, 25)
        Me.BaseRate2Box.StyleController = Me.LayoutControl1
        Me.BaseRate2Box.TabIndex = 2
        '
        'BaseRate1Box
        '
        Me.BaseRate1Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BaseRate1Box.EditValue = ""
        Me.BaseRate1Box.EnterMoveNextControl = True
        Me.BaseRate1Box.Location = New System.Drawing.Point(207, 12)
        Me.BaseRate1Box.Name = "BaseRate1Box"
        Me.BaseRate1Box.Properties.AutoHeight = False
        Me.BaseRate1Box.Properties.DisplayFormat.FormatString = "c"
        Me.BaseRate1Box.Properties.EditFormat.FormatString = "c"
        Me.BaseRate1Box.Properties.Mask.EditMask = "n0"
        Me.BaseRate1Box.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.BaseRate1Box.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.BaseRate1Box.Properties.MaxLength = 10
        Me.BaseRate1Box.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BaseRate1Box.Size = New System.Drawing.Size(62, 26)
        Me.BaseRate1Box.StyleController = Me.LayoutControl1
        Me.BaseRate1Box.TabIndex = 0
        '
        'FirstCurrencyRateBox
        '
        Me.FirstCurrencyRateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FirstCurrencyRateBox.EnterMoveNextControl = True
        Me.FirstCurrencyRateBox.Location = New System.Drawing.Point(77, 12)
        Me.FirstCurrencyRateBox.Name = "FirstCurrencyRateBox"
        Me.FirstCurrencyRateBox.Properties.AutoHeight = False
        Me.FirstCurrencyRateBox.Properties.Mask.EditMask = "n"
        Me.FirstCurrencyRateBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.FirstCurrencyRateBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.FirstCurrencyRateBox.Properties.MaxLength = 10
        Me.FirstCurrencyRateBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FirstCurrencyRateBox.Size = New System.Drawing.Size(68, 26)
        Me.FirstCurrencyRateBox.StyleController = Me.LayoutControl1
        Me.FirstCurrencyRateBox.TabIndex = 1
        '
        'Rate3LBL2
        '
        Me.Rate3LBL2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Rate3LBL2.Location = New System.Drawing.Point(12, 71)
        Me.Rate3LBL2.Name = "Rate3LBL2"
        Me.Rate3LBL2.Size = New System.Drawing.Size(61, 26)
        Me.Rate3LBL2.TabIndex = 32
        '
        'Rate2LBL2
        '
        Me.Rate2LBL2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Rate2LBL2.Location = New System.Drawing.Point(12, 42)
        Me.Rate2LBL2.Name = "Rate2LBL2"
        Me.Rate2LBL2.Size = New System.Drawing.Size(61, 25)
        Me.Rate2LBL2.TabIndex = 31
        '
        'Rate1LBL2
        '
        Me.Rate1LBL2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Rate1LBL2.Location = New System.Drawing.Point(12, 12)
        Me.Rate1LBL2.Name = "Rate1LBL2"
        Me.Rate1LBL2.Size = New System.Drawing.Size(61, 26)
        Me.Rate1LBL2.TabIndex = 25
        '
        'Rate3LBL1
        '
        Me.Rate3LBL1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rate3LBL1.Location = New System.Drawing.Point(149, 71)
        Me.Rate3LBL1.Name = "Rate3LBL1"
        Me.Rate3LBL1.Size = New System.Drawing.Size(54, 26)
        Me.Rate3LBL1.TabIndex = 27
        Me.Rate3LBL1.Text = "="
        '
        'Rate2LBL1
        '
        Me.Rate2LBL1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rate2LBL1.Location = New System.Drawing.Point(149, 42)
        Me.Rate2LBL1.Name = "Rate2LBL1"
        Me.Rate2LBL1.Size = New System.Drawing.Size(54, 25)
        Me.Rate2LBL1.TabIndex = 29
        Me.Rate2LBL1.Text = "="
        '
        'Rate1LBL1
        '
        Me.Rate1LBL1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rate1LBL1.Location = New System.Drawing.Point(149, 12)
        Me.Rate1LBL1.Name = "Rate1LBL1"
        Me.Rate1LBL1.Size = New System.Drawing.Size(54, 26)
        Me.Rate1LBL1.TabIndex = 26
        Me.Rate1LBL1.Text = "="
        '
        'PopupBTN
        '
        Me.PopupBTN.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Hide
        Me.PopupBTN.ImageOptions.Image = CType(resources.GetObject("PopupBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PopupBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.PopupBTN.Location = New System.Drawing.Point(0, 0)
        Me.PopupBTN.Name = "PopupBTN"
        Me.PopupBTN.Size = New System.Drawing.Size(40, 28)
        ToolTipItem1.Text = "Edit default currency exchange rates"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.PopupBTN.SuperTip = SuperToolTip1
        Me.PopupBTN.TabIndex = 0
        '
        'PNL1
        '
        Me.PNL1.Controls.Add(Me.LayoutControl1)
        Me.PNL1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PNL1.Location = New System.Drawing.Point(0, 31)
        Me.PNL1.Name = "PNL1"
        Me.PNL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PNL1.Size = New System.Drawing.Size(285, 113)
        Me.PNL1.TabIndex = 4
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.Rate3LBL2)
        Me.LayoutControl1.Controls.Add(Me.ThdCurrencyRateBox)
        Me.LayoutControl1.Controls.Add(Me.Rate3LBL1)
        Me.LayoutControl1.Controls.Add(Me.BaseRate3Box)
        Me.LayoutControl1.Controls.Add(Me.Rate2LBL2)
        Me.LayoutControl1.Controls.Add(Me.Rate2LBL1)
        Me.LayoutControl1.Controls.Add(Me.SndCurrencyRateBox)
        Me.LayoutControl1.Controls.Add(Me.BaseRate1Box)
        Me.LayoutControl1.Controls.Add(Me.Rate1LBL2)
        Me.LayoutControl1.Controls.Add(Me.Rate1LBL1)
        Me.LayoutControl1.Controls.Add(Me.BaseRate2Box)
        Me.LayoutControl1.Controls.Add(Me.FirstCurrencyRateBox)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(614, 196, 812, 500)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(281, 109)
        Me.LayoutControl1.TabIndex = 5
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem8, Me.LayoutControlItem12, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(281, 109)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BaseRate1Box
        Me.LayoutControlItem1.Location = New System.Drawing.Point(195, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(66, 30)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.Rate1LBL1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(137, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(58, 30)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.FirstCurrencyRateBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(65, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(72, 30)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.Rate1LBL2
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(65, 30)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.BaseRate2Box
        Me.LayoutControlItem5.Location = New System.Drawing.Point(195, 30)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(66, 29)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.Rate2LBL1
        Me.LayoutControlItem6.Location = New System.Drawing.Point(137, 30)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(58, 29)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.SndCurrencyRateBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(65, 30)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(72, 29)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.Rate2LBL2
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(65, 29)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.BaseRate3Box
        Me.LayoutControlItem9.Location = New System.Drawing.Point(195, 59)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(66, 30)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.Rate3LBL1
        Me.LayoutControlItem10.Location = New System.Drawing.Point(137, 59)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(58, 30)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.ThdCurrencyRateBox
        Me.LayoutControlItem11.Location = New System.Drawing.Point(65, 59)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(72, 30)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.Rate3LBL2
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 59)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(65, 30)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'CurrencyRateEditCtrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PNL1)
        Me.Controls.Add(Me.PopupBTN)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "CurrencyRateEditCtrl"
        Me.Size = New System.Drawing.Size(285, 144)
        CType(Me.ThdCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SndCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseRate3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseRate2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseRate1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstCurrencyRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PNL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ThdCurrencyRateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SndCurrencyRateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BaseRate3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BaseRate2Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BaseRate1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstCurrencyRateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Rate3LBL2 As Label
    Friend WithEvents Rate2LBL2 As Label
    Friend WithEvents Rate1LBL2 As Label
    Friend WithEvents Rate3LBL1 As Label
    Friend WithEvents Rate2LBL1 As Label
    Friend WithEvents Rate1LBL1 As Label
    Friend WithEvents PopupBTN As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PNL1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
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
End Class
