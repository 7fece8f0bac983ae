<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ContactLocationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContactLocationForm))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LongitudeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LatitudeBox = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LatitudeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LongitudeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GMC = New GMap.NET.WindowsForms.GMapControl()
        Me.SetMarkerBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LongitudeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LatitudeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LatitudeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LongitudeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LayoutControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 446)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(952, 139)
        Me.PanelControl1.TabIndex = 0
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.SetMarkerBTN)
        Me.LayoutControl1.Controls.Add(Me.CancelBTN)
        Me.LayoutControl1.Controls.Add(Me.SaveBTN)
        Me.LayoutControl1.Controls.Add(Me.LongitudeBox)
        Me.LayoutControl1.Controls.Add(Me.LatitudeBox)
        Me.LayoutControl1.Controls.Add(Me.TextEdit1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(948, 135)
        Me.LayoutControl1.TabIndex = 4
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'CancelBTN
        '
        Me.CancelBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBTN.ImageOptions.Image = Global.Belroro.net.My.Resources.Resources._exit
        Me.CancelBTN.Location = New System.Drawing.Point(12, 82)
        Me.CancelBTN.Name = "CancelBTN"
        Me.CancelBTN.Size = New System.Drawing.Size(144, 41)
        Me.CancelBTN.StyleController = Me.LayoutControl1
        Me.CancelBTN.TabIndex = 5
        Me.CancelBTN.Text = "انصراف"
        '
        'SaveBTN
        '
        Me.SaveBTN.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveBTN.ImageOptions.Image = Global.Belroro.net.My.Resources.Resources.save_share
        Me.SaveBTN.Location = New System.Drawing.Point(12, 38)
        Me.SaveBTN.Name = "SaveBTN"
        Me.SaveBTN.Size = New System.Drawing.Size(144, 40)
        Me.SaveBTN.StyleController = Me.LayoutControl1
        Me.SaveBTN.TabIndex = 4
        Me.SaveBTN.Text = "ذخیره"
        '
        'LongitudeBox
        '
        Me.LongitudeBox.Location = New System.Drawing.Point(523, 74)
        Me.LongitudeBox.Name = "LongitudeBox"
        Me.LongitudeBox.Properties.AutoHeight = False
        Me.LongitudeBox.Size = New System.Drawing.Size(163, 37)
        Me.LongitudeBox.StyleController = Me.LayoutControl1
        Me.LongitudeBox.TabIndex = 3
        '
        'LatitudeBox
        '
        Me.LatitudeBox.Location = New System.Drawing.Point(771, 74)
        Me.LatitudeBox.Name = "LatitudeBox"
        Me.LatitudeBox.Properties.AutoHeight = False
        Me.LatitudeBox.Size = New System.Drawing.Size(153, 37)
        Me.LatitudeBox.StyleController = Me.LayoutControl1
        Me.LatitudeBox.TabIndex = 2
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "جهت جابجایی نقشه راست کلیک موس را نگه داشته و تغییر مکان دهید و  و جهت انتخاب نقط" &
    "ه مورد نظر بر روی آن دابل کلیک نمایید"
        Me.TextEdit1.Enabled = False
        Me.TextEdit1.Location = New System.Drawing.Point(12, 12)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.AllowFocused = False
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(924, 22)
        Me.TextEdit1.StyleController = Me.LayoutControl1
        Me.TextEdit1.TabIndex = 6
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.LayoutControlGroup2, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(948, 135)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LatitudeLay
        '
        Me.LatitudeLay.Control = Me.LatitudeBox
        Me.LatitudeLay.Location = New System.Drawing.Point(354, 0)
        Me.LatitudeLay.MaxSize = New System.Drawing.Size(0, 41)
        Me.LatitudeLay.MinSize = New System.Drawing.Size(147, 41)
        Me.LatitudeLay.Name = "LatitudeLay"
        Me.LatitudeLay.Size = New System.Drawing.Size(238, 41)
        Me.LatitudeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LatitudeLay.Text = "عرض جغرافیایی"
        Me.LatitudeLay.TextSize = New System.Drawing.Size(78, 17)
        '
        'LongitudeLay
        '
        Me.LongitudeLay.Control = Me.LongitudeBox
        Me.LongitudeLay.Location = New System.Drawing.Point(106, 0)
        Me.LongitudeLay.MaxSize = New System.Drawing.Size(0, 41)
        Me.LongitudeLay.MinSize = New System.Drawing.Size(147, 41)
        Me.LongitudeLay.Name = "LongitudeLay"
        Me.LongitudeLay.Size = New System.Drawing.Size(248, 41)
        Me.LongitudeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LongitudeLay.Text = "طول جغرافیایی"
        Me.LongitudeLay.TextSize = New System.Drawing.Size(78, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SaveBTN
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 100)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(73, 40)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(148, 44)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CancelBTN
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 70)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 100)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(85, 40)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(148, 45)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(148, 26)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(164, 89)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TextEdit1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(928, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'GMC
        '
        Me.GMC.Bearing = 0!
        Me.GMC.CanDragMap = True
        Me.GMC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GMC.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMC.GrayScaleMode = False
        Me.GMC.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMC.LevelsKeepInMemory = 5
        Me.GMC.Location = New System.Drawing.Point(0, 0)
        Me.GMC.MarkersEnabled = True
        Me.GMC.MaxZoom = 20
        Me.GMC.MinZoom = 2
        Me.GMC.MouseWheelZoomEnabled = True
        Me.GMC.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        Me.GMC.Name = "GMC"
        Me.GMC.NegativeMode = False
        Me.GMC.PolygonsEnabled = True
        Me.GMC.RetryLoadTile = 0
        Me.GMC.RoutesEnabled = True
        Me.GMC.ScaleMode = GMap.NET.WindowsForms.ScaleModes.[Integer]
        Me.GMC.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GMC.ShowTileGridLines = False
        Me.GMC.Size = New System.Drawing.Size(952, 446)
        Me.GMC.TabIndex = 1
        Me.GMC.Zoom = 5.0R
        '
        'SetMarkerBTN
        '
        Me.SetMarkerBTN.ImageOptions.Image = CType(resources.GetObject("SetMarkerBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SetMarkerBTN.Location = New System.Drawing.Point(336, 74)
        Me.SetMarkerBTN.Name = "SetMarkerBTN"
        Me.SetMarkerBTN.Size = New System.Drawing.Size(102, 37)
        Me.SetMarkerBTN.StyleController = Me.LayoutControl1
        Me.SetMarkerBTN.TabIndex = 7
        Me.SetMarkerBTN.Text = "نشانه گذاری "
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SetMarkerBTN
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 41)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(106, 41)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(106, 41)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LatitudeLay, Me.LongitudeLay, Me.LayoutControlItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(312, 26)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(616, 89)
        Me.LayoutControlGroup2.Text = "نشانه گذاری بر اساس طول و عرض جغرافیایی بصورت دستی"
        '
        'ContactLocationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 585)
        Me.Controls.Add(Me.GMC)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "ContactLocationForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت موقعیت جغرافیایی"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LongitudeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LatitudeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LatitudeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LongitudeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CancelBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LongitudeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LatitudeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LatitudeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LongitudeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GMC As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SetMarkerBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
