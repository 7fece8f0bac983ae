Partial Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements PelvaVel.IMDIChildWithDefaultRibbonPageWhenMerged

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FactorForm))
        Me.DateExpireEditor.Appearance.Options.UseBackColor = True
        Me.DateExpireEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateExpireEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateExpireEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.DateExpireEditor.Name = "DateExpireEditor"
        Me.DefaultDateexpireTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DefaultDateexpireTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DefaultDateexpireTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DefaultDateexpireTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DefaultDateexpireTextEditor.Name = "DefaultDateexpireTextEditor"
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.MainGridView
        Me.GridLayoutManagerCTRL1.HelpMenuVisible = False
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = True
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        Me.GridLayoutManagerCTRL1.TabStop = False
        Me.LayoutControlItem1.Control = Me.GoodPic
        Me.LayoutControlItem1.Location = New System.Drawing.Point(1101, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(213, 97)
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(106, 17)
        Me.MobileLay.Control = Me.txtMobile
        Me.MobileLay.Location = New System.Drawing.Point(777, 603)
        Me.MobileLay.Name = "MobileLay"
        Me.MobileLay.Size = New System.Drawing.Size(309, 26)
        resources.ApplyResources(Me.MobileLay, "MobileLay")
        Me.MobileLay.TextSize = New System.Drawing.Size(106, 17)
        Me.Field1Lay.Control = Me.txtField1
        Me.Field1Lay.Location = New System.Drawing.Point(777, 603)
        Me.Field1Lay.Name = "Field1Lay"
        Me.Field1Lay.Size = New System.Drawing.Size(309, 52)
        resources.ApplyResources(Me.Field1Lay, "Field1Lay")
        Me.Field1Lay.TextSize = New System.Drawing.Size(106, 17)
        Me.Field3Lay.Control = Me.txtField3
        Me.Field3Lay.Location = New System.Drawing.Point(777, 603)
        Me.Field3Lay.Name = "Field3Lay"
        Me.Field3Lay.Size = New System.Drawing.Size(309, 78)
        resources.ApplyResources(Me.Field3Lay, "Field3Lay")
        Me.Field3Lay.TextSize = New System.Drawing.Size(106, 17)
        Me.ZipCodeLay.Control = Me.txtZipCode
        Me.ZipCodeLay.Location = New System.Drawing.Point(777, 603)
        Me.ZipCodeLay.Name = "ZipCodeLay"
        Me.ZipCodeLay.Size = New System.Drawing.Size(309, 104)
        resources.ApplyResources(Me.ZipCodeLay, "ZipCodeLay")
        Me.ZipCodeLay.TextSize = New System.Drawing.Size(106, 17)
        Me.AddresLay.Control = Me.txtAddress
        Me.AddresLay.Location = New System.Drawing.Point(469, 603)
        Me.AddresLay.Name = "AddresLay"
        Me.AddresLay.Size = New System.Drawing.Size(617, 26)
        resources.ApplyResources(Me.AddresLay, "AddresLay")
        Me.AddresLay.TextSize = New System.Drawing.Size(106, 17)
        Me.Field2Lay.Control = Me.txtField2
        Me.Field2Lay.Location = New System.Drawing.Point(469, 623)
        Me.Field2Lay.Name = "Field2Lay"
        Me.Field2Lay.Size = New System.Drawing.Size(617, 26)
        resources.ApplyResources(Me.Field2Lay, "Field2Lay")
        Me.Field2Lay.TextSize = New System.Drawing.Size(106, 17)
        Me.Field4Lay.Control = Me.txtField4
        Me.Field4Lay.Location = New System.Drawing.Point(469, 623)
        Me.Field4Lay.Name = "Field4Lay"
        Me.Field4Lay.Size = New System.Drawing.Size(617, 26)
        resources.ApplyResources(Me.Field4Lay, "Field4Lay")
        Me.Field4Lay.TextSize = New System.Drawing.Size(106, 17)
        Me.DeliverNameLay.Control = Me.txtDeliverName
        Me.DeliverNameLay.Location = New System.Drawing.Point(469, 623)
        Me.DeliverNameLay.Name = "DeliverNameLay"
        Me.DeliverNameLay.Size = New System.Drawing.Size(617, 26)
        resources.ApplyResources(Me.DeliverNameLay, "DeliverNameLay")
        Me.DeliverNameLay.TextSize = New System.Drawing.Size(106, 17)
        Me.ProjectCmbLay.Control = Me.ProjectCmb
        Me.ProjectCmbLay.Location = New System.Drawing.Point(469, 623)
        Me.ProjectCmbLay.Name = "ProjectCmbLay"
        Me.ProjectCmbLay.Size = New System.Drawing.Size(617, 26)
        resources.ApplyResources(Me.ProjectCmbLay, "ProjectCmbLay")
        Me.ProjectCmbLay.TextSize = New System.Drawing.Size(106, 17)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SplitterItem2, Me.SplitterItem5, Me.SaveBTNLay, Me.MainGridGC, Me.HeaderPanelLay, Me.GoodsInfoLay, Me.SplitterItem1, Me.SplitterItem3, Me.PriceGcLay, Me.OtherGridLay, Me.ExpandedHeaderPanelLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1334, 833)
        Me.LayoutControlGroup1.TextVisible = False
        Me.SplitterItem2.AllowHotTrack = True
        Me.SplitterItem2.Location = New System.Drawing.Point(0, 608)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(1002, 15)
        Me.SplitterItem5.AllowHotTrack = True
        Me.SplitterItem5.Location = New System.Drawing.Point(0, 306)
        Me.SplitterItem5.Name = "SplitterItem5"
        Me.SplitterItem5.Size = New System.Drawing.Size(1002, 15)
        Me.SaveBTNLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.AmaniBtnLay, Me.Bank2BTNLay, Me.Bank1BTNLay, Me.POSBtnLay, Me.AdvanceBtnLay, Me.NaghdiBtnLay, Me.ToPersonBTNLay, Me.SMSCHKLay, Me.PrintActivateChkLay, Me.MovaghatBtnLay})
        Me.SaveBTNLay.Location = New System.Drawing.Point(1017, 0)
        Me.SaveBTNLay.Name = "SaveBTNLay"
        Me.SaveBTNLay.Size = New System.Drawing.Size(297, 375)
        resources.ApplyResources(Me.SaveBTNLay, "SaveBTNLay")
        Me.SaveBTNLay.TextVisible = False
        Me.AmaniBtnLay.Control = Me.AmaniBtn
        Me.AmaniBtnLay.Location = New System.Drawing.Point(0, 281)
        Me.AmaniBtnLay.Name = "AmaniBtnLay"
        Me.AmaniBtnLay.Size = New System.Drawing.Size(273, 41)
        resources.ApplyResources(Me.AmaniBtnLay, "AmaniBtnLay")
        Me.AmaniBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.AmaniBtnLay.TextVisible = False
        Me.Bank2BTNLay.Control = Me.Bank2BTN
        Me.Bank2BTNLay.Location = New System.Drawing.Point(0, 206)
        Me.Bank2BTNLay.MaxSize = New System.Drawing.Size(0, 35)
        Me.Bank2BTNLay.MinSize = New System.Drawing.Size(99, 35)
        Me.Bank2BTNLay.Name = "Bank2BTNLay"
        Me.Bank2BTNLay.Size = New System.Drawing.Size(273, 35)
        Me.Bank2BTNLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.Bank2BTNLay, "Bank2BTNLay")
        Me.Bank2BTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.Bank2BTNLay.TextVisible = False
        Me.Bank1BTNLay.Control = Me.Bank1BTN
        Me.Bank1BTNLay.Location = New System.Drawing.Point(0, 171)
        Me.Bank1BTNLay.Name = "Bank1BTNLay"
        Me.Bank1BTNLay.Size = New System.Drawing.Size(273, 35)
        resources.ApplyResources(Me.Bank1BTNLay, "Bank1BTNLay")
        Me.Bank1BTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.Bank1BTNLay.TextVisible = False
        Me.POSBtnLay.Control = Me.POSBtn
        Me.POSBtnLay.Location = New System.Drawing.Point(0, 128)
        Me.POSBtnLay.Name = "POSBtnLay"
        Me.POSBtnLay.Size = New System.Drawing.Size(273, 43)
        resources.ApplyResources(Me.POSBtnLay, "POSBtnLay")
        Me.POSBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.POSBtnLay.TextVisible = False
        Me.AdvanceBtnLay.Control = Me.AdvanceBtn
        Me.AdvanceBtnLay.Location = New System.Drawing.Point(0, 80)
        Me.AdvanceBtnLay.Name = "AdvanceBtnLay"
        Me.AdvanceBtnLay.Size = New System.Drawing.Size(273, 48)
        resources.ApplyResources(Me.AdvanceBtnLay, "AdvanceBtnLay")
        Me.AdvanceBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.AdvanceBtnLay.TextVisible = False
        Me.NaghdiBtnLay.Control = Me.NaghdiBtn
        Me.NaghdiBtnLay.Location = New System.Drawing.Point(0, 40)
        Me.NaghdiBtnLay.Name = "NaghdiBtnLay"
        Me.NaghdiBtnLay.Size = New System.Drawing.Size(273, 40)
        resources.ApplyResources(Me.NaghdiBtnLay, "NaghdiBtnLay")
        Me.NaghdiBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.NaghdiBtnLay.TextVisible = False
        Me.ToPersonBTNLay.Control = Me.BehesabBtn
        Me.ToPersonBTNLay.Location = New System.Drawing.Point(0, 0)
        Me.ToPersonBTNLay.Name = "ToPersonBTNLay"
        Me.ToPersonBTNLay.Size = New System.Drawing.Size(273, 40)
        resources.ApplyResources(Me.ToPersonBTNLay, "ToPersonBTNLay")
        Me.ToPersonBTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ToPersonBTNLay.TextVisible = False
        Me.SMSCHKLay.Control = Me.SMSCHK
        Me.SMSCHKLay.Location = New System.Drawing.Point(0, 322)
        Me.SMSCHKLay.Name = "SMSCHKLay"
        Me.SMSCHKLay.Size = New System.Drawing.Size(162, 29)
        resources.ApplyResources(Me.SMSCHKLay, "SMSCHKLay")
        Me.SMSCHKLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SMSCHKLay.TextVisible = False
        Me.PrintActivateChkLay.Control = Me.PrintActivateChk
        Me.PrintActivateChkLay.Location = New System.Drawing.Point(162, 322)
        Me.PrintActivateChkLay.MaxSize = New System.Drawing.Size(111, 29)
        Me.PrintActivateChkLay.MinSize = New System.Drawing.Size(111, 29)
        Me.PrintActivateChkLay.Name = "PrintActivateChkLay"
        Me.PrintActivateChkLay.Size = New System.Drawing.Size(111, 29)
        Me.PrintActivateChkLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.PrintActivateChkLay, "PrintActivateChkLay")
        Me.PrintActivateChkLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintActivateChkLay.TextVisible = False
        Me.MovaghatBtnLay.Control = Me.MovaghatBtn
        Me.MovaghatBtnLay.Location = New System.Drawing.Point(0, 241)
        Me.MovaghatBtnLay.Name = "MovaghatBtnLay"
        Me.MovaghatBtnLay.Size = New System.Drawing.Size(273, 40)
        resources.ApplyResources(Me.MovaghatBtnLay, "MovaghatBtnLay")
        Me.MovaghatBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MovaghatBtnLay.TextVisible = False
        Me.MainGridGC.AppearanceGroup.Options.UseTextOptions = True
        Me.MainGridGC.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainGridGC.AppearanceItemCaption.Options.UseTextOptions = True
        Me.MainGridGC.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainGridGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.GridLayoutManagerCTRL1Lay})
        Me.MainGridGC.Location = New System.Drawing.Point(0, 321)
        Me.MainGridGC.Name = "MainGridGC"
        Me.MainGridGC.Size = New System.Drawing.Size(1002, 287)
        resources.ApplyResources(Me.MainGridGC, "MainGridGC")
        Me.MainGridGC.TextLocation = DevExpress.Utils.Locations.Top
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 33)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(953, 231)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        Me.GridLayoutManagerCTRL1Lay.Control = Me.GridLayoutManagerCTRL1
        Me.GridLayoutManagerCTRL1Lay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerCTRL1Lay.MaxSize = New System.Drawing.Size(0, 33)
        Me.GridLayoutManagerCTRL1Lay.MinSize = New System.Drawing.Size(104, 33)
        Me.GridLayoutManagerCTRL1Lay.Name = "GridLayoutManagerCTRL1Lay"
        Me.GridLayoutManagerCTRL1Lay.Size = New System.Drawing.Size(953, 33)
        Me.GridLayoutManagerCTRL1Lay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.GridLayoutManagerCTRL1Lay, "GridLayoutManagerCTRL1Lay")
        Me.GridLayoutManagerCTRL1Lay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerCTRL1Lay.TextVisible = False
        Me.HeaderPanelLay.Control = Me.AddvanceFlowPanel
        Me.HeaderPanelLay.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanelLay.Name = "HeaderPanelLay"
        Me.HeaderPanelLay.Size = New System.Drawing.Size(1002, 139)
        resources.ApplyResources(Me.HeaderPanelLay, "HeaderPanelLay")
        Me.HeaderPanelLay.TextSize = New System.Drawing.Size(0, 0)
        Me.HeaderPanelLay.TextVisible = False
        Me.GoodsInfoLay.Control = Me.GroupControl1
        Me.GoodsInfoLay.Location = New System.Drawing.Point(1017, 390)
        Me.GoodsInfoLay.Name = "GoodsInfoLay"
        Me.GoodsInfoLay.Size = New System.Drawing.Size(297, 423)
        resources.ApplyResources(Me.GoodsInfoLay, "GoodsInfoLay")
        Me.GoodsInfoLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodsInfoLay.TextVisible = False
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(1002, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 813)
        Me.SplitterItem3.AllowHotTrack = True
        Me.SplitterItem3.Location = New System.Drawing.Point(1017, 375)
        Me.SplitterItem3.Name = "SplitterItem3"
        Me.SplitterItem3.Size = New System.Drawing.Size(297, 15)
        Me.PriceGcLay.FlowDirection = System.Windows.Forms.FlowDirection.BottomUp
        Me.PriceGcLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8, Me.LayoutControlItem2, Me.OtherTotalLay, Me.LayoutControlItem4, Me.TotalWeightLay, Me.LayoutControlItem9})
        Me.PriceGcLay.Location = New System.Drawing.Point(0, 623)
        Me.PriceGcLay.Name = "PriceGcLay"
        Me.PriceGcLay.Size = New System.Drawing.Size(518, 190)
        resources.ApplyResources(Me.PriceGcLay, "PriceGcLay")
        Me.PriceGcLay.TextVisible = False
        Me.LayoutControlItem8.Control = Me.MaliatAmountTXT
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(494, 34)
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(85, 17)
        Me.LayoutControlItem2.Control = Me.KalaTotalTXT
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(494, 34)
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(85, 17)
        Me.OtherTotalLay.Control = Me.OtherTotalTXT
        Me.OtherTotalLay.Location = New System.Drawing.Point(0, 68)
        Me.OtherTotalLay.Name = "OtherTotalLay"
        Me.OtherTotalLay.Size = New System.Drawing.Size(494, 34)
        resources.ApplyResources(Me.OtherTotalLay, "OtherTotalLay")
        Me.OtherTotalLay.TextSize = New System.Drawing.Size(85, 17)
        Me.LayoutControlItem4.Control = Me.FactorTotalTXT
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(494, 38)
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(85, 17)
        Me.TotalWeightLay.Control = Me.TotalWeightTXT
        Me.TotalWeightLay.Location = New System.Drawing.Point(0, 140)
        Me.TotalWeightLay.Name = "TotalWeightLay"
        Me.TotalWeightLay.Size = New System.Drawing.Size(246, 26)
        resources.ApplyResources(Me.TotalWeightLay, "TotalWeightLay")
        Me.TotalWeightLay.TextSize = New System.Drawing.Size(85, 17)
        Me.LayoutControlItem9.Control = Me.TotalItemsTXT
        Me.LayoutControlItem9.Location = New System.Drawing.Point(246, 140)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(248, 26)
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(85, 17)
        Me.OtherGridLay.AppearanceGroup.Options.UseTextOptions = True
        Me.OtherGridLay.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OtherGridLay.AppearanceItemCaption.Options.UseTextOptions = True
        Me.OtherGridLay.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OtherGridLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GridLayoutManagerCTRLOtherLay, Me.OtherGridLc})
        Me.OtherGridLay.Location = New System.Drawing.Point(518, 623)
        Me.OtherGridLay.Name = "OtherGridLay"
        Me.OtherGridLay.Size = New System.Drawing.Size(484, 190)
        resources.ApplyResources(Me.OtherGridLay, "OtherGridLay")
        Me.OtherGridLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.GridLayoutManagerCTRLOtherLay.Control = Me.GridLayoutManagerCTRLOther
        Me.GridLayoutManagerCTRLOtherLay.Location = New System.Drawing.Point(0, 0)
        Me.GridLayoutManagerCTRLOtherLay.MaxSize = New System.Drawing.Size(0, 33)
        Me.GridLayoutManagerCTRLOtherLay.MinSize = New System.Drawing.Size(104, 33)
        Me.GridLayoutManagerCTRLOtherLay.Name = "GridLayoutManagerCTRLOtherLay"
        Me.GridLayoutManagerCTRLOtherLay.Size = New System.Drawing.Size(435, 33)
        Me.GridLayoutManagerCTRLOtherLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.GridLayoutManagerCTRLOtherLay, "GridLayoutManagerCTRLOtherLay")
        Me.GridLayoutManagerCTRLOtherLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLayoutManagerCTRLOtherLay.TextVisible = False
        Me.OtherGridLc.Control = Me.OtherGrid
        Me.OtherGridLc.Location = New System.Drawing.Point(0, 33)
        Me.OtherGridLc.Name = "OtherGridLc"
        Me.OtherGridLc.Size = New System.Drawing.Size(435, 134)
        resources.ApplyResources(Me.OtherGridLc, "OtherGridLc")
        Me.OtherGridLc.TextSize = New System.Drawing.Size(0, 0)
        Me.OtherGridLc.TextVisible = False
        Me.ExpandedHeaderPanelLay.Control = Me.ExpandedHeaderPanel
        Me.ExpandedHeaderPanelLay.Location = New System.Drawing.Point(0, 139)
        Me.ExpandedHeaderPanelLay.Name = "ExpandedHeaderPanelLay"
        Me.ExpandedHeaderPanelLay.Size = New System.Drawing.Size(1002, 167)
        resources.ApplyResources(Me.ExpandedHeaderPanelLay, "ExpandedHeaderPanelLay")
        Me.ExpandedHeaderPanelLay.TextSize = New System.Drawing.Size(0, 0)
        Me.ExpandedHeaderPanelLay.TextVisible = False
        Me.امکاناتToolStripMenuItem.Name = "امکاناتToolStripMenuItem"
        resources.ApplyResources(Me.امکاناتToolStripMenuItem, "امکاناتToolStripMenuItem")
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.بازکردناتوماتیکصندوقToolStripMenuItem.Name = "بازکردناتوماتیکصندوقToolStripMenuItem"
        resources.ApplyResources(Me.بازکردناتوماتیکصندوقToolStripMenuItem, "بازکردناتوماتیکصندوقToolStripMenuItem")
        Me.بازکردنصندوقپولToolStripMenuItem.Name = "بازکردنصندوقپولToolStripMenuItem"
        resources.ApplyResources(Me.بازکردنصندوقپولToolStripMenuItem, "بازکردنصندوقپولToolStripMenuItem")
        Me.FormCustomiser1.MainForm = Me
        Me.RibbonPage2.Name = "RibbonPage2"
        resources.ApplyResources(Me.RibbonPage2, "RibbonPage2")
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.MainLayout)
        Me.Controls.Add(Me.calIncrimentalCostBTN)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.InvoiceRibbon)
        Me.KeyPreview = True
        Me.Name = "FactorForm"
        Me.Ribbon = Me.InvoiceRibbon
        Me.StatusBar = Me.RibbonStatusBar1
        Me.ExpandedHeaderPanel.ResumeLayout(False)
        Me.VisitorNamePNL.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VisitorRatePNL.ResumeLayout(False)
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SarresidPNL.ResumeLayout(False)
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        CType(Me.DayPaymentBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WarehousePNL.ResumeLayout(False)
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        CType(Me.DefaultWareHouseCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommentPNL.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PersonCommentPNL.ResumeLayout(False)
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        CType(Me.PersonCommentTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PersonRemainPNL.ResumeLayout(False)
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.RemainWithInvoicePNL.ResumeLayout(False)
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.ChequeRemainPNL.ResumeLayout(False)
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        Me.VisitorName2PNL.ResumeLayout(False)
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl19.ResumeLayout(False)
        CType(Me.Visitor2CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VisitorRate2PNL.ResumeLayout(False)
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl20.ResumeLayout(False)
        CType(Me.Visitor2PerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DistributorPNL.ResumeLayout(False)
        CType(Me.GroupControl21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl21.ResumeLayout(False)
        CType(Me.DistributorCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DriverPNL.ResumeLayout(False)
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        CType(Me.DriverCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SettlementTypePNL.ResumeLayout(False)
        CType(Me.GroupControl23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl23.ResumeLayout(False)
        CType(Me.SettlementTypeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShippCommentPNL.ResumeLayout(False)
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl24.ResumeLayout(False)
        CType(Me.ShippCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CurrencyPNL.ResumeLayout(False)
        CType(Me.GroupControl29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl29.ResumeLayout(False)
        Me.GroupControl29.PerformLayout()
        CType(Me.CurrencyCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainRateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FollowDatePLN.ResumeLayout(False)
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl25.ResumeLayout(False)
        CType(Me.DayFollowBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CommercialPNL.ResumeLayout(False)
        CType(Me.GroupControl26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl26.ResumeLayout(False)
        CType(Me.CommercialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BranchPNL.ResumeLayout(False)
        CType(Me.GroupControl27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl27.ResumeLayout(False)
        CType(Me.BranchCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CRMDiscountCardPNL.ResumeLayout(False)
        CType(Me.GroupControl28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl28.ResumeLayout(False)
        CType(Me.CardSerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UseCreditCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardCreditBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodPic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeliverName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZipCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherPriceTxtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostPercentEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddvanceFlowPanel.ResumeLayout(False)
        Me.NameCmbPNL.ResumeLayout(False)
        Me.NameCmbPNL.PerformLayout()
        CType(Me.PersonGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PersonGroup.ResumeLayout(False)
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PricePNL.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NamePNL.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NumberPNL.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DatePNL.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.InventoryInSerialPNL.ResumeLayout(False)
        CType(Me.InventoryIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InventoryIN.ResumeLayout(False)
        CType(Me.InventoryInfoTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InventorySerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.MaliatAmountTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KalaTotalTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherTotalTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FactorTotalTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalWeightTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalItemsTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRowCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.codecmbeditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WareHouseCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceTXtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightCarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeighCarwithBarTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisPerTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateExpireEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DefaultDateexpireTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MobileLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddresLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeliverNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectCmbLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmaniBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bank2BTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bank1BTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.POSBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvanceBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NaghdiBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToPersonBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMSCHKLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintActivateChkLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MovaghatBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerCTRL1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPanelLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceGcLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherTotalLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayoutManagerCTRLOtherLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherGridLc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExpandedHeaderPanelLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
