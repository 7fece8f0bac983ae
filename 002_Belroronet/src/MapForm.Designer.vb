<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MapForm))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ViewZoneSettingCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.ViewVisitorControlCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.GetGPSTrackingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteOldGPSTrakingBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GetNewPersonLocationBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.GetAllPersonLocationBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ShowLastVisitorLocationCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.MapRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ShowCustomerCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.ViewZonesPolygonCHK = New DevExpress.XtraBars.BarCheckItem()
        Me.SettingRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.OperationRPG = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.DateBox = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.ZoomLBL = New DevExpress.XtraBars.BarStaticItem()
        Me.LatTXT = New DevExpress.XtraBars.BarStaticItem()
        Me.LongTXT = New DevExpress.XtraBars.BarStaticItem()
        Me.MapLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ZonePolygonLstBox = New DevExpress.XtraEditors.ListBoxControl()
        Me.ZoneCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.VisitorGrid = New DevExpress.XtraGrid.GridControl()
        Me.VisitorView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DateBoxPro = New PelvaVel.DateBoxPro()
        Me.GMC = New GMap.NET.WindowsForms.GMapControl()
        Me.GetVisitorRouteBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.SetZoneBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveZoneBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.SetZoneCancelBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.VisitorGPSControlGroupLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
        Me.ZoneSettingGroupLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SetZoneCancelLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup()
        Me.GetVisitSuccessAndNotBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MapLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MapLayout.SuspendLayout()
        CType(Me.ZonePolygonLstBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoneCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorGPSControlGroupLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoneSettingGroupLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetZoneCancelLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.ViewZoneSettingCHK, Me.ViewVisitorControlCHK, Me.GetGPSTrackingBTN, Me.DeleteOldGPSTrakingBTN, Me.GetNewPersonLocationBTN, Me.GetAllPersonLocationBTN, Me.ShowLastVisitorLocationCHK})
        resources.ApplyResources(Me.RibbonControl, "RibbonControl")
        Me.RibbonControl.MaxItemId = 20
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.MapRP})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemButtonEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemButtonEdit3, Me.DateBox})
        Me.RibbonControl.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl.ShowQatLocationSelector = False
        Me.RibbonControl.ShowToolbarCustomizeItem = False
        Me.RibbonControl.StatusBar = Me.RibbonStatusBar
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.RibbonControl.TransparentEditorsMode = DevExpress.Utils.DefaultBoolean.[False]
        '
        'ViewZoneSettingCHK
        '
        resources.ApplyResources(Me.ViewZoneSettingCHK, "ViewZoneSettingCHK")
        Me.ViewZoneSettingCHK.Id = 13
        Me.ViewZoneSettingCHK.Name = "ViewZoneSettingCHK"
        '
        'ViewVisitorControlCHK
        '
        resources.ApplyResources(Me.ViewVisitorControlCHK, "ViewVisitorControlCHK")
        Me.ViewVisitorControlCHK.Id = 14
        Me.ViewVisitorControlCHK.Name = "ViewVisitorControlCHK"
        '
        'GetGPSTrackingBTN
        '
        resources.ApplyResources(Me.GetGPSTrackingBTN, "GetGPSTrackingBTN")
        Me.GetGPSTrackingBTN.Id = 15
        Me.GetGPSTrackingBTN.ImageOptions.Image = CType(resources.GetObject("GetGPSTrackingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.GetGPSTrackingBTN.ImageOptions.LargeImage = CType(resources.GetObject("GetGPSTrackingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.GetGPSTrackingBTN.Name = "GetGPSTrackingBTN"
        '
        'DeleteOldGPSTrakingBTN
        '
        resources.ApplyResources(Me.DeleteOldGPSTrakingBTN, "DeleteOldGPSTrakingBTN")
        Me.DeleteOldGPSTrakingBTN.Id = 16
        Me.DeleteOldGPSTrakingBTN.ImageOptions.Image = CType(resources.GetObject("DeleteOldGPSTrakingBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteOldGPSTrakingBTN.ImageOptions.LargeImage = CType(resources.GetObject("DeleteOldGPSTrakingBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DeleteOldGPSTrakingBTN.Name = "DeleteOldGPSTrakingBTN"
        '
        'GetNewPersonLocationBTN
        '
        resources.ApplyResources(Me.GetNewPersonLocationBTN, "GetNewPersonLocationBTN")
        Me.GetNewPersonLocationBTN.Id = 17
        Me.GetNewPersonLocationBTN.Name = "GetNewPersonLocationBTN"
        '
        'GetAllPersonLocationBTN
        '
        resources.ApplyResources(Me.GetAllPersonLocationBTN, "GetAllPersonLocationBTN")
        Me.GetAllPersonLocationBTN.Id = 18
        Me.GetAllPersonLocationBTN.Name = "GetAllPersonLocationBTN"
        '
        'ShowLastVisitorLocationCHK
        '
        resources.ApplyResources(Me.ShowLastVisitorLocationCHK, "ShowLastVisitorLocationCHK")
        Me.ShowLastVisitorLocationCHK.Id = 19
        Me.ShowLastVisitorLocationCHK.ImageOptions.Image = CType(resources.GetObject("ShowLastVisitorLocationCHK.ImageOptions.Image"), System.Drawing.Image)
        Me.ShowLastVisitorLocationCHK.ImageOptions.LargeImage = CType(resources.GetObject("ShowLastVisitorLocationCHK.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShowLastVisitorLocationCHK.Name = "ShowLastVisitorLocationCHK"
        '
        'MapRP
        '
        Me.MapRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.SettingRPG, Me.OperationRPG})
        Me.MapRP.Name = "MapRP"
        resources.ApplyResources(Me.MapRP, "MapRP")
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ShowCustomerCHK)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ViewZonesPolygonCHK)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.ShowLastVisitorLocationCHK)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'ShowCustomerCHK
        '
        resources.ApplyResources(Me.ShowCustomerCHK, "ShowCustomerCHK")
        Me.ShowCustomerCHK.Id = 9
        Me.ShowCustomerCHK.ImageOptions.Image = CType(resources.GetObject("ShowCustomerCHK.ImageOptions.Image"), System.Drawing.Image)
        Me.ShowCustomerCHK.ImageOptions.LargeImage = CType(resources.GetObject("ShowCustomerCHK.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ShowCustomerCHK.Name = "ShowCustomerCHK"
        '
        'ViewZonesPolygonCHK
        '
        resources.ApplyResources(Me.ViewZonesPolygonCHK, "ViewZonesPolygonCHK")
        Me.ViewZonesPolygonCHK.Id = 10
        Me.ViewZonesPolygonCHK.ImageOptions.Image = CType(resources.GetObject("ViewZonesPolygonCHK.ImageOptions.Image"), System.Drawing.Image)
        Me.ViewZonesPolygonCHK.ImageOptions.LargeImage = CType(resources.GetObject("ViewZonesPolygonCHK.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ViewZonesPolygonCHK.Name = "ViewZonesPolygonCHK"
        '
        'SettingRPG
        '
        Me.SettingRPG.ItemLinks.Add(Me.ViewZoneSettingCHK)
        Me.SettingRPG.ItemLinks.Add(Me.ViewVisitorControlCHK)
        Me.SettingRPG.Name = "SettingRPG"
        resources.ApplyResources(Me.SettingRPG, "SettingRPG")
        '
        'OperationRPG
        '
        Me.OperationRPG.ItemLinks.Add(Me.GetGPSTrackingBTN)
        Me.OperationRPG.ItemLinks.Add(Me.DeleteOldGPSTrakingBTN)
        Me.OperationRPG.ItemLinks.Add(Me.GetNewPersonLocationBTN)
        Me.OperationRPG.ItemLinks.Add(Me.GetAllPersonLocationBTN)
        Me.OperationRPG.Name = "OperationRPG"
        resources.ApplyResources(Me.OperationRPG, "OperationRPG")
        '
        'RepositoryItemButtonEdit1
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit1, "RepositoryItemButtonEdit1")
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemButtonEdit2
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit2, "RepositoryItemButtonEdit2")
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemTextEdit1
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit1, "RepositoryItemTextEdit1")
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit2, "RepositoryItemTextEdit2")
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemButtonEdit3
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit3, "RepositoryItemButtonEdit3")
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateBox.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateBox.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateBox.CalendarTimeProperties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateBox.Name = "DateBox"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.ZoomLBL)
        Me.RibbonStatusBar.ItemLinks.Add(Me.LatTXT)
        Me.RibbonStatusBar.ItemLinks.Add(Me.LongTXT)
        resources.ApplyResources(Me.RibbonStatusBar, "RibbonStatusBar")
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        '
        'ZoomLBL
        '
        Me.ZoomLBL.Id = 1
        Me.ZoomLBL.Name = "ZoomLBL"
        '
        'LatTXT
        '
        Me.LatTXT.Id = 2
        Me.LatTXT.Name = "LatTXT"
        '
        'LongTXT
        '
        Me.LongTXT.Id = 3
        Me.LongTXT.Name = "LongTXT"
        '
        'MapLayout
        '
        Me.MapLayout.Controls.Add(Me.GetVisitSuccessAndNotBTN)
        Me.MapLayout.Controls.Add(Me.ZonePolygonLstBox)
        Me.MapLayout.Controls.Add(Me.ZoneCMB)
        Me.MapLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.MapLayout.Controls.Add(Me.VisitorGrid)
        Me.MapLayout.Controls.Add(Me.DateBoxPro)
        Me.MapLayout.Controls.Add(Me.GMC)
        Me.MapLayout.Controls.Add(Me.GetVisitorRouteBTN)
        Me.MapLayout.Controls.Add(Me.SetZoneBTN)
        Me.MapLayout.Controls.Add(Me.SaveZoneBTN)
        Me.MapLayout.Controls.Add(Me.SetZoneCancelBTN)
        resources.ApplyResources(Me.MapLayout, "MapLayout")
        Me.MapLayout.Name = "MapLayout"
        Me.MapLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(791, 131, 812, 500)
        Me.MapLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MapLayout.Root = Me.LayoutControlGroup1
        '
        'ZonePolygonLstBox
        '
        resources.ApplyResources(Me.ZonePolygonLstBox, "ZonePolygonLstBox")
        Me.ZonePolygonLstBox.Name = "ZonePolygonLstBox"
        Me.ZonePolygonLstBox.StyleController = Me.MapLayout
        '
        'ZoneCMB
        '
        resources.ApplyResources(Me.ZoneCMB, "ZoneCMB")
        Me.ZoneCMB.EnterMoveNextControl = True
        Me.ZoneCMB.Name = "ZoneCMB"
        Me.ZoneCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.ZoneCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ZoneCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ZoneCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ZoneCMB.Properties.DisplayMember = "Zone"
        Me.ZoneCMB.Properties.NullText = resources.GetString("ZoneCMB.Properties.NullText")
        Me.ZoneCMB.Properties.ShowFooter = False
        Me.ZoneCMB.Properties.ShowHeader = False
        Me.ZoneCMB.Properties.ValueMember = "ID"
        Me.ZoneCMB.StyleController = Me.MapLayout
        '
        'GridLayoutManagerCTRL1
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.VisitorGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.VisitorView
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = True
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = True
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        Me.GridLayoutManagerCTRL1.TabStop = False
        '
        'VisitorGrid
        '
        resources.ApplyResources(Me.VisitorGrid, "VisitorGrid")
        Me.VisitorGrid.MainView = Me.VisitorView
        Me.VisitorGrid.MenuManager = Me.RibbonControl
        Me.VisitorGrid.Name = "VisitorGrid"
        Me.VisitorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VisitorView})
        '
        'VisitorView
        '
        Me.VisitorView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.VisitorView.DetailHeight = 458
        Me.VisitorView.GridControl = Me.VisitorGrid
        Me.VisitorView.Name = "VisitorView"
        '
        'DateBoxPro
        '
        Me.DateBoxPro.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBoxPro.Editable = True
        Me.DateBoxPro.EditValue = "1393/05/06"
        resources.ApplyResources(Me.DateBoxPro, "DateBoxPro")
        Me.DateBoxPro.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.DateBoxPro.Name = "DateBoxPro"
        Me.DateBoxPro.ShamsiDate = "1393/05/06"
        '
        'GMC
        '
        Me.GMC.Bearing = 0!
        Me.GMC.CanDragMap = True
        Me.GMC.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMC.GrayScaleMode = True
        Me.GMC.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMC.LevelsKeepInMemory = 5
        resources.ApplyResources(Me.GMC, "GMC")
        Me.GMC.MarkersEnabled = True
        Me.GMC.MaxZoom = 20
        Me.GMC.MinZoom = 0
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
        Me.GMC.Zoom = 6.0R
        '
        'GetVisitorRouteBTN
        '
        resources.ApplyResources(Me.GetVisitorRouteBTN, "GetVisitorRouteBTN")
        Me.GetVisitorRouteBTN.Name = "GetVisitorRouteBTN"
        Me.GetVisitorRouteBTN.StyleController = Me.MapLayout
        '
        'SetZoneBTN
        '
        resources.ApplyResources(Me.SetZoneBTN, "SetZoneBTN")
        Me.SetZoneBTN.Name = "SetZoneBTN"
        Me.SetZoneBTN.StyleController = Me.MapLayout
        '
        'SaveZoneBTN
        '
        resources.ApplyResources(Me.SaveZoneBTN, "SaveZoneBTN")
        Me.SaveZoneBTN.Name = "SaveZoneBTN"
        Me.SaveZoneBTN.StyleController = Me.MapLayout
        '
        'SetZoneCancelBTN
        '
        resources.ApplyResources(Me.SetZoneCancelBTN, "SetZoneCancelBTN")
        Me.SetZoneCancelBTN.Name = "SetZoneCancelBTN"
        Me.SetZoneCancelBTN.StyleController = Me.MapLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.VisitorGPSControlGroupLay, Me.SplitterItem2, Me.ZoneSettingGroupLay, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1081, 418)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GMC
        Me.LayoutControlItem1.Location = New System.Drawing.Point(499, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(562, 398)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'VisitorGPSControlGroupLay
        '
        Me.VisitorGPSControlGroupLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem5, Me.LayoutControlItem3, Me.DateBoxLay, Me.LayoutControlItem9})
        Me.VisitorGPSControlGroupLay.Location = New System.Drawing.Point(188, 0)
        Me.VisitorGPSControlGroupLay.Name = "VisitorGPSControlGroupLay"
        Me.VisitorGPSControlGroupLay.Size = New System.Drawing.Size(296, 398)
        resources.ApplyResources(Me.VisitorGPSControlGroupLay, "VisitorGPSControlGroupLay")
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.VisitorGrid
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(272, 233)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.GetVisitorRouteBTN
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 319)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(272, 31)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(272, 24)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'DateBoxLay
        '
        Me.DateBoxLay.Control = Me.DateBoxPro
        Me.DateBoxLay.Location = New System.Drawing.Point(0, 257)
        Me.DateBoxLay.Name = "DateBoxLay"
        Me.DateBoxLay.Size = New System.Drawing.Size(272, 31)
        resources.ApplyResources(Me.DateBoxLay, "DateBoxLay")
        Me.DateBoxLay.TextSize = New System.Drawing.Size(37, 17)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(484, 0)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(15, 398)
        '
        'ZoneSettingGroupLay
        '
        Me.ZoneSettingGroupLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.SetZoneCancelLay})
        Me.ZoneSettingGroupLay.Location = New System.Drawing.Point(0, 0)
        Me.ZoneSettingGroupLay.Name = "ZoneSettingGroupLay"
        Me.ZoneSettingGroupLay.Size = New System.Drawing.Size(173, 398)
        resources.ApplyResources(Me.ZoneSettingGroupLay, "ZoneSettingGroupLay")
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.SetZoneBTN
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 257)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(149, 31)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ZoneCMB
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(149, 26)
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(37, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.SaveZoneBTN
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 288)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(149, 31)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.ZonePolygonLstBox
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(149, 231)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'SetZoneCancelLay
        '
        Me.SetZoneCancelLay.Control = Me.SetZoneCancelBTN
        Me.SetZoneCancelLay.Location = New System.Drawing.Point(0, 319)
        Me.SetZoneCancelLay.Name = "SetZoneCancelLay"
        Me.SetZoneCancelLay.Size = New System.Drawing.Size(149, 31)
        Me.SetZoneCancelLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SetZoneCancelLay.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(173, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 398)
        '
        'NavBarGroup1
        '
        resources.ApplyResources(Me.NavBarGroup1, "NavBarGroup1")
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.Name = "NavBarGroup1"
        '
        'GetVisitSuccessAndNotBTN
        '
        resources.ApplyResources(Me.GetVisitSuccessAndNotBTN, "GetVisitSuccessAndNotBTN")
        Me.GetVisitSuccessAndNotBTN.Name = "GetVisitSuccessAndNotBTN"
        Me.GetVisitSuccessAndNotBTN.StyleController = Me.MapLayout
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.GetVisitSuccessAndNotBTN
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 288)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(272, 31)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'MapForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MapLayout)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "MapForm"
        Me.Ribbon = Me.RibbonControl
        Me.StatusBar = Me.RibbonStatusBar
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MapLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MapLayout.ResumeLayout(False)
        CType(Me.ZonePolygonLstBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoneCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorGPSControlGroupLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoneSettingGroupLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetZoneCancelLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents MapRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents MapLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NavBarGroup1 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents GMC As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ZoomLBL As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LatTXT As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LongTXT As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ShowCustomerCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ViewZonesPolygonCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents SettingRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents DateBox As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents DateBoxPro As PelvaVel.DateBoxPro
    Friend WithEvents GetVisitorRouteBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents VisitorGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents GridLayoutManagerCTRL1 As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents VisitorView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SetZoneBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ZonePolygonLstBox As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents ZoneCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents SaveZoneBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ZoneSettingGroupLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SetZoneCancelBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SetZoneCancelLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ViewZoneSettingCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ViewVisitorControlCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents VisitorGPSControlGroupLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GetGPSTrackingBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteOldGPSTrakingBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OperationRPG As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents GetNewPersonLocationBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GetAllPersonLocationBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ShowLastVisitorLocationCHK As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GetVisitSuccessAndNotBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
End Class
