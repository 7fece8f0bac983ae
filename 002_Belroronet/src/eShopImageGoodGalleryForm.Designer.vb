<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class eShopImageGoodGalleryForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eShopImageGoodGalleryForm))
        Dim TableRowDefinition1 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TileViewItemElement1 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.colImage = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colModifyTime = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colId = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colImageAlt = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ModifyDateTxt = New DevExpress.XtraEditors.TextEdit()
        Me.IsActiveChk = New DevExpress.XtraEditors.CheckEdit()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DeleteBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.UpdateBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NewBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageAltTxt = New DevExpress.XtraEditors.TextEdit()
        Me.gcGallery = New DevExpress.XtraGrid.GridControl()
        Me.tvGallery = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.colIsActive = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.ImageBox = New DevExpress.XtraEditors.PictureEdit()
        Me.TitleTxt = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ModifyDateTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsActiveChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageAltTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcGallery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tvGallery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colImage
        '
        Me.colImage.Caption = "تصویر"
        Me.colImage.DisplayFormat.FormatString = "C"
        Me.colImage.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colImage.FieldName = "imageFile"
        Me.colImage.MinWidth = 29
        Me.colImage.Name = "colImage"
        Me.colImage.Visible = True
        Me.colImage.VisibleIndex = 1
        Me.colImage.Width = 107
        '
        'colModifyTime
        '
        Me.colModifyTime.Caption = "آخرین تغییر"
        Me.colModifyTime.FieldName = "modifyTime"
        Me.colModifyTime.MinWidth = 29
        Me.colModifyTime.Name = "colModifyTime"
        Me.colModifyTime.Visible = True
        Me.colModifyTime.VisibleIndex = 3
        Me.colModifyTime.Width = 107
        '
        'colId
        '
        Me.colId.Caption = "کد"
        Me.colId.FieldName = "id"
        Me.colId.MinWidth = 29
        Me.colId.Name = "colId"
        Me.colId.Visible = True
        Me.colId.VisibleIndex = 0
        Me.colId.Width = 107
        '
        'colImageAlt
        '
        Me.colImageAlt.Caption = "توضیحات تصویر"
        Me.colImageAlt.DisplayFormat.FormatString = "P"
        Me.colImageAlt.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colImageAlt.FieldName = "imageAlt"
        Me.colImageAlt.MinWidth = 29
        Me.colImageAlt.Name = "colImageAlt"
        Me.colImageAlt.OptionsColumn.ReadOnly = True
        Me.colImageAlt.Visible = True
        Me.colImageAlt.VisibleIndex = 2
        Me.colImageAlt.Width = 107
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.ModifyDateTxt)
        Me.MainLayout.Controls.Add(Me.IsActiveChk)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.DeleteBtn)
        Me.MainLayout.Controls.Add(Me.UpdateBtn)
        Me.MainLayout.Controls.Add(Me.NewBtn)
        Me.MainLayout.Controls.Add(Me.ImageAltTxt)
        Me.MainLayout.Controls.Add(Me.gcGallery)
        Me.MainLayout.Controls.Add(Me.ImageBox)
        Me.MainLayout.Controls.Add(Me.TitleTxt)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(536, 549)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'ModifyDateTxt
        '
        Me.ModifyDateTxt.Enabled = False
        Me.ModifyDateTxt.Location = New System.Drawing.Point(12, 38)
        Me.ModifyDateTxt.Name = "ModifyDateTxt"
        Me.ModifyDateTxt.Size = New System.Drawing.Size(366, 22)
        Me.ModifyDateTxt.StyleController = Me.MainLayout
        Me.ModifyDateTxt.TabIndex = 17
        '
        'IsActiveChk
        '
        Me.IsActiveChk.EditValue = True
        Me.IsActiveChk.Location = New System.Drawing.Point(308, 90)
        Me.IsActiveChk.Name = "IsActiveChk"
        Me.IsActiveChk.Properties.Caption = "فعال"
        Me.IsActiveChk.Size = New System.Drawing.Size(216, 21)
        Me.IsActiveChk.StyleController = Me.MainLayout
        Me.IsActiveChk.TabIndex = 16
        '
        'CancelBtn
        '
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.Location = New System.Drawing.Point(308, 501)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(216, 36)
        Me.CancelBtn.StyleController = Me.MainLayout
        Me.CancelBtn.TabIndex = 15
        Me.CancelBtn.Text = "انصراف"
        '
        'DeleteBtn
        '
        Me.DeleteBtn.ImageOptions.Image = CType(resources.GetObject("DeleteBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteBtn.Location = New System.Drawing.Point(308, 461)
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.Size = New System.Drawing.Size(216, 36)
        Me.DeleteBtn.StyleController = Me.MainLayout
        Me.DeleteBtn.TabIndex = 14
        Me.DeleteBtn.Text = "حذف"
        '
        'UpdateBtn
        '
        Me.UpdateBtn.ImageOptions.Image = CType(resources.GetObject("UpdateBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.UpdateBtn.Location = New System.Drawing.Point(308, 421)
        Me.UpdateBtn.Name = "UpdateBtn"
        Me.UpdateBtn.Size = New System.Drawing.Size(216, 36)
        Me.UpdateBtn.StyleController = Me.MainLayout
        Me.UpdateBtn.TabIndex = 13
        Me.UpdateBtn.Text = "ویرایش"
        '
        'NewBtn
        '
        Me.NewBtn.ImageOptions.Image = CType(resources.GetObject("NewBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.NewBtn.Location = New System.Drawing.Point(308, 381)
        Me.NewBtn.Name = "NewBtn"
        Me.NewBtn.Size = New System.Drawing.Size(216, 36)
        Me.NewBtn.StyleController = Me.MainLayout
        Me.NewBtn.TabIndex = 12
        Me.NewBtn.Text = "جدید"
        '
        'ImageAltTxt
        '
        Me.ImageAltTxt.Location = New System.Drawing.Point(12, 64)
        Me.ImageAltTxt.Name = "ImageAltTxt"
        Me.ImageAltTxt.Size = New System.Drawing.Size(366, 22)
        Me.ImageAltTxt.StyleController = Me.MainLayout
        Me.ImageAltTxt.TabIndex = 11
        '
        'gcGallery
        '
        Me.gcGallery.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(7, 5, 7, 5)
        Me.gcGallery.Location = New System.Drawing.Point(12, 90)
        Me.gcGallery.MainView = Me.tvGallery
        Me.gcGallery.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gcGallery.Name = "gcGallery"
        Me.gcGallery.Size = New System.Drawing.Size(277, 447)
        Me.gcGallery.TabIndex = 10
        Me.gcGallery.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.tvGallery})
        '
        'tvGallery
        '
        Me.tvGallery.Appearance.EmptySpace.BackColor = System.Drawing.Color.White
        Me.tvGallery.Appearance.EmptySpace.Options.UseBackColor = True
        Me.tvGallery.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colId, Me.colImage, Me.colImageAlt, Me.colModifyTime, Me.colIsActive})
        Me.tvGallery.DetailHeight = 437
        Me.tvGallery.GridControl = Me.gcGallery
        Me.tvGallery.Name = "tvGallery"
        Me.tvGallery.OptionsBehavior.AllowSmoothScrolling = True
        Me.tvGallery.OptionsTiles.ColumnCount = 1
        Me.tvGallery.OptionsTiles.ItemBorderVisibility = DevExpress.XtraEditors.TileItemBorderVisibility.Never
        Me.tvGallery.OptionsTiles.ItemSize = New System.Drawing.Size(150, 150)
        Me.tvGallery.OptionsTiles.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tvGallery.OptionsTiles.RowCount = 10
        Me.tvGallery.TileRows.Add(TableRowDefinition1)
        TileViewItemElement1.Column = Me.colImage
        TileViewItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement1.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileViewItemElement1.Text = "colImage"
        TileViewItemElement1.TextVisible = False
        Me.tvGallery.TileTemplate.Add(TileViewItemElement1)
        '
        'colIsActive
        '
        Me.colIsActive.Caption = "فعال"
        Me.colIsActive.FieldName = "isActive"
        Me.colIsActive.MinWidth = 25
        Me.colIsActive.Name = "colIsActive"
        Me.colIsActive.Visible = True
        Me.colIsActive.VisibleIndex = 4
        Me.colIsActive.Width = 94
        '
        'ImageBox
        '
        Me.ImageBox.Location = New System.Drawing.Point(308, 115)
        Me.ImageBox.Name = "ImageBox"
        Me.ImageBox.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.ImageBox.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.ImageBox.Size = New System.Drawing.Size(216, 216)
        Me.ImageBox.StyleController = Me.MainLayout
        ToolTipTitleItem3.Text = "ابعاد تصویر میبایست بصورت مربع و یک در یک باشد(1:1)"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "حجم تصویر نباید بیش از 800 * 800 پیکسل باشد"
        SuperToolTip2.Items.Add(ToolTipTitleItem3)
        SuperToolTip2.Items.Add(ToolTipItem4)
        Me.ImageBox.SuperTip = SuperToolTip2
        Me.ImageBox.TabIndex = 5
        '
        'TitleTxt
        '
        Me.TitleTxt.Enabled = False
        Me.TitleTxt.Location = New System.Drawing.Point(12, 12)
        Me.TitleTxt.Name = "TitleTxt"
        Me.TitleTxt.Size = New System.Drawing.Size(366, 22)
        Me.TitleTxt.StyleController = Me.MainLayout
        Me.TitleTxt.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.SplitterItem2, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(536, 549)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TitleTxt
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(516, 26)
        Me.LayoutControlItem1.Text = "نام کالا"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ImageAltTxt
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(516, 26)
        Me.LayoutControlItem3.Text = "توضیحات عکس(Image Alt)"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.NewBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(296, 369)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(220, 40)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.UpdateBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(296, 409)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(220, 40)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.DeleteBtn
        Me.LayoutControlItem7.Location = New System.Drawing.Point(296, 449)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(220, 40)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.CancelBtn
        Me.LayoutControlItem8.Location = New System.Drawing.Point(296, 489)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(220, 40)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.IsActiveChk
        Me.LayoutControlItem9.Location = New System.Drawing.Point(296, 78)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(220, 25)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.ModifyDateTxt
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(516, 26)
        Me.LayoutControlItem10.Text = "تاریخ آخرین ویرایش"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(143, 17)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(281, 78)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(15, 451)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ImageBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(296, 103)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(220, 220)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(220, 220)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(220, 220)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.gcGallery
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(281, 451)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(296, 323)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(220, 46)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'eShopImageGoodGalleryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 549)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eShopImageGoodGalleryForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مدیریت تصاویر کالا"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ModifyDateTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsActiveChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageAltTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcGallery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tvGallery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ImageBox As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents TitleTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Private WithEvents gcGallery As DevExpress.XtraGrid.GridControl

    Private WithEvents tvGallery As DevExpress.XtraGrid.Views.Tile.TileView

    Private WithEvents colId As DevExpress.XtraGrid.Columns.TileViewColumn

    Private WithEvents colImage As DevExpress.XtraGrid.Columns.TileViewColumn

    Private WithEvents colImageAlt As DevExpress.XtraGrid.Columns.TileViewColumn

    Private WithEvents colModifyTime As DevExpress.XtraGrid.Columns.TileViewColumn

    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colIsActive As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents ModifyDateTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IsActiveChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents UpdateBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NewBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageAltTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
End Class
