Partial Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GetInvoiceBTN As DevExpress.XtraEditors.SimpleButton
        Dim GetPersonBTN As DevExpress.XtraEditors.SimpleButton
        Dim UpdateGPSBtn As DevExpress.XtraEditors.SimpleButton
        Dim GetPersonLocation As DevExpress.XtraEditors.SimpleButton
        Dim GetAllPersonLocation As DevExpress.XtraEditors.SimpleButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VisitorAppSetting))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.GetInvoiceShopBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GetShopUsetBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.GetPersonAndInvoiceBehesabBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.GetPersonAndInvoiceTempBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.GetInvoiceToAccountBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.AutoUpdateLocationCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoUpdateGPSTrackingCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoDownloadInvoiceAndPersonCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.InvoiceDownLoadTimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.UpdateGPSTimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.UpdateLocationTimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem50 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem51 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup11 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem52 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem53 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.SendTab = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.GoodsCategoryCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoPersonUpdateCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoStockUpdateCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.UpdateServerBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.VisitScaduleCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSaleHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCodeMNGUP = New DevExpress.XtraEditors.CheckEdit()
        Me.InvoiceListCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPolicys = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPersonGroup2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkGroupPolicys = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPersonGroup1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUsers = New DevExpress.XtraEditors.CheckEdit()
        Me.chkPerson = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStock = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStockGroup2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkStockGroup1 = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoStockUpdateTimer = New DevExpress.XtraEditors.TextEdit()
        Me.AutoPersonUpdateTimer = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem54 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ReciveTab = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SendNotificationBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.MsgNotification = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TitleNotificationTXT = New DevExpress.XtraEditors.TextEdit()
        Me.DeleteUserBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.EditUserBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.NewUserBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColStartWorkingTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEndWorkingTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColGPSTrackingMinutes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColGPSTrackingMeters = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColAndroidToken = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.SendShopNotificationBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ShopMsgNotification = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ShopTitleNotificationBox = New DevExpress.XtraEditors.TextEdit()
        Me.ShopUserGrid = New DevExpress.XtraGrid.GridControl()
        Me.ShopUserView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl3 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnSetForSendAllPerson = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSetForSendAllGoods = New DevExpress.XtraEditors.SimpleButton()
        Me.LongitudeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LatitudeBox = New DevExpress.XtraEditors.TextEdit()
        Me.GMC = New GMap.NET.WindowsForms.GMapControl()
        Me.WarehouseChkLst = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.AccountsCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SaveSettingBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.PersonAndSaveUserOPT = New System.Windows.Forms.RadioButton()
        Me.PersonAndUserGuestOPT = New System.Windows.Forms.RadioButton()
        Me.OnlyPersonListOPT = New System.Windows.Forms.RadioButton()
        Me.WorkinTimeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.ShopCommentTXT = New DevExpress.XtraEditors.TextEdit()
        Me.AddressShopTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyTXT = New DevExpress.XtraEditors.TextEdit()
        Me.VisitorLimitTXT = New DevExpress.XtraEditors.TextEdit()
        Me.ValidDateTXT = New DevExpress.XtraEditors.TextEdit()
        Me.MobileTXT = New DevExpress.XtraEditors.TextEdit()
        Me.LogoImageBox = New DevExpress.XtraEditors.PictureEdit()
        Me.ShopNameTXT = New DevExpress.XtraEditors.TextEdit()
        Me.ManagerTXT = New DevExpress.XtraEditors.TextEdit()
        Me.VisitCatBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem48 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem49 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem55 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem56 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AndroidFormNotification = New DevExpress.XtraBars.ToastNotifications.ToastNotificationsManager(Me.components)
        GetInvoiceBTN = New DevExpress.XtraEditors.SimpleButton()
        GetPersonBTN = New DevExpress.XtraEditors.SimpleButton()
        UpdateGPSBtn = New DevExpress.XtraEditors.SimpleButton()
        GetPersonLocation = New DevExpress.XtraEditors.SimpleButton()
        GetAllPersonLocation = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.AutoUpdateLocationCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoUpdateGPSTrackingCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoDownloadInvoiceAndPersonCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceDownLoadTimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateGPSTimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpdateLocationTimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.SendTab.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.GoodsCategoryCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoPersonUpdateCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoStockUpdateCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitScaduleCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaleHistory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCodeMNGUP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceListCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPolicys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPersonGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroupPolicys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPersonGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStockGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStockGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoStockUpdateTimer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoPersonUpdateTimer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReciveTab.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.MsgNotification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleNotificationTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ShopMsgNotification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopTitleNotificationBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopUserGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopUserView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3.SuspendLayout()
        CType(Me.LongitudeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LatitudeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarehouseChkLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.WorkinTimeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopCommentTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressShopTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrencyTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorLimitTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValidDateTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MobileTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoImageBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopNameTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManagerTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AndroidFormNotification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GetInvoiceBTN
        '
        resources.ApplyResources(GetInvoiceBTN, "GetInvoiceBTN")
        GetInvoiceBTN.Name = "GetInvoiceBTN"
        GetInvoiceBTN.StyleController = Me.LayoutControl1
        AddHandler GetInvoiceBTN.Click, AddressOf Me.GetInvoiceBTN_Click
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GetInvoiceShopBtn)
        Me.LayoutControl1.Controls.Add(Me.GetShopUsetBTN)
        Me.LayoutControl1.Controls.Add(Me.GetPersonAndInvoiceBehesabBTN)
        Me.LayoutControl1.Controls.Add(Me.GetPersonAndInvoiceTempBTN)
        Me.LayoutControl1.Controls.Add(Me.GetInvoiceToAccountBTN)
        Me.LayoutControl1.Controls.Add(Me.AutoUpdateLocationCHK)
        Me.LayoutControl1.Controls.Add(Me.AutoUpdateGPSTrackingCHK)
        Me.LayoutControl1.Controls.Add(Me.AutoDownloadInvoiceAndPersonCHK)
        Me.LayoutControl1.Controls.Add(GetInvoiceBTN)
        Me.LayoutControl1.Controls.Add(GetPersonBTN)
        Me.LayoutControl1.Controls.Add(UpdateGPSBtn)
        Me.LayoutControl1.Controls.Add(GetPersonLocation)
        Me.LayoutControl1.Controls.Add(GetAllPersonLocation)
        Me.LayoutControl1.Controls.Add(Me.InvoiceDownLoadTimeBox)
        Me.LayoutControl1.Controls.Add(Me.UpdateGPSTimeBox)
        Me.LayoutControl1.Controls.Add(Me.UpdateLocationTimeBox)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 190, 812, 500)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'GetInvoiceShopBtn
        '
        resources.ApplyResources(Me.GetInvoiceShopBtn, "GetInvoiceShopBtn")
        Me.GetInvoiceShopBtn.Name = "GetInvoiceShopBtn"
        Me.GetInvoiceShopBtn.StyleController = Me.LayoutControl1
        '
        'GetShopUsetBTN
        '
        resources.ApplyResources(Me.GetShopUsetBTN, "GetShopUsetBTN")
        Me.GetShopUsetBTN.Name = "GetShopUsetBTN"
        Me.GetShopUsetBTN.StyleController = Me.LayoutControl1
        '
        'GetPersonAndInvoiceBehesabBTN
        '
        resources.ApplyResources(Me.GetPersonAndInvoiceBehesabBTN, "GetPersonAndInvoiceBehesabBTN")
        Me.GetPersonAndInvoiceBehesabBTN.Name = "GetPersonAndInvoiceBehesabBTN"
        Me.GetPersonAndInvoiceBehesabBTN.StyleController = Me.LayoutControl1
        '
        'GetPersonAndInvoiceTempBTN
        '
        resources.ApplyResources(Me.GetPersonAndInvoiceTempBTN, "GetPersonAndInvoiceTempBTN")
        Me.GetPersonAndInvoiceTempBTN.Name = "GetPersonAndInvoiceTempBTN"
        Me.GetPersonAndInvoiceTempBTN.StyleController = Me.LayoutControl1
        '
        'GetInvoiceToAccountBTN
        '
        resources.ApplyResources(Me.GetInvoiceToAccountBTN, "GetInvoiceToAccountBTN")
        Me.GetInvoiceToAccountBTN.Name = "GetInvoiceToAccountBTN"
        Me.GetInvoiceToAccountBTN.StyleController = Me.LayoutControl1
        '
        'AutoUpdateLocationCHK
        '
        resources.ApplyResources(Me.AutoUpdateLocationCHK, "AutoUpdateLocationCHK")
        Me.AutoUpdateLocationCHK.Name = "AutoUpdateLocationCHK"
        Me.AutoUpdateLocationCHK.Properties.Caption = resources.GetString("AutoUpdateLocationCHK.Properties.Caption")
        Me.AutoUpdateLocationCHK.StyleController = Me.LayoutControl1
        '
        'AutoUpdateGPSTrackingCHK
        '
        resources.ApplyResources(Me.AutoUpdateGPSTrackingCHK, "AutoUpdateGPSTrackingCHK")
        Me.AutoUpdateGPSTrackingCHK.Name = "AutoUpdateGPSTrackingCHK"
        Me.AutoUpdateGPSTrackingCHK.Properties.Caption = resources.GetString("AutoUpdateGPSTrackingCHK.Properties.Caption")
        Me.AutoUpdateGPSTrackingCHK.StyleController = Me.LayoutControl1
        '
        'AutoDownloadInvoiceAndPersonCHK
        '
        resources.ApplyResources(Me.AutoDownloadInvoiceAndPersonCHK, "AutoDownloadInvoiceAndPersonCHK")
        Me.AutoDownloadInvoiceAndPersonCHK.Name = "AutoDownloadInvoiceAndPersonCHK"
        Me.AutoDownloadInvoiceAndPersonCHK.Properties.Caption = resources.GetString("AutoDownloadInvoiceAndPersonCHK.Properties.Caption")
        Me.AutoDownloadInvoiceAndPersonCHK.StyleController = Me.LayoutControl1
        '
        'GetPersonBTN
        '
        resources.ApplyResources(GetPersonBTN, "GetPersonBTN")
        GetPersonBTN.Name = "GetPersonBTN"
        GetPersonBTN.StyleController = Me.LayoutControl1
        AddHandler GetPersonBTN.Click, AddressOf Me.GetPersonBTN_Click
        '
        'UpdateGPSBtn
        '
        resources.ApplyResources(UpdateGPSBtn, "UpdateGPSBtn")
        UpdateGPSBtn.Name = "UpdateGPSBtn"
        UpdateGPSBtn.StyleController = Me.LayoutControl1
        AddHandler UpdateGPSBtn.Click, AddressOf Me.UpdateGPSBtn_Click
        '
        'GetPersonLocation
        '
        resources.ApplyResources(GetPersonLocation, "GetPersonLocation")
        GetPersonLocation.Name = "GetPersonLocation"
        GetPersonLocation.StyleController = Me.LayoutControl1
        AddHandler GetPersonLocation.Click, AddressOf Me.GetPersonLocation_Click
        '
        'GetAllPersonLocation
        '
        resources.ApplyResources(GetAllPersonLocation, "GetAllPersonLocation")
        GetAllPersonLocation.Name = "GetAllPersonLocation"
        GetAllPersonLocation.StyleController = Me.LayoutControl1
        AddHandler GetAllPersonLocation.Click, AddressOf Me.GetAllPersonLocation_Click
        '
        'InvoiceDownLoadTimeBox
        '
        resources.ApplyResources(Me.InvoiceDownLoadTimeBox, "InvoiceDownLoadTimeBox")
        Me.InvoiceDownLoadTimeBox.Name = "InvoiceDownLoadTimeBox"
        Me.InvoiceDownLoadTimeBox.Properties.Mask.EditMask = resources.GetString("InvoiceDownLoadTimeBox.Properties.Mask.EditMask")
        Me.InvoiceDownLoadTimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("InvoiceDownLoadTimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.InvoiceDownLoadTimeBox.Properties.Mask.MaskType = CType(resources.GetObject("InvoiceDownLoadTimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.InvoiceDownLoadTimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("InvoiceDownLoadTimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.InvoiceDownLoadTimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("InvoiceDownLoadTimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.InvoiceDownLoadTimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("InvoiceDownLoadTimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.InvoiceDownLoadTimeBox.Properties.NullText = resources.GetString("InvoiceDownLoadTimeBox.Properties.NullText")
        Me.InvoiceDownLoadTimeBox.StyleController = Me.LayoutControl1
        '
        'UpdateGPSTimeBox
        '
        resources.ApplyResources(Me.UpdateGPSTimeBox, "UpdateGPSTimeBox")
        Me.UpdateGPSTimeBox.Name = "UpdateGPSTimeBox"
        Me.UpdateGPSTimeBox.Properties.Mask.EditMask = resources.GetString("UpdateGPSTimeBox.Properties.Mask.EditMask")
        Me.UpdateGPSTimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("UpdateGPSTimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.UpdateGPSTimeBox.Properties.Mask.MaskType = CType(resources.GetObject("UpdateGPSTimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UpdateGPSTimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("UpdateGPSTimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.UpdateGPSTimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("UpdateGPSTimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.UpdateGPSTimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UpdateGPSTimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UpdateGPSTimeBox.Properties.NullText = resources.GetString("UpdateGPSTimeBox.Properties.NullText")
        Me.UpdateGPSTimeBox.StyleController = Me.LayoutControl1
        '
        'UpdateLocationTimeBox
        '
        resources.ApplyResources(Me.UpdateLocationTimeBox, "UpdateLocationTimeBox")
        Me.UpdateLocationTimeBox.Name = "UpdateLocationTimeBox"
        Me.UpdateLocationTimeBox.Properties.Mask.EditMask = resources.GetString("UpdateLocationTimeBox.Properties.Mask.EditMask")
        Me.UpdateLocationTimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("UpdateLocationTimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.UpdateLocationTimeBox.Properties.Mask.MaskType = CType(resources.GetObject("UpdateLocationTimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UpdateLocationTimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("UpdateLocationTimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.UpdateLocationTimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("UpdateLocationTimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.UpdateLocationTimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UpdateLocationTimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UpdateLocationTimeBox.Properties.NullText = resources.GetString("UpdateLocationTimeBox.Properties.NullText")
        Me.UpdateLocationTimeBox.StyleController = Me.LayoutControl1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup10, Me.LayoutControlGroup11})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1211, 554)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem6})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(815, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(374, 99)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.InvoiceDownLoadTimeBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(348, 26)
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.AutoDownloadInvoiceAndPersonCHK
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(348, 25)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(815, 99)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(374, 162)
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 51)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(348, 63)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.AutoUpdateGPSTrackingCHK
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(348, 25)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.UpdateGPSTimeBox
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(348, 26)
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.EmptySpaceItem2, Me.LayoutControlItem11})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(815, 261)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(374, 273)
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.AutoUpdateLocationCHK
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(348, 25)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 51)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(348, 174)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.UpdateLocationTimeBox
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(348, 26)
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem50, Me.LayoutControlItem4, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem51, Me.LayoutControlItem31})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(815, 224)
        resources.ApplyResources(Me.LayoutControlGroup10, "LayoutControlGroup10")
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = GetInvoiceBTN
        Me.LayoutControlItem5.Location = New System.Drawing.Point(403, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(386, 44)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem50
        '
        Me.LayoutControlItem50.Control = Me.GetPersonAndInvoiceTempBTN
        Me.LayoutControlItem50.Location = New System.Drawing.Point(403, 44)
        Me.LayoutControlItem50.Name = "LayoutControlItem50"
        Me.LayoutControlItem50.Size = New System.Drawing.Size(386, 44)
        Me.LayoutControlItem50.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem50.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = GetPersonBTN
        Me.LayoutControlItem4.Location = New System.Drawing.Point(403, 88)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(386, 44)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = GetPersonLocation
        Me.LayoutControlItem2.Location = New System.Drawing.Point(403, 132)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(386, 44)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = GetAllPersonLocation
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 132)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(403, 44)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = UpdateGPSBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(403, 44)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem51
        '
        Me.LayoutControlItem51.Control = Me.GetPersonAndInvoiceBehesabBTN
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 44)
        Me.LayoutControlItem51.Name = "LayoutControlItem51"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(403, 44)
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem51.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.GetInvoiceToAccountBTN
        Me.LayoutControlItem31.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(403, 44)
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlGroup11
        '
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem52, Me.LayoutControlItem53})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(0, 224)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(815, 310)
        resources.ApplyResources(Me.LayoutControlGroup11, "LayoutControlGroup11")
        '
        'LayoutControlItem52
        '
        Me.LayoutControlItem52.Control = Me.GetShopUsetBTN
        Me.LayoutControlItem52.Location = New System.Drawing.Point(401, 0)
        Me.LayoutControlItem52.Name = "LayoutControlItem52"
        Me.LayoutControlItem52.Size = New System.Drawing.Size(388, 262)
        Me.LayoutControlItem52.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem52.TextVisible = False
        '
        'LayoutControlItem53
        '
        Me.LayoutControlItem53.Control = Me.GetInvoiceShopBtn
        Me.LayoutControlItem53.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem53.Name = "LayoutControlItem53"
        Me.LayoutControlItem53.Size = New System.Drawing.Size(401, 262)
        resources.ApplyResources(Me.LayoutControlItem53, "LayoutControlItem53")
        Me.LayoutControlItem53.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem53.TextVisible = False
        '
        'XtraTabControl1
        '
        resources.ApplyResources(Me.XtraTabControl1, "XtraTabControl1")
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.SendTab
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.SendTab, Me.ReciveTab, Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'SendTab
        '
        Me.SendTab.Controls.Add(Me.LayoutControl2)
        resources.ApplyResources(Me.SendTab, "SendTab")
        Me.SendTab.Name = "SendTab"
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.GoodsCategoryCHK)
        Me.LayoutControl2.Controls.Add(Me.AutoPersonUpdateCHK)
        Me.LayoutControl2.Controls.Add(Me.AutoStockUpdateCHK)
        Me.LayoutControl2.Controls.Add(Me.UpdateServerBTN)
        Me.LayoutControl2.Controls.Add(Me.ProgressBarControl1)
        Me.LayoutControl2.Controls.Add(Me.VisitScaduleCHK)
        Me.LayoutControl2.Controls.Add(Me.chkSaleHistory)
        Me.LayoutControl2.Controls.Add(Me.chkCodeMNGUP)
        Me.LayoutControl2.Controls.Add(Me.InvoiceListCHK)
        Me.LayoutControl2.Controls.Add(Me.chkPolicys)
        Me.LayoutControl2.Controls.Add(Me.chkPersonGroup2)
        Me.LayoutControl2.Controls.Add(Me.chkGroupPolicys)
        Me.LayoutControl2.Controls.Add(Me.chkPersonGroup1)
        Me.LayoutControl2.Controls.Add(Me.chkUsers)
        Me.LayoutControl2.Controls.Add(Me.chkPerson)
        Me.LayoutControl2.Controls.Add(Me.chkStock)
        Me.LayoutControl2.Controls.Add(Me.chkStockGroup2)
        Me.LayoutControl2.Controls.Add(Me.chkStockGroup1)
        Me.LayoutControl2.Controls.Add(Me.AutoStockUpdateTimer)
        Me.LayoutControl2.Controls.Add(Me.AutoPersonUpdateTimer)
        resources.ApplyResources(Me.LayoutControl2, "LayoutControl2")
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl2.Root = Me.LayoutControlGroup5
        '
        'GoodsCategoryCHK
        '
        resources.ApplyResources(Me.GoodsCategoryCHK, "GoodsCategoryCHK")
        Me.GoodsCategoryCHK.Name = "GoodsCategoryCHK"
        Me.GoodsCategoryCHK.Properties.Caption = resources.GetString("GoodsCategoryCHK.Properties.Caption")
        Me.GoodsCategoryCHK.StyleController = Me.LayoutControl2
        '
        'AutoPersonUpdateCHK
        '
        resources.ApplyResources(Me.AutoPersonUpdateCHK, "AutoPersonUpdateCHK")
        Me.AutoPersonUpdateCHK.Name = "AutoPersonUpdateCHK"
        Me.AutoPersonUpdateCHK.Properties.Caption = resources.GetString("AutoPersonUpdateCHK.Properties.Caption")
        Me.AutoPersonUpdateCHK.StyleController = Me.LayoutControl2
        '
        'AutoStockUpdateCHK
        '
        resources.ApplyResources(Me.AutoStockUpdateCHK, "AutoStockUpdateCHK")
        Me.AutoStockUpdateCHK.Name = "AutoStockUpdateCHK"
        Me.AutoStockUpdateCHK.Properties.Caption = resources.GetString("AutoStockUpdateCHK.Properties.Caption")
        Me.AutoStockUpdateCHK.StyleController = Me.LayoutControl2
        '
        'UpdateServerBTN
        '
        resources.ApplyResources(Me.UpdateServerBTN, "UpdateServerBTN")
        Me.UpdateServerBTN.Appearance.Font = CType(resources.GetObject("UpdateServerBTN.Appearance.Font"), System.Drawing.Font)
        Me.UpdateServerBTN.Appearance.Options.UseFont = True
        Me.UpdateServerBTN.ImageOptions.Image = CType(resources.GetObject("UpdateServerBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.UpdateServerBTN.Name = "UpdateServerBTN"
        Me.UpdateServerBTN.StyleController = Me.LayoutControl2
        '
        'ProgressBarControl1
        '
        resources.ApplyResources(Me.ProgressBarControl1, "ProgressBarControl1")
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.EndColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Properties.StartColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProgressBarControl1.StyleController = Me.LayoutControl2
        '
        'VisitScaduleCHK
        '
        resources.ApplyResources(Me.VisitScaduleCHK, "VisitScaduleCHK")
        Me.VisitScaduleCHK.Name = "VisitScaduleCHK"
        Me.VisitScaduleCHK.Properties.Appearance.Font = CType(resources.GetObject("VisitScaduleCHK.Properties.Appearance.Font"), System.Drawing.Font)
        Me.VisitScaduleCHK.Properties.Appearance.Options.UseFont = True
        Me.VisitScaduleCHK.Properties.Caption = resources.GetString("VisitScaduleCHK.Properties.Caption")
        Me.VisitScaduleCHK.StyleController = Me.LayoutControl2
        '
        'chkSaleHistory
        '
        resources.ApplyResources(Me.chkSaleHistory, "chkSaleHistory")
        Me.chkSaleHistory.Name = "chkSaleHistory"
        Me.chkSaleHistory.Properties.Appearance.Font = CType(resources.GetObject("chkSaleHistory.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkSaleHistory.Properties.Appearance.Options.UseFont = True
        Me.chkSaleHistory.Properties.Caption = resources.GetString("chkSaleHistory.Properties.Caption")
        Me.chkSaleHistory.StyleController = Me.LayoutControl2
        '
        'chkCodeMNGUP
        '
        resources.ApplyResources(Me.chkCodeMNGUP, "chkCodeMNGUP")
        Me.chkCodeMNGUP.Name = "chkCodeMNGUP"
        Me.chkCodeMNGUP.Properties.Appearance.Font = CType(resources.GetObject("chkCodeMNGUP.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkCodeMNGUP.Properties.Appearance.Options.UseFont = True
        Me.chkCodeMNGUP.Properties.Caption = resources.GetString("chkCodeMNGUP.Properties.Caption")
        Me.chkCodeMNGUP.StyleController = Me.LayoutControl2
        '
        'InvoiceListCHK
        '
        resources.ApplyResources(Me.InvoiceListCHK, "InvoiceListCHK")
        Me.InvoiceListCHK.Name = "InvoiceListCHK"
        Me.InvoiceListCHK.Properties.Appearance.Font = CType(resources.GetObject("InvoiceListCHK.Properties.Appearance.Font"), System.Drawing.Font)
        Me.InvoiceListCHK.Properties.Appearance.Options.UseFont = True
        Me.InvoiceListCHK.Properties.Caption = resources.GetString("InvoiceListCHK.Properties.Caption")
        Me.InvoiceListCHK.StyleController = Me.LayoutControl2
        '
        'chkPolicys
        '
        resources.ApplyResources(Me.chkPolicys, "chkPolicys")
        Me.chkPolicys.Name = "chkPolicys"
        Me.chkPolicys.Properties.Appearance.Font = CType(resources.GetObject("chkPolicys.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkPolicys.Properties.Appearance.Options.UseFont = True
        Me.chkPolicys.Properties.Caption = resources.GetString("chkPolicys.Properties.Caption")
        Me.chkPolicys.StyleController = Me.LayoutControl2
        '
        'chkPersonGroup2
        '
        resources.ApplyResources(Me.chkPersonGroup2, "chkPersonGroup2")
        Me.chkPersonGroup2.Name = "chkPersonGroup2"
        Me.chkPersonGroup2.Properties.Appearance.Font = CType(resources.GetObject("chkPersonGroup2.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkPersonGroup2.Properties.Appearance.Options.UseFont = True
        Me.chkPersonGroup2.Properties.Caption = resources.GetString("chkPersonGroup2.Properties.Caption")
        Me.chkPersonGroup2.StyleController = Me.LayoutControl2
        '
        'chkGroupPolicys
        '
        resources.ApplyResources(Me.chkGroupPolicys, "chkGroupPolicys")
        Me.chkGroupPolicys.Name = "chkGroupPolicys"
        Me.chkGroupPolicys.Properties.Appearance.Font = CType(resources.GetObject("chkGroupPolicys.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkGroupPolicys.Properties.Appearance.Options.UseFont = True
        Me.chkGroupPolicys.Properties.Caption = resources.GetString("chkGroupPolicys.Properties.Caption")
        Me.chkGroupPolicys.StyleController = Me.LayoutControl2
        '
        'chkPersonGroup1
        '
        resources.ApplyResources(Me.chkPersonGroup1, "chkPersonGroup1")
        Me.chkPersonGroup1.Name = "chkPersonGroup1"
        Me.chkPersonGroup1.Properties.Appearance.Font = CType(resources.GetObject("chkPersonGroup1.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkPersonGroup1.Properties.Appearance.Options.UseFont = True
        Me.chkPersonGroup1.Properties.Caption = resources.GetString("chkPersonGroup1.Properties.Caption")
        Me.chkPersonGroup1.StyleController = Me.LayoutControl2
        '
        'chkUsers
        '
        resources.ApplyResources(Me.chkUsers, "chkUsers")
        Me.chkUsers.Name = "chkUsers"
        Me.chkUsers.Properties.Appearance.Font = CType(resources.GetObject("chkUsers.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkUsers.Properties.Appearance.Options.UseFont = True
        Me.chkUsers.Properties.Caption = resources.GetString("chkUsers.Properties.Caption")
        Me.chkUsers.StyleController = Me.LayoutControl2
        '
        'chkPerson
        '
        resources.ApplyResources(Me.chkPerson, "chkPerson")
        Me.chkPerson.Name = "chkPerson"
        Me.chkPerson.Properties.Appearance.Font = CType(resources.GetObject("chkPerson.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkPerson.Properties.Appearance.Options.UseFont = True
        Me.chkPerson.Properties.Caption = resources.GetString("chkPerson.Properties.Caption")
        Me.chkPerson.StyleController = Me.LayoutControl2
        '
        'chkStock
        '
        resources.ApplyResources(Me.chkStock, "chkStock")
        Me.chkStock.Name = "chkStock"
        Me.chkStock.Properties.Appearance.Font = CType(resources.GetObject("chkStock.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkStock.Properties.Appearance.Options.UseFont = True
        Me.chkStock.Properties.Caption = resources.GetString("chkStock.Properties.Caption")
        Me.chkStock.StyleController = Me.LayoutControl2
        '
        'chkStockGroup2
        '
        resources.ApplyResources(Me.chkStockGroup2, "chkStockGroup2")
        Me.chkStockGroup2.Name = "chkStockGroup2"
        Me.chkStockGroup2.Properties.Appearance.Font = CType(resources.GetObject("chkStockGroup2.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkStockGroup2.Properties.Appearance.Options.UseFont = True
        Me.chkStockGroup2.Properties.Caption = resources.GetString("chkStockGroup2.Properties.Caption")
        Me.chkStockGroup2.StyleController = Me.LayoutControl2
        '
        'chkStockGroup1
        '
        resources.ApplyResources(Me.chkStockGroup1, "chkStockGroup1")
        Me.chkStockGroup1.Name = "chkStockGroup1"
        Me.chkStockGroup1.Properties.Appearance.Font = CType(resources.GetObject("chkStockGroup1.Properties.Appearance.Font"), System.Drawing.Font)
        Me.chkStockGroup1.Properties.Appearance.Options.UseFont = True
        Me.chkStockGroup1.Properties.Caption = resources.GetString("chkStockGroup1.Properties.Caption")
        Me.chkStockGroup1.StyleController = Me.LayoutControl2
        '
        'AutoStockUpdateTimer
        '
        resources.ApplyResources(Me.AutoStockUpdateTimer, "AutoStockUpdateTimer")
        Me.AutoStockUpdateTimer.Name = "AutoStockUpdateTimer"
        Me.AutoStockUpdateTimer.Properties.Mask.EditMask = resources.GetString("AutoStockUpdateTimer.Properties.Mask.EditMask")
        Me.AutoStockUpdateTimer.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("AutoStockUpdateTimer.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.AutoStockUpdateTimer.Properties.Mask.MaskType = CType(resources.GetObject("AutoStockUpdateTimer.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AutoStockUpdateTimer.Properties.Mask.SaveLiteral = CType(resources.GetObject("AutoStockUpdateTimer.Properties.Mask.SaveLiteral"), Boolean)
        Me.AutoStockUpdateTimer.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("AutoStockUpdateTimer.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.AutoStockUpdateTimer.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AutoStockUpdateTimer.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.AutoStockUpdateTimer.Properties.NullText = resources.GetString("AutoStockUpdateTimer.Properties.NullText")
        Me.AutoStockUpdateTimer.StyleController = Me.LayoutControl2
        '
        'AutoPersonUpdateTimer
        '
        resources.ApplyResources(Me.AutoPersonUpdateTimer, "AutoPersonUpdateTimer")
        Me.AutoPersonUpdateTimer.Name = "AutoPersonUpdateTimer"
        Me.AutoPersonUpdateTimer.Properties.Mask.EditMask = resources.GetString("AutoPersonUpdateTimer.Properties.Mask.EditMask")
        Me.AutoPersonUpdateTimer.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("AutoPersonUpdateTimer.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.AutoPersonUpdateTimer.Properties.Mask.MaskType = CType(resources.GetObject("AutoPersonUpdateTimer.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AutoPersonUpdateTimer.Properties.Mask.SaveLiteral = CType(resources.GetObject("AutoPersonUpdateTimer.Properties.Mask.SaveLiteral"), Boolean)
        Me.AutoPersonUpdateTimer.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("AutoPersonUpdateTimer.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.AutoPersonUpdateTimer.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AutoPersonUpdateTimer.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.AutoPersonUpdateTimer.Properties.NullText = resources.GetString("AutoPersonUpdateTimer.Properties.NullText")
        Me.AutoPersonUpdateTimer.StyleController = Me.LayoutControl2
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.LayoutControlGroup6, Me.LayoutControlItem26, Me.EmptySpaceItem4, Me.EmptySpaceItem3, Me.LayoutControlItem25, Me.LayoutControlGroup7, Me.EmptySpaceItem5, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem16, Me.LayoutControlItem17, Me.LayoutControlItem54})
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(1211, 554)
        Me.LayoutControlGroup5.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.chkStockGroup2
        Me.LayoutControlItem18.Location = New System.Drawing.Point(797, 150)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.chkPerson
        Me.LayoutControlItem19.Location = New System.Drawing.Point(797, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.chkPersonGroup1
        Me.LayoutControlItem20.Location = New System.Drawing.Point(797, 25)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.chkPersonGroup2
        Me.LayoutControlItem21.Location = New System.Drawing.Point(797, 50)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.InvoiceListCHK
        Me.LayoutControlItem22.Location = New System.Drawing.Point(797, 75)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.chkSaleHistory
        Me.LayoutControlItem23.Location = New System.Drawing.Point(797, 100)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.VisitScaduleCHK
        Me.LayoutControlItem24.Location = New System.Drawing.Point(797, 125)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(392, 25)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27, Me.LayoutControlItem28})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(406, 99)
        resources.ApplyResources(Me.LayoutControlGroup6, "LayoutControlGroup6")
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.AutoStockUpdateCHK
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(380, 25)
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.AutoStockUpdateTimer
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(380, 26)
        resources.ApplyResources(Me.LayoutControlItem28, "LayoutControlItem28")
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(149, 17)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.UpdateServerBTN
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 494)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(1189, 40)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(406, 175)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(783, 23)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 276)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(1189, 192)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.ProgressBarControl1
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 468)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(1189, 26)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem30})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 99)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(406, 99)
        resources.ApplyResources(Me.LayoutControlGroup7, "LayoutControlGroup7")
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.AutoPersonUpdateTimer
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(380, 26)
        resources.ApplyResources(Me.LayoutControlItem29, "LayoutControlItem29")
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(149, 17)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.AutoPersonUpdateCHK
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(380, 25)
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 198)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(1189, 78)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.chkCodeMNGUP
        Me.LayoutControlItem12.Location = New System.Drawing.Point(406, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.chkPolicys
        Me.LayoutControlItem13.Location = New System.Drawing.Point(406, 25)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.chkGroupPolicys
        Me.LayoutControlItem14.Location = New System.Drawing.Point(406, 50)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.chkUsers
        Me.LayoutControlItem15.Location = New System.Drawing.Point(406, 75)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.chkStock
        Me.LayoutControlItem16.Location = New System.Drawing.Point(406, 100)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.chkStockGroup1
        Me.LayoutControlItem17.Location = New System.Drawing.Point(406, 125)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.GoodsCategoryCHK
        Me.LayoutControlItem54.Location = New System.Drawing.Point(406, 150)
        Me.LayoutControlItem54.Name = "LayoutControlItem54"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(391, 25)
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem54.TextVisible = False
        '
        'ReciveTab
        '
        Me.ReciveTab.Controls.Add(Me.LayoutControl1)
        resources.ApplyResources(Me.ReciveTab, "ReciveTab")
        Me.ReciveTab.Name = "ReciveTab"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.DeleteUserBTN)
        Me.XtraTabPage1.Controls.Add(Me.EditUserBTN)
        Me.XtraTabPage1.Controls.Add(Me.NewUserBTN)
        Me.XtraTabPage1.Controls.Add(Me.MainGrid)
        resources.ApplyResources(Me.XtraTabPage1, "XtraTabPage1")
        Me.XtraTabPage1.Name = "XtraTabPage1"
        '
        'GroupControl1
        '
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Controls.Add(Me.SendNotificationBTN)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.MsgNotification)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TitleNotificationTXT)
        Me.GroupControl1.Name = "GroupControl1"
        '
        'SendNotificationBTN
        '
        resources.ApplyResources(Me.SendNotificationBTN, "SendNotificationBTN")
        Me.SendNotificationBTN.ImageOptions.Image = CType(resources.GetObject("SendNotificationBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SendNotificationBTN.Name = "SendNotificationBTN"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'MsgNotification
        '
        resources.ApplyResources(Me.MsgNotification, "MsgNotification")
        Me.MsgNotification.Name = "MsgNotification"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'TitleNotificationTXT
        '
        resources.ApplyResources(Me.TitleNotificationTXT, "TitleNotificationTXT")
        Me.TitleNotificationTXT.Name = "TitleNotificationTXT"
        '
        'DeleteUserBTN
        '
        resources.ApplyResources(Me.DeleteUserBTN, "DeleteUserBTN")
        Me.DeleteUserBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DeleteUserBTN.ImageOptions.Image = CType(resources.GetObject("DeleteUserBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteUserBTN.Name = "DeleteUserBTN"
        '
        'EditUserBTN
        '
        resources.ApplyResources(Me.EditUserBTN, "EditUserBTN")
        Me.EditUserBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.EditUserBTN.ImageOptions.Image = CType(resources.GetObject("EditUserBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditUserBTN.Name = "EditUserBTN"
        '
        'NewUserBTN
        '
        resources.ApplyResources(Me.NewUserBTN, "NewUserBTN")
        Me.NewUserBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.NewUserBTN.ImageOptions.Image = CType(resources.GetObject("NewUserBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewUserBTN.Name = "NewUserBTN"
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.MainView = Me.GridView1
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.ColStartWorkingTime, Me.ColEndWorkingTime, Me.ColGPSTrackingMinutes, Me.ColGPSTrackingMeters, Me.ColAndroidToken})
        Me.GridView1.DetailHeight = 431
        Me.GridView1.GridControl = Me.MainGrid
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "UName"
        Me.GridColumn1.MinWidth = 26
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn2, "GridColumn2")
        Me.GridColumn2.FieldName = "PhoneNo"
        Me.GridColumn2.MinWidth = 26
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.FieldName = "IsActive"
        Me.GridColumn3.MinWidth = 26
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.FieldName = "AccountSysCode"
        Me.GridColumn4.MinWidth = 26
        Me.GridColumn4.Name = "GridColumn4"
        '
        'GridColumn5
        '
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.FieldName = "BelroroUID"
        Me.GridColumn5.MinWidth = 26
        Me.GridColumn5.Name = "GridColumn5"
        '
        'GridColumn6
        '
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.FieldName = "AccountSysCodeSpecified"
        Me.GridColumn6.MinWidth = 26
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridColumn7
        '
        resources.ApplyResources(Me.GridColumn7, "GridColumn7")
        Me.GridColumn7.FieldName = "UID"
        Me.GridColumn7.MinWidth = 26
        Me.GridColumn7.Name = "GridColumn7"
        '
        'ColStartWorkingTime
        '
        Me.ColStartWorkingTime.AppearanceHeader.Options.UseTextOptions = True
        Me.ColStartWorkingTime.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColStartWorkingTime, "ColStartWorkingTime")
        Me.ColStartWorkingTime.FieldName = "StartWorkingTime"
        Me.ColStartWorkingTime.MinWidth = 29
        Me.ColStartWorkingTime.Name = "ColStartWorkingTime"
        '
        'ColEndWorkingTime
        '
        Me.ColEndWorkingTime.AppearanceHeader.Options.UseTextOptions = True
        Me.ColEndWorkingTime.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColEndWorkingTime, "ColEndWorkingTime")
        Me.ColEndWorkingTime.FieldName = "EndWorkingTime"
        Me.ColEndWorkingTime.MinWidth = 29
        Me.ColEndWorkingTime.Name = "ColEndWorkingTime"
        '
        'ColGPSTrackingMinutes
        '
        Me.ColGPSTrackingMinutes.AppearanceHeader.Options.UseTextOptions = True
        Me.ColGPSTrackingMinutes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColGPSTrackingMinutes, "ColGPSTrackingMinutes")
        Me.ColGPSTrackingMinutes.FieldName = "GPSTrackingMinutes"
        Me.ColGPSTrackingMinutes.MinWidth = 29
        Me.ColGPSTrackingMinutes.Name = "ColGPSTrackingMinutes"
        '
        'ColGPSTrackingMeters
        '
        Me.ColGPSTrackingMeters.AppearanceHeader.Options.UseTextOptions = True
        Me.ColGPSTrackingMeters.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColGPSTrackingMeters, "ColGPSTrackingMeters")
        Me.ColGPSTrackingMeters.FieldName = "GPSTrackingMeters"
        Me.ColGPSTrackingMeters.MinWidth = 29
        Me.ColGPSTrackingMeters.Name = "ColGPSTrackingMeters"
        '
        'ColAndroidToken
        '
        Me.ColAndroidToken.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAndroidToken.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColAndroidToken, "ColAndroidToken")
        Me.ColAndroidToken.FieldName = "AndroidToken"
        Me.ColAndroidToken.MinWidth = 29
        Me.ColAndroidToken.Name = "ColAndroidToken"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.ShopUserGrid)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        resources.ApplyResources(Me.XtraTabPage2, "XtraTabPage2")
        '
        'GroupControl2
        '
        resources.ApplyResources(Me.GroupControl2, "GroupControl2")
        Me.GroupControl2.Controls.Add(Me.SendShopNotificationBTN)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.ShopMsgNotification)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.ShopTitleNotificationBox)
        Me.GroupControl2.Name = "GroupControl2"
        '
        'SendShopNotificationBTN
        '
        resources.ApplyResources(Me.SendShopNotificationBTN, "SendShopNotificationBTN")
        Me.SendShopNotificationBTN.ImageOptions.Image = CType(resources.GetObject("SendShopNotificationBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.SendShopNotificationBTN.Name = "SendShopNotificationBTN"
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'ShopMsgNotification
        '
        resources.ApplyResources(Me.ShopMsgNotification, "ShopMsgNotification")
        Me.ShopMsgNotification.Name = "ShopMsgNotification"
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'ShopTitleNotificationBox
        '
        resources.ApplyResources(Me.ShopTitleNotificationBox, "ShopTitleNotificationBox")
        Me.ShopTitleNotificationBox.Name = "ShopTitleNotificationBox"
        '
        'ShopUserGrid
        '
        resources.ApplyResources(Me.ShopUserGrid, "ShopUserGrid")
        Me.ShopUserGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("ShopUserGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.ShopUserGrid.MainView = Me.ShopUserView
        Me.ShopUserGrid.Name = "ShopUserGrid"
        Me.ShopUserGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ShopUserView})
        '
        'ShopUserView
        '
        Me.ShopUserView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn11, Me.GridColumn8, Me.GridColumn9, Me.GridColumn19})
        Me.ShopUserView.DetailHeight = 431
        Me.ShopUserView.GridControl = Me.ShopUserGrid
        Me.ShopUserView.Name = "ShopUserView"
        Me.ShopUserView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ShopUserView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.ShopUserView.OptionsBehavior.Editable = False
        Me.ShopUserView.OptionsSelection.MultiSelect = True
        Me.ShopUserView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn11, "GridColumn11")
        Me.GridColumn11.FieldName = "AccountSysCode"
        Me.GridColumn11.MinWidth = 26
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn8, "GridColumn8")
        Me.GridColumn8.FieldName = "Title"
        Me.GridColumn8.MinWidth = 26
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn9, "GridColumn9")
        Me.GridColumn9.FieldName = "TelNo"
        Me.GridColumn9.MinWidth = 26
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn19
        '
        Me.GridColumn19.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn19, "GridColumn19")
        Me.GridColumn19.FieldName = "AndroidToken"
        Me.GridColumn19.MinWidth = 29
        Me.GridColumn19.Name = "GridColumn19"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.LayoutControl3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        resources.ApplyResources(Me.XtraTabPage3, "XtraTabPage3")
        '
        'LayoutControl3
        '
        Me.LayoutControl3.Controls.Add(Me.btnSetForSendAllPerson)
        Me.LayoutControl3.Controls.Add(Me.btnSetForSendAllGoods)
        Me.LayoutControl3.Controls.Add(Me.LongitudeBox)
        Me.LayoutControl3.Controls.Add(Me.LatitudeBox)
        Me.LayoutControl3.Controls.Add(Me.GMC)
        Me.LayoutControl3.Controls.Add(Me.WarehouseChkLst)
        Me.LayoutControl3.Controls.Add(Me.AccountsCmb)
        Me.LayoutControl3.Controls.Add(Me.SaveSettingBTN)
        Me.LayoutControl3.Controls.Add(Me.PanelControl2)
        Me.LayoutControl3.Controls.Add(Me.WorkinTimeTXT)
        Me.LayoutControl3.Controls.Add(Me.ShopCommentTXT)
        Me.LayoutControl3.Controls.Add(Me.AddressShopTXT)
        Me.LayoutControl3.Controls.Add(Me.CurrencyTXT)
        Me.LayoutControl3.Controls.Add(Me.VisitorLimitTXT)
        Me.LayoutControl3.Controls.Add(Me.ValidDateTXT)
        Me.LayoutControl3.Controls.Add(Me.MobileTXT)
        Me.LayoutControl3.Controls.Add(Me.LogoImageBox)
        Me.LayoutControl3.Controls.Add(Me.ShopNameTXT)
        Me.LayoutControl3.Controls.Add(Me.ManagerTXT)
        Me.LayoutControl3.Controls.Add(Me.VisitCatBTN)
        resources.ApplyResources(Me.LayoutControl3, "LayoutControl3")
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 217, 812, 500)
        Me.LayoutControl3.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl3.Root = Me.LayoutControlGroup8
        '
        'btnSetForSendAllPerson
        '
        resources.ApplyResources(Me.btnSetForSendAllPerson, "btnSetForSendAllPerson")
        Me.btnSetForSendAllPerson.Name = "btnSetForSendAllPerson"
        Me.btnSetForSendAllPerson.StyleController = Me.LayoutControl3
        '
        'btnSetForSendAllGoods
        '
        resources.ApplyResources(Me.btnSetForSendAllGoods, "btnSetForSendAllGoods")
        Me.btnSetForSendAllGoods.Name = "btnSetForSendAllGoods"
        Me.btnSetForSendAllGoods.StyleController = Me.LayoutControl3
        '
        'LongitudeBox
        '
        resources.ApplyResources(Me.LongitudeBox, "LongitudeBox")
        Me.LongitudeBox.Name = "LongitudeBox"
        Me.LongitudeBox.Properties.AutoHeight = CType(resources.GetObject("LongitudeBox.Properties.AutoHeight"), Boolean)
        Me.LongitudeBox.StyleController = Me.LayoutControl3
        '
        'LatitudeBox
        '
        resources.ApplyResources(Me.LatitudeBox, "LatitudeBox")
        Me.LatitudeBox.Name = "LatitudeBox"
        Me.LatitudeBox.Properties.AutoHeight = CType(resources.GetObject("LatitudeBox.Properties.AutoHeight"), Boolean)
        Me.LatitudeBox.StyleController = Me.LayoutControl3
        '
        'GMC
        '
        Me.GMC.Bearing = 0!
        Me.GMC.CanDragMap = True
        Me.GMC.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMC.GrayScaleMode = False
        Me.GMC.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMC.LevelsKeepInMemory = 5
        resources.ApplyResources(Me.GMC, "GMC")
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
        Me.GMC.Zoom = 6.0R
        '
        'WarehouseChkLst
        '
        resources.ApplyResources(Me.WarehouseChkLst, "WarehouseChkLst")
        Me.WarehouseChkLst.Name = "WarehouseChkLst"
        Me.WarehouseChkLst.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.WarehouseChkLst.StyleController = Me.LayoutControl3
        '
        'AccountsCmb
        '
        Me.AccountsCmb.EnterMoveNextControl = True
        resources.ApplyResources(Me.AccountsCmb, "AccountsCmb")
        Me.AccountsCmb.Name = "AccountsCmb"
        Me.AccountsCmb.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.AccountsCmb.Properties.AutoHeight = CType(resources.GetObject("AccountsCmb.Properties.AutoHeight"), Boolean)
        Me.AccountsCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCmb.Properties.ImmediatePopup = True
        Me.AccountsCmb.Properties.NullText = resources.GetString("AccountsCmb.Properties.NullText")
        Me.AccountsCmb.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.AccountsCmb.StyleController = Me.LayoutControl3
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.CustomizationFormBounds = New System.Drawing.Rectangle(904, 441, 216, 178)
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsLayout.StoreAllOptions = True
        Me.GridLookUpEdit1View.OptionsLayout.StoreAppearance = True
        Me.GridLookUpEdit1View.OptionsLayout.StoreDataSettings = False
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'SaveSettingBTN
        '
        Me.SaveSettingBTN.ImageOptions.Image = My.Resources.Resources.save_share
        resources.ApplyResources(Me.SaveSettingBTN, "SaveSettingBTN")
        Me.SaveSettingBTN.Name = "SaveSettingBTN"
        Me.SaveSettingBTN.StyleController = Me.LayoutControl3
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.PersonAndSaveUserOPT)
        Me.PanelControl2.Controls.Add(Me.PersonAndUserGuestOPT)
        Me.PanelControl2.Controls.Add(Me.OnlyPersonListOPT)
        resources.ApplyResources(Me.PanelControl2, "PanelControl2")
        Me.PanelControl2.Name = "PanelControl2"
        '
        'PersonAndSaveUserOPT
        '
        resources.ApplyResources(Me.PersonAndSaveUserOPT, "PersonAndSaveUserOPT")
        Me.PersonAndSaveUserOPT.Name = "PersonAndSaveUserOPT"
        Me.PersonAndSaveUserOPT.TabStop = True
        Me.PersonAndSaveUserOPT.UseVisualStyleBackColor = True
        '
        'PersonAndUserGuestOPT
        '
        resources.ApplyResources(Me.PersonAndUserGuestOPT, "PersonAndUserGuestOPT")
        Me.PersonAndUserGuestOPT.Name = "PersonAndUserGuestOPT"
        Me.PersonAndUserGuestOPT.TabStop = True
        Me.PersonAndUserGuestOPT.UseVisualStyleBackColor = True
        '
        'OnlyPersonListOPT
        '
        resources.ApplyResources(Me.OnlyPersonListOPT, "OnlyPersonListOPT")
        Me.OnlyPersonListOPT.Name = "OnlyPersonListOPT"
        Me.OnlyPersonListOPT.TabStop = True
        Me.OnlyPersonListOPT.UseVisualStyleBackColor = True
        '
        'WorkinTimeTXT
        '
        resources.ApplyResources(Me.WorkinTimeTXT, "WorkinTimeTXT")
        Me.WorkinTimeTXT.Name = "WorkinTimeTXT"
        Me.WorkinTimeTXT.StyleController = Me.LayoutControl3
        '
        'ShopCommentTXT
        '
        resources.ApplyResources(Me.ShopCommentTXT, "ShopCommentTXT")
        Me.ShopCommentTXT.Name = "ShopCommentTXT"
        Me.ShopCommentTXT.StyleController = Me.LayoutControl3
        '
        'AddressShopTXT
        '
        resources.ApplyResources(Me.AddressShopTXT, "AddressShopTXT")
        Me.AddressShopTXT.Name = "AddressShopTXT"
        Me.AddressShopTXT.StyleController = Me.LayoutControl3
        '
        'CurrencyTXT
        '
        resources.ApplyResources(Me.CurrencyTXT, "CurrencyTXT")
        Me.CurrencyTXT.Name = "CurrencyTXT"
        Me.CurrencyTXT.StyleController = Me.LayoutControl3
        '
        'VisitorLimitTXT
        '
        resources.ApplyResources(Me.VisitorLimitTXT, "VisitorLimitTXT")
        Me.VisitorLimitTXT.Name = "VisitorLimitTXT"
        Me.VisitorLimitTXT.StyleController = Me.LayoutControl3
        '
        'ValidDateTXT
        '
        resources.ApplyResources(Me.ValidDateTXT, "ValidDateTXT")
        Me.ValidDateTXT.Name = "ValidDateTXT"
        Me.ValidDateTXT.StyleController = Me.LayoutControl3
        '
        'MobileTXT
        '
        resources.ApplyResources(Me.MobileTXT, "MobileTXT")
        Me.MobileTXT.Name = "MobileTXT"
        Me.MobileTXT.StyleController = Me.LayoutControl3
        '
        'LogoImageBox
        '
        resources.ApplyResources(Me.LogoImageBox, "LogoImageBox")
        Me.LogoImageBox.Name = "LogoImageBox"
        Me.LogoImageBox.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.LogoImageBox.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.[True]
        Me.LogoImageBox.StyleController = Me.LayoutControl3
        '
        'ShopNameTXT
        '
        resources.ApplyResources(Me.ShopNameTXT, "ShopNameTXT")
        Me.ShopNameTXT.Name = "ShopNameTXT"
        Me.ShopNameTXT.StyleController = Me.LayoutControl3
        '
        'ManagerTXT
        '
        resources.ApplyResources(Me.ManagerTXT, "ManagerTXT")
        Me.ManagerTXT.Name = "ManagerTXT"
        Me.ManagerTXT.StyleController = Me.LayoutControl3
        '
        'VisitCatBTN
        '
        resources.ApplyResources(Me.VisitCatBTN, "VisitCatBTN")
        Me.VisitCatBTN.Name = "VisitCatBTN"
        Me.VisitCatBTN.StyleController = Me.LayoutControl3
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup9, Me.LayoutControlItem35, Me.LayoutControlItem43, Me.LayoutControlItem32, Me.LayoutControlItem46, Me.SplitterItem1, Me.LayoutControlItem48, Me.LayoutControlItem49, Me.LayoutControlItem45, Me.LayoutControlItem38, Me.LayoutControlItem37, Me.LayoutControlItem36, Me.LayoutControlItem33, Me.LayoutControlItem40, Me.LayoutControlItem41, Me.LayoutControlItem44, Me.LayoutControlItem42, Me.LayoutControlItem39, Me.LayoutControlItem34, Me.LayoutControlItem55, Me.LayoutControlItem56})
        Me.LayoutControlGroup8.Name = "Root"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(1211, 554)
        Me.LayoutControlGroup8.TextVisible = False
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem47})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(769, 339)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(420, 120)
        resources.ApplyResources(Me.LayoutControlGroup9, "LayoutControlGroup9")
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.PanelControl2
        Me.LayoutControlItem47.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(394, 72)
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem47.TextVisible = False
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.LogoImageBox
        Me.LayoutControlItem35.Location = New System.Drawing.Point(406, 0)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(363, 240)
        resources.ApplyResources(Me.LayoutControlItem35, "LayoutControlItem35")
        Me.LayoutControlItem35.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.SaveSettingBTN
        Me.LayoutControlItem43.Location = New System.Drawing.Point(769, 459)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(420, 44)
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem43.TextVisible = False
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.VisitCatBTN
        Me.LayoutControlItem32.Location = New System.Drawing.Point(406, 459)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(363, 44)
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.GMC
        Me.LayoutControlItem46.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Size = New System.Drawing.Size(391, 491)
        resources.ApplyResources(Me.LayoutControlItem46, "LayoutControlItem46")
        Me.LayoutControlItem46.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(135, 17)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(391, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 534)
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.LatitudeBox
        Me.LayoutControlItem48.Location = New System.Drawing.Point(194, 491)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(197, 43)
        resources.ApplyResources(Me.LayoutControlItem48, "LayoutControlItem48")
        Me.LayoutControlItem48.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(78, 17)
        Me.LayoutControlItem48.TextToControlDistance = 5
        '
        'LayoutControlItem49
        '
        Me.LayoutControlItem49.Control = Me.LongitudeBox
        Me.LayoutControlItem49.Location = New System.Drawing.Point(0, 491)
        Me.LayoutControlItem49.Name = "LayoutControlItem49"
        Me.LayoutControlItem49.Size = New System.Drawing.Size(194, 43)
        resources.ApplyResources(Me.LayoutControlItem49, "LayoutControlItem49")
        Me.LayoutControlItem49.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem49.TextSize = New System.Drawing.Size(69, 17)
        Me.LayoutControlItem49.TextToControlDistance = 5
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.AccountsCmb
        Me.LayoutControlItem45.Location = New System.Drawing.Point(769, 234)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(420, 105)
        resources.ApplyResources(Me.LayoutControlItem45, "LayoutControlItem45")
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.VisitorLimitTXT
        Me.LayoutControlItem38.Location = New System.Drawing.Point(769, 130)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem38, "LayoutControlItem38")
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.ValidDateTXT
        Me.LayoutControlItem37.Location = New System.Drawing.Point(769, 104)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem37, "LayoutControlItem37")
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.MobileTXT
        Me.LayoutControlItem36.Location = New System.Drawing.Point(769, 52)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem36, "LayoutControlItem36")
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.ManagerTXT
        Me.LayoutControlItem33.Location = New System.Drawing.Point(769, 0)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem33, "LayoutControlItem33")
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.AddressShopTXT
        Me.LayoutControlItem40.Location = New System.Drawing.Point(769, 156)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem40, "LayoutControlItem40")
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.ShopCommentTXT
        Me.LayoutControlItem41.Location = New System.Drawing.Point(769, 182)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem41, "LayoutControlItem41")
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.WarehouseChkLst
        Me.LayoutControlItem44.Location = New System.Drawing.Point(406, 240)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Size = New System.Drawing.Size(363, 219)
        resources.ApplyResources(Me.LayoutControlItem44, "LayoutControlItem44")
        Me.LayoutControlItem44.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.WorkinTimeTXT
        Me.LayoutControlItem42.Location = New System.Drawing.Point(769, 208)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem42, "LayoutControlItem42")
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.CurrencyTXT
        Me.LayoutControlItem39.Location = New System.Drawing.Point(769, 78)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem39, "LayoutControlItem39")
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.ShopNameTXT
        Me.LayoutControlItem34.Location = New System.Drawing.Point(769, 26)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(420, 26)
        resources.ApplyResources(Me.LayoutControlItem34, "LayoutControlItem34")
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(135, 17)
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.btnSetForSendAllGoods
        Me.LayoutControlItem55.Location = New System.Drawing.Point(769, 503)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(420, 31)
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem55.TextVisible = False
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.btnSetForSendAllPerson
        Me.LayoutControlItem56.Location = New System.Drawing.Point(406, 503)
        Me.LayoutControlItem56.Name = "LayoutControlItem56"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(363, 31)
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem56.TextVisible = False
        '
        'AndroidFormNotification
        '
        Me.AndroidFormNotification.ApplicationId = "نرم افزار حسابداری Belroro"
        Me.AndroidFormNotification.ApplicationName = "Belroro.net"
        Me.AndroidFormNotification.Notifications.AddRange(New DevExpress.XtraBars.ToastNotifications.IToastNotificationProperties() {New DevExpress.XtraBars.ToastNotifications.ToastNotification(resources.GetString("AndroidFormNotification.Notifications"), My.Resources.Resources._new, resources.GetString("AndroidFormNotification.Notifications1"), resources.GetString("AndroidFormNotification.Notifications2"), resources.GetString("AndroidFormNotification.Notifications3"), CType(resources.GetObject("AndroidFormNotification.Notifications4"), DevExpress.XtraBars.ToastNotifications.ToastNotificationTemplate))})
        '
        'VisitorAppSetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.XtraTabControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VisitorAppSetting"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.AutoUpdateLocationCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoUpdateGPSTrackingCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoDownloadInvoiceAndPersonCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceDownLoadTimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateGPSTimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpdateLocationTimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.SendTab.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.GoodsCategoryCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoPersonUpdateCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoStockUpdateCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitScaduleCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaleHistory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCodeMNGUP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceListCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPolicys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPersonGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroupPolicys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPersonGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStockGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStockGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoStockUpdateTimer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoPersonUpdateTimer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReciveTab.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.MsgNotification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleNotificationTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ShopMsgNotification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopTitleNotificationBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopUserGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopUserView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.LongitudeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LatitudeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarehouseChkLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.WorkinTimeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopCommentTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressShopTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrencyTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorLimitTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValidDateTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MobileTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoImageBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopNameTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManagerTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AndroidFormNotification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
