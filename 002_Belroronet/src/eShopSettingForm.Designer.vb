Partial Class eShopSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject57 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject58 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject59 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject60 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions16 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject61 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject62 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject63 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject64 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions17 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject65 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject66 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject67 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject68 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions18 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject69 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject70 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject71 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject72 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions19 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject73 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject74 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject75 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject76 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eShopSettingForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CategoriesGrid = New DevExpress.XtraGrid.GridControl()
        Me.CategoriesView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoriesButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GoodsGrid = New DevExpress.XtraGrid.GridControl()
        Me.GoodsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GoodButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btneShopSettingHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.LastSyncDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.TimeSyncBox = New DevExpress.XtraEditors.SpinEdit()
        Me.ImagePathBtn = New DevExpress.XtraEditors.ButtonEdit()
        Me.InsideApiKeyBox = New DevExpress.XtraEditors.TextEdit()
        Me.InsideServerInfoSaveBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.InsideBelroroUserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.InsideBelroroPasswordBox = New DevExpress.XtraEditors.TextEdit()
        Me.InsideUserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.InsideUserIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.InsideUrlBox = New DevExpress.XtraEditors.TextEdit()
        Me.PersonListChk = New DevExpress.XtraEditors.CheckEdit()
        Me.GoodImagesChk = New DevExpress.XtraEditors.CheckEdit()
        Me.GoodsListChk = New DevExpress.XtraEditors.CheckEdit()
        Me.StockCategoryChk = New DevExpress.XtraEditors.CheckEdit()
        Me.StockGroup3Chk = New DevExpress.XtraEditors.CheckEdit()
        Me.StockGroup2Chk = New DevExpress.XtraEditors.CheckEdit()
        Me.StockGroup1Chk = New DevExpress.XtraEditors.CheckEdit()
        Me.AutoSyncProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.ReSendBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.StartSyncBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveKeyBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.UrlBox = New DevExpress.XtraEditors.TextEdit()
        Me.SecretKeyBox = New DevExpress.XtraEditors.TextEdit()
        Me.ApiKeyBox = New DevExpress.XtraEditors.TextEdit()
        Me.ProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.ImageConvertBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.UserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.btnTemporaryGroupHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshTemporaryGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddTemporaryGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.TemporaryGroupGrid = New DevExpress.XtraGrid.GridControl()
        Me.TemporaryGroupView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnTemporaryGroupOperation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnImageHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImageListRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageGrid = New DevExpress.XtraGrid.GridControl()
        Me.ImageGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnImageOperation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnAddImage = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.DestinationBox = New DevExpress.XtraEditors.TextEdit()
        Me.ImageAltBox = New DevExpress.XtraEditors.TextEdit()
        Me.ValueBox = New DevExpress.XtraEditors.TextEdit()
        Me.SliderPic = New DevExpress.XtraEditors.PictureEdit()
        Me.AddSliderBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SliderListRefreshBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SliderGrid = New DevExpress.XtraGrid.GridControl()
        Me.SilderView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Buttons = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup2 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.ProductSettingTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StockGroup1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StockGroup2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StockGroup3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StockCategoryLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodsListLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodImagesLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PersonListLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LastSyncDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ServerSettingLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ApiKeyLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SecretKeyLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UrlLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeSyncLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.UserNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImagePathLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.InsideUrlLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InsideUserIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InsideUserNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InsideBelroroUserNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InsideApiKeyLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InsideBelroroPasswordLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.SliderTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SliderImageLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ValueLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DestinationLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ImageAltLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ImageTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TemporaryGroupTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ConvertImageBW = New System.ComponentModel.BackgroundWorker()
        Me.AutoSyncBGWorker = New System.ComponentModel.BackgroundWorker()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DiscountCoupenBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.CategoriesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoriesButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastSyncDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeSyncBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImagePathBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideApiKeyBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideBelroroUserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideBelroroPasswordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUserIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUrlBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonListChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodImagesChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsListChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockCategoryChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup3Chk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup2Chk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup1Chk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoSyncProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UrlBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecretKeyBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApiKeyBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TemporaryGroupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TemporaryGroupView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnTemporaryGroupOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnImageOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinationBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageAltBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SliderPic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SliderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SilderView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Buttons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductSettingTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockGroup3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockCategoryLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsListLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodImagesLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonListLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastSyncDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServerSettingLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApiKeyLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecretKeyLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UrlLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeSyncLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImagePathLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUrlLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUserIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideUserNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideBelroroUserNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideApiKeyLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsideBelroroPasswordLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SliderTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SliderImageLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinationLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageAltLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TemporaryGroupTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.DiscountCoupenBtn)
        Me.MainLayout.Controls.Add(Me.CategoriesGrid)
        Me.MainLayout.Controls.Add(Me.GoodsGrid)
        Me.MainLayout.Controls.Add(Me.btneShopSettingHelp)
        Me.MainLayout.Controls.Add(Me.LastSyncDateBox)
        Me.MainLayout.Controls.Add(Me.TimeSyncBox)
        Me.MainLayout.Controls.Add(Me.ImagePathBtn)
        Me.MainLayout.Controls.Add(Me.InsideApiKeyBox)
        Me.MainLayout.Controls.Add(Me.InsideServerInfoSaveBtn)
        Me.MainLayout.Controls.Add(Me.InsideBelroroUserNameBox)
        Me.MainLayout.Controls.Add(Me.InsideBelroroPasswordBox)
        Me.MainLayout.Controls.Add(Me.InsideUserNameBox)
        Me.MainLayout.Controls.Add(Me.InsideUserIdBox)
        Me.MainLayout.Controls.Add(Me.InsideUrlBox)
        Me.MainLayout.Controls.Add(Me.PersonListChk)
        Me.MainLayout.Controls.Add(Me.GoodImagesChk)
        Me.MainLayout.Controls.Add(Me.GoodsListChk)
        Me.MainLayout.Controls.Add(Me.StockCategoryChk)
        Me.MainLayout.Controls.Add(Me.StockGroup3Chk)
        Me.MainLayout.Controls.Add(Me.StockGroup2Chk)
        Me.MainLayout.Controls.Add(Me.StockGroup1Chk)
        Me.MainLayout.Controls.Add(Me.AutoSyncProgressBar)
        Me.MainLayout.Controls.Add(Me.ReSendBtn)
        Me.MainLayout.Controls.Add(Me.StartSyncBTN)
        Me.MainLayout.Controls.Add(Me.SaveKeyBtn)
        Me.MainLayout.Controls.Add(Me.UrlBox)
        Me.MainLayout.Controls.Add(Me.SecretKeyBox)
        Me.MainLayout.Controls.Add(Me.ApiKeyBox)
        Me.MainLayout.Controls.Add(Me.ProgressBar)
        Me.MainLayout.Controls.Add(Me.ImageConvertBtn)
        Me.MainLayout.Controls.Add(Me.UserNameBox)
        Me.MainLayout.Controls.Add(Me.btnTemporaryGroupHelp)
        Me.MainLayout.Controls.Add(Me.btnRefreshTemporaryGroup)
        Me.MainLayout.Controls.Add(Me.btnAddTemporaryGroup)
        Me.MainLayout.Controls.Add(Me.TemporaryGroupGrid)
        Me.MainLayout.Controls.Add(Me.btnImageHelp)
        Me.MainLayout.Controls.Add(Me.btnImageListRefresh)
        Me.MainLayout.Controls.Add(Me.ImageGrid)
        Me.MainLayout.Controls.Add(Me.btnAddImage)
        Me.MainLayout.Controls.Add(Me.LabelControl1)
        Me.MainLayout.Controls.Add(Me.DestinationBox)
        Me.MainLayout.Controls.Add(Me.ImageAltBox)
        Me.MainLayout.Controls.Add(Me.ValueBox)
        Me.MainLayout.Controls.Add(Me.SliderPic)
        Me.MainLayout.Controls.Add(Me.AddSliderBtn)
        Me.MainLayout.Controls.Add(Me.SliderListRefreshBtn)
        Me.MainLayout.Controls.Add(Me.SliderGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1098, 188, 812, 500)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1527, 755)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CategoriesGrid
        '
        Me.CategoriesGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CategoriesGrid.Location = New System.Drawing.Point(1065, 73)
        Me.CategoriesGrid.MainView = Me.CategoriesView
        Me.CategoriesGrid.Name = "CategoriesGrid"
        Me.CategoriesGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.CategoriesButton})
        Me.CategoriesGrid.Size = New System.Drawing.Size(438, 658)
        Me.CategoriesGrid.TabIndex = 41
        Me.CategoriesGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CategoriesView})
        '
        'CategoriesView
        '
        Me.CategoriesView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn13, Me.GridColumn14, Me.GridColumn15})
        Me.CategoriesView.GridControl = Me.CategoriesGrid
        Me.CategoriesView.Name = "CategoriesView"
        Me.CategoriesView.OptionsView.ShowAutoFilterRow = True
        Me.CategoriesView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn13.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn13.Caption = "عملیات"
        Me.GridColumn13.ColumnEdit = Me.CategoriesButton
        Me.GridColumn13.FieldName = "ID"
        Me.GridColumn13.MinWidth = 22
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 0
        Me.GridColumn13.Width = 103
        '
        'CategoriesButton
        '
        Me.CategoriesButton.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "نمایش"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "با انجام این عملیات دسته بندی مورد نظر در فروشگاه نمایش داده میشود"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "عدم نمایش"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "با انجام این عملیات دسته بندی مورد نظر در فروشگاه نمایش داده نمی شود."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "مدیریت اسلایدر در صفحه دسته بندی"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        Me.CategoriesButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "active", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "deactive", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "gallery", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip3, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.CategoriesButton.Name = "CategoriesButton"
        Me.CategoriesButton.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'GridColumn14
        '
        Me.GridColumn14.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn14.Caption = "کد "
        Me.GridColumn14.FieldName = "ID"
        Me.GridColumn14.MinWidth = 22
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 1
        Me.GridColumn14.Width = 69
        '
        'GridColumn15
        '
        Me.GridColumn15.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn15.Caption = "عنوان دسته بندی"
        Me.GridColumn15.FieldName = "Title"
        Me.GridColumn15.MinWidth = 22
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.AllowFocus = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 2
        Me.GridColumn15.Width = 243
        '
        'GoodsGrid
        '
        Me.GoodsGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GoodsGrid.Location = New System.Drawing.Point(24, 73)
        Me.GoodsGrid.MainView = Me.GoodsView
        Me.GoodsGrid.Name = "GoodsGrid"
        Me.GoodsGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GoodButton})
        Me.GoodsGrid.Size = New System.Drawing.Size(1022, 658)
        Me.GoodsGrid.TabIndex = 40
        Me.GoodsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GoodsView})
        '
        'GoodsView
        '
        Me.GoodsView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn25, Me.GridColumn17, Me.GridColumn16, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24})
        Me.GoodsView.GridControl = Me.GoodsGrid
        Me.GoodsView.Name = "GoodsView"
        Me.GoodsView.OptionsView.ShowAutoFilterRow = True
        Me.GoodsView.OptionsView.ShowFooter = True
        Me.GoodsView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn25
        '
        Me.GridColumn25.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn25.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn25.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn25.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn25.Caption = "عملیات"
        Me.GridColumn25.ColumnEdit = Me.GoodButton
        Me.GridColumn25.FieldName = "GoodOperation"
        Me.GridColumn25.MinWidth = 22
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 0
        Me.GridColumn25.Width = 87
        '
        'GoodButton
        '
        Me.GoodButton.AutoHeight = False
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "نمایش"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "با انجام این عملیات کالا مورد نظر در فروشگاه نمایش داده می شود"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem3)
        EditorButtonImageOptions6.Image = CType(resources.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "عدم نمایش"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "با انجام این عملیات کالای مورد نظر در فروشگاه نمایش داده نمی شود"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem4)
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "گالری تصاویر"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "میتوانید به تعداد دلخواه برای کالای مورد نظر تصویر اضافه نمایید"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem5)
        Me.GoodButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "AddToSection", -1, True, False, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "active", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, SuperToolTip4, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "deactive", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, SuperToolTip5, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ImageGallery", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, SuperToolTip6, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.GoodButton.Name = "GoodButton"
        Me.GoodButton.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'GridColumn17
        '
        Me.GridColumn17.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn17.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn17.Caption = "کد کالا"
        Me.GridColumn17.FieldName = "GoodSysCode"
        Me.GridColumn17.MinWidth = 22
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.AllowFocus = False
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 1
        Me.GridColumn17.Width = 71
        '
        'GridColumn16
        '
        Me.GridColumn16.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn16.Caption = "شرح کالا"
        Me.GridColumn16.FieldName = "Title"
        Me.GridColumn16.MinWidth = 22
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.AllowFocus = False
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 2
        Me.GridColumn16.Width = 197
        '
        'GridColumn18
        '
        Me.GridColumn18.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn18.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn18.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn18.Caption = "گروه اول"
        Me.GridColumn18.FieldName = "Group1"
        Me.GridColumn18.MinWidth = 22
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.AllowFocus = False
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 3
        Me.GridColumn18.Width = 83
        '
        'GridColumn19
        '
        Me.GridColumn19.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn19.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn19.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn19.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn19.Caption = "گروه دوم"
        Me.GridColumn19.FieldName = "Group2"
        Me.GridColumn19.MinWidth = 22
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.AllowFocus = False
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 4
        Me.GridColumn19.Width = 83
        '
        'GridColumn20
        '
        Me.GridColumn20.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn20.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn20.Caption = "قیمت اول"
        Me.GridColumn20.DisplayFormat.FormatString = "c"
        Me.GridColumn20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn20.FieldName = "SalePrice1"
        Me.GridColumn20.MinWidth = 22
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.AllowFocus = False
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 5
        Me.GridColumn20.Width = 83
        '
        'GridColumn21
        '
        Me.GridColumn21.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn21.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn21.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn21.Caption = "قیمت دوم"
        Me.GridColumn21.DisplayFormat.FormatString = "c"
        Me.GridColumn21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn21.FieldName = "SalePrice2"
        Me.GridColumn21.MinWidth = 22
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.OptionsColumn.AllowEdit = False
        Me.GridColumn21.OptionsColumn.AllowFocus = False
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 6
        Me.GridColumn21.Width = 83
        '
        'GridColumn22
        '
        Me.GridColumn22.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn22.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn22.Caption = "قیمت سوم"
        Me.GridColumn22.DisplayFormat.FormatString = "c"
        Me.GridColumn22.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn22.FieldName = "SalePrice3"
        Me.GridColumn22.MinWidth = 22
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.OptionsColumn.AllowEdit = False
        Me.GridColumn22.OptionsColumn.AllowFocus = False
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 7
        Me.GridColumn22.Width = 83
        '
        'GridColumn23
        '
        Me.GridColumn23.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn23.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn23.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn23.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn23.Caption = "قیمت چهارم"
        Me.GridColumn23.DisplayFormat.FormatString = "c"
        Me.GridColumn23.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn23.FieldName = "SalePrice4"
        Me.GridColumn23.MinWidth = 22
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.OptionsColumn.AllowEdit = False
        Me.GridColumn23.OptionsColumn.AllowFocus = False
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 8
        Me.GridColumn23.Width = 83
        '
        'GridColumn24
        '
        Me.GridColumn24.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn24.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn24.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn24.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn24.Caption = "قیمت پنجم"
        Me.GridColumn24.DisplayFormat.FormatString = "c"
        Me.GridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.FieldName = "SalePrice5"
        Me.GridColumn24.MinWidth = 22
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.OptionsColumn.AllowEdit = False
        Me.GridColumn24.OptionsColumn.AllowFocus = False
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 9
        Me.GridColumn24.Width = 146
        '
        'btneShopSettingHelp
        '
        Me.btneShopSettingHelp.ImageOptions.Image = CType(resources.GetObject("btneShopSettingHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btneShopSettingHelp.Location = New System.Drawing.Point(1381, 53)
        Me.btneShopSettingHelp.Name = "btneShopSettingHelp"
        Me.btneShopSettingHelp.Size = New System.Drawing.Size(122, 36)
        Me.btneShopSettingHelp.StyleController = Me.MainLayout
        Me.btneShopSettingHelp.TabIndex = 51
        Me.btneShopSettingHelp.Text = "راهنما"
        '
        'LastSyncDateBox
        '
        Me.LastSyncDateBox.Enabled = False
        Me.LastSyncDateBox.Location = New System.Drawing.Point(788, 445)
        Me.LastSyncDateBox.Name = "LastSyncDateBox"
        Me.LastSyncDateBox.Size = New System.Drawing.Size(552, 22)
        Me.LastSyncDateBox.StyleController = Me.MainLayout
        Me.LastSyncDateBox.TabIndex = 43
        '
        'TimeSyncBox
        '
        Me.TimeSyncBox.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.TimeSyncBox.Location = New System.Drawing.Point(788, 181)
        Me.TimeSyncBox.Name = "TimeSyncBox"
        Me.TimeSyncBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TimeSyncBox.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.TimeSyncBox.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.TimeSyncBox.Properties.NullText = "15"
        Me.TimeSyncBox.Size = New System.Drawing.Size(154, 22)
        Me.TimeSyncBox.StyleController = Me.MainLayout
        Me.TimeSyncBox.TabIndex = 42
        '
        'ImagePathBtn
        '
        Me.ImagePathBtn.Location = New System.Drawing.Point(36, 155)
        Me.ImagePathBtn.Name = "ImagePathBtn"
        Me.ImagePathBtn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ImagePathBtn.Size = New System.Drawing.Size(573, 22)
        Me.ImagePathBtn.StyleController = Me.MainLayout
        Me.ImagePathBtn.TabIndex = 28
        '
        'InsideApiKeyBox
        '
        Me.InsideApiKeyBox.Location = New System.Drawing.Point(36, 373)
        Me.InsideApiKeyBox.Name = "InsideApiKeyBox"
        Me.InsideApiKeyBox.Size = New System.Drawing.Size(573, 22)
        Me.InsideApiKeyBox.StyleController = Me.MainLayout
        Me.InsideApiKeyBox.TabIndex = 27
        '
        'InsideServerInfoSaveBtn
        '
        Me.InsideServerInfoSaveBtn.ImageOptions.Image = CType(resources.GetObject("InsideServerInfoSaveBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.InsideServerInfoSaveBtn.Location = New System.Drawing.Point(36, 425)
        Me.InsideServerInfoSaveBtn.Name = "InsideServerInfoSaveBtn"
        Me.InsideServerInfoSaveBtn.Size = New System.Drawing.Size(724, 36)
        Me.InsideServerInfoSaveBtn.StyleController = Me.MainLayout
        Me.InsideServerInfoSaveBtn.TabIndex = 26
        Me.InsideServerInfoSaveBtn.Text = "ذخیره"
        '
        'InsideBelroroUserNameBox
        '
        Me.InsideBelroroUserNameBox.Location = New System.Drawing.Point(346, 399)
        Me.InsideBelroroUserNameBox.Name = "InsideBelroroUserNameBox"
        Me.InsideBelroroUserNameBox.Size = New System.Drawing.Size(263, 22)
        Me.InsideBelroroUserNameBox.StyleController = Me.MainLayout
        Me.InsideBelroroUserNameBox.TabIndex = 25
        '
        'InsideBelroroPasswordBox
        '
        Me.InsideBelroroPasswordBox.Location = New System.Drawing.Point(36, 399)
        Me.InsideBelroroPasswordBox.Name = "InsideBelroroPasswordBox"
        Me.InsideBelroroPasswordBox.Size = New System.Drawing.Size(155, 22)
        Me.InsideBelroroPasswordBox.StyleController = Me.MainLayout
        Me.InsideBelroroPasswordBox.TabIndex = 24
        '
        'InsideUserNameBox
        '
        Me.InsideUserNameBox.Location = New System.Drawing.Point(36, 347)
        Me.InsideUserNameBox.Name = "InsideUserNameBox"
        Me.InsideUserNameBox.Size = New System.Drawing.Size(573, 22)
        Me.InsideUserNameBox.StyleController = Me.MainLayout
        Me.InsideUserNameBox.TabIndex = 23
        '
        'InsideUserIdBox
        '
        Me.InsideUserIdBox.Location = New System.Drawing.Point(36, 321)
        Me.InsideUserIdBox.Name = "InsideUserIdBox"
        Me.InsideUserIdBox.Size = New System.Drawing.Size(573, 22)
        Me.InsideUserIdBox.StyleController = Me.MainLayout
        Me.InsideUserIdBox.TabIndex = 22
        '
        'InsideUrlBox
        '
        Me.InsideUrlBox.Location = New System.Drawing.Point(36, 295)
        Me.InsideUrlBox.Name = "InsideUrlBox"
        Me.InsideUrlBox.Size = New System.Drawing.Size(573, 22)
        Me.InsideUrlBox.StyleController = Me.MainLayout
        Me.InsideUrlBox.TabIndex = 21
        '
        'PersonListChk
        '
        Me.PersonListChk.Location = New System.Drawing.Point(788, 345)
        Me.PersonListChk.Name = "PersonListChk"
        Me.PersonListChk.Properties.Caption = "لیست اشخاص"
        Me.PersonListChk.Size = New System.Drawing.Size(432, 21)
        Me.PersonListChk.StyleController = Me.MainLayout
        Me.PersonListChk.TabIndex = 20
        '
        'GoodImagesChk
        '
        Me.GoodImagesChk.Location = New System.Drawing.Point(788, 320)
        Me.GoodImagesChk.Name = "GoodImagesChk"
        Me.GoodImagesChk.Properties.Caption = "تصاویر کالا"
        Me.GoodImagesChk.Size = New System.Drawing.Size(432, 21)
        Me.GoodImagesChk.StyleController = Me.MainLayout
        Me.GoodImagesChk.TabIndex = 19
        '
        'GoodsListChk
        '
        Me.GoodsListChk.Location = New System.Drawing.Point(788, 295)
        Me.GoodsListChk.Name = "GoodsListChk"
        Me.GoodsListChk.Properties.Caption = "لیست کالاها"
        Me.GoodsListChk.Size = New System.Drawing.Size(432, 21)
        Me.GoodsListChk.StyleController = Me.MainLayout
        Me.GoodsListChk.TabIndex = 18
        '
        'StockCategoryChk
        '
        Me.StockCategoryChk.Location = New System.Drawing.Point(788, 370)
        Me.StockCategoryChk.Name = "StockCategoryChk"
        Me.StockCategoryChk.Properties.Caption = "دسته بندی کالا"
        Me.StockCategoryChk.Size = New System.Drawing.Size(703, 21)
        Me.StockCategoryChk.StyleController = Me.MainLayout
        Me.StockCategoryChk.TabIndex = 17
        '
        'StockGroup3Chk
        '
        Me.StockGroup3Chk.Location = New System.Drawing.Point(1224, 345)
        Me.StockGroup3Chk.Name = "StockGroup3Chk"
        Me.StockGroup3Chk.Properties.Caption = "گروه سوم کالا"
        Me.StockGroup3Chk.Size = New System.Drawing.Size(267, 21)
        Me.StockGroup3Chk.StyleController = Me.MainLayout
        Me.StockGroup3Chk.TabIndex = 16
        '
        'StockGroup2Chk
        '
        Me.StockGroup2Chk.Location = New System.Drawing.Point(1224, 320)
        Me.StockGroup2Chk.Name = "StockGroup2Chk"
        Me.StockGroup2Chk.Properties.Caption = "گروه دوم کالا"
        Me.StockGroup2Chk.Size = New System.Drawing.Size(267, 21)
        Me.StockGroup2Chk.StyleController = Me.MainLayout
        Me.StockGroup2Chk.TabIndex = 15
        '
        'StockGroup1Chk
        '
        Me.StockGroup1Chk.Location = New System.Drawing.Point(1224, 295)
        Me.StockGroup1Chk.Name = "StockGroup1Chk"
        Me.StockGroup1Chk.Properties.Caption = "گروه اول کالا"
        Me.StockGroup1Chk.Size = New System.Drawing.Size(267, 21)
        Me.StockGroup1Chk.StyleController = Me.MainLayout
        Me.StockGroup1Chk.TabIndex = 14
        '
        'AutoSyncProgressBar
        '
        Me.AutoSyncProgressBar.Location = New System.Drawing.Point(24, 523)
        Me.AutoSyncProgressBar.Name = "AutoSyncProgressBar"
        Me.AutoSyncProgressBar.Properties.AutoHeight = True
        Me.AutoSyncProgressBar.Properties.ShowTitle = True
        Me.AutoSyncProgressBar.Size = New System.Drawing.Size(1479, 22)
        Me.AutoSyncProgressBar.StyleController = Me.MainLayout
        Me.AutoSyncProgressBar.TabIndex = 13
        '
        'ReSendBtn
        '
        Me.ReSendBtn.ImageOptions.Image = CType(resources.GetObject("ReSendBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.ReSendBtn.Location = New System.Drawing.Point(788, 395)
        Me.ReSendBtn.Name = "ReSendBtn"
        Me.ReSendBtn.Size = New System.Drawing.Size(703, 36)
        Me.ReSendBtn.StyleController = Me.MainLayout
        Me.ReSendBtn.TabIndex = 12
        Me.ReSendBtn.Text = "تنظیم جهت ارسال مجدد اطلاعات"
        '
        'StartSyncBTN
        '
        Me.StartSyncBTN.ImageOptions.Image = CType(resources.GetObject("StartSyncBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.StartSyncBTN.Location = New System.Drawing.Point(24, 547)
        Me.StartSyncBTN.Name = "StartSyncBTN"
        Me.StartSyncBTN.Size = New System.Drawing.Size(1479, 36)
        Me.StartSyncBTN.StyleController = Me.MainLayout
        Me.StartSyncBTN.TabIndex = 11
        Me.StartSyncBTN.Text = "همگام سازی اطلاعات"
        '
        'SaveKeyBtn
        '
        Me.SaveKeyBtn.ImageOptions.Image = CType(resources.GetObject("SaveKeyBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveKeyBtn.Location = New System.Drawing.Point(788, 207)
        Me.SaveKeyBtn.Name = "SaveKeyBtn"
        Me.SaveKeyBtn.Size = New System.Drawing.Size(703, 36)
        Me.SaveKeyBtn.StyleController = Me.MainLayout
        Me.SaveKeyBtn.TabIndex = 10
        Me.SaveKeyBtn.Text = "ذخیره"
        '
        'UrlBox
        '
        Me.UrlBox.Location = New System.Drawing.Point(1097, 181)
        Me.UrlBox.Name = "UrlBox"
        Me.UrlBox.Size = New System.Drawing.Size(243, 22)
        Me.UrlBox.StyleController = Me.MainLayout
        Me.UrlBox.TabIndex = 9
        '
        'SecretKeyBox
        '
        Me.SecretKeyBox.Location = New System.Drawing.Point(788, 155)
        Me.SecretKeyBox.Name = "SecretKeyBox"
        Me.SecretKeyBox.Size = New System.Drawing.Size(552, 22)
        Me.SecretKeyBox.StyleController = Me.MainLayout
        Me.SecretKeyBox.TabIndex = 8
        '
        'ApiKeyBox
        '
        Me.ApiKeyBox.Location = New System.Drawing.Point(788, 129)
        Me.ApiKeyBox.Name = "ApiKeyBox"
        Me.ApiKeyBox.Size = New System.Drawing.Size(552, 22)
        Me.ApiKeyBox.StyleController = Me.MainLayout
        Me.ApiKeyBox.TabIndex = 7
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(36, 181)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Properties.ShowTitle = True
        Me.ProgressBar.Size = New System.Drawing.Size(724, 20)
        Me.ProgressBar.StyleController = Me.MainLayout
        Me.ProgressBar.TabIndex = 6
        '
        'ImageConvertBtn
        '
        Me.ImageConvertBtn.Location = New System.Drawing.Point(36, 205)
        Me.ImageConvertBtn.Name = "ImageConvertBtn"
        Me.ImageConvertBtn.Size = New System.Drawing.Size(724, 27)
        Me.ImageConvertBtn.StyleController = Me.MainLayout
        Me.ImageConvertBtn.TabIndex = 5
        Me.ImageConvertBtn.Text = "ذخیره تصاویر کالا "
        '
        'UserNameBox
        '
        Me.UserNameBox.Location = New System.Drawing.Point(36, 129)
        Me.UserNameBox.Name = "UserNameBox"
        Me.UserNameBox.Size = New System.Drawing.Size(573, 22)
        Me.UserNameBox.StyleController = Me.MainLayout
        Me.UserNameBox.TabIndex = 4
        '
        'btnTemporaryGroupHelp
        '
        Me.btnTemporaryGroupHelp.ImageOptions.Image = CType(resources.GetObject("btnTemporaryGroupHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTemporaryGroupHelp.Location = New System.Drawing.Point(1034, 53)
        Me.btnTemporaryGroupHelp.Name = "btnTemporaryGroupHelp"
        Me.btnTemporaryGroupHelp.Size = New System.Drawing.Size(143, 36)
        Me.btnTemporaryGroupHelp.StyleController = Me.MainLayout
        Me.btnTemporaryGroupHelp.TabIndex = 49
        Me.btnTemporaryGroupHelp.Text = "راهنما"
        '
        'btnRefreshTemporaryGroup
        '
        Me.btnRefreshTemporaryGroup.ImageOptions.Image = CType(resources.GetObject("btnRefreshTemporaryGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRefreshTemporaryGroup.Location = New System.Drawing.Point(1181, 53)
        Me.btnRefreshTemporaryGroup.Name = "btnRefreshTemporaryGroup"
        Me.btnRefreshTemporaryGroup.Size = New System.Drawing.Size(153, 36)
        Me.btnRefreshTemporaryGroup.StyleController = Me.MainLayout
        Me.btnRefreshTemporaryGroup.TabIndex = 48
        Me.btnRefreshTemporaryGroup.Text = "بازخوانی لیست"
        '
        'btnAddTemporaryGroup
        '
        Me.btnAddTemporaryGroup.ImageOptions.Image = CType(resources.GetObject("btnAddTemporaryGroup.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddTemporaryGroup.Location = New System.Drawing.Point(1338, 53)
        Me.btnAddTemporaryGroup.Name = "btnAddTemporaryGroup"
        Me.btnAddTemporaryGroup.Size = New System.Drawing.Size(165, 36)
        Me.btnAddTemporaryGroup.StyleController = Me.MainLayout
        Me.btnAddTemporaryGroup.TabIndex = 47
        Me.btnAddTemporaryGroup.Text = "افزودن گروه موقت جدید"
        '
        'TemporaryGroupGrid
        '
        Me.TemporaryGroupGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TemporaryGroupGrid.Location = New System.Drawing.Point(24, 93)
        Me.TemporaryGroupGrid.MainView = Me.TemporaryGroupView
        Me.TemporaryGroupGrid.Name = "TemporaryGroupGrid"
        Me.TemporaryGroupGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnTemporaryGroupOperation})
        Me.TemporaryGroupGrid.Size = New System.Drawing.Size(1479, 638)
        Me.TemporaryGroupGrid.TabIndex = 45
        Me.TemporaryGroupGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TemporaryGroupView})
        '
        'TemporaryGroupView
        '
        Me.TemporaryGroupView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn34, Me.GridColumn35, Me.GridColumn36, Me.GridColumn37, Me.GridColumn38, Me.GridColumn39, Me.GridColumn41})
        Me.TemporaryGroupView.GridControl = Me.TemporaryGroupGrid
        Me.TemporaryGroupView.Name = "TemporaryGroupView"
        Me.TemporaryGroupView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn34
        '
        Me.GridColumn34.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn34.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn34.Caption = "عملیات"
        Me.GridColumn34.FieldName = "operation"
        Me.GridColumn34.MinWidth = 22
        Me.GridColumn34.Name = "GridColumn34"
        Me.GridColumn34.Visible = True
        Me.GridColumn34.VisibleIndex = 0
        Me.GridColumn34.Width = 80
        '
        'GridColumn35
        '
        Me.GridColumn35.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn35.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn35.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn35.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn35.Caption = "کد"
        Me.GridColumn35.FieldName = "Id"
        Me.GridColumn35.MinWidth = 22
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.OptionsColumn.AllowEdit = False
        Me.GridColumn35.OptionsColumn.AllowFocus = False
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 1
        Me.GridColumn35.Width = 71
        '
        'GridColumn36
        '
        Me.GridColumn36.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn36.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn36.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn36.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn36.Caption = "موقعیت"
        Me.GridColumn36.FieldName = "PositionType"
        Me.GridColumn36.MinWidth = 22
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.OptionsColumn.AllowEdit = False
        Me.GridColumn36.OptionsColumn.AllowFocus = False
        Me.GridColumn36.Visible = True
        Me.GridColumn36.VisibleIndex = 2
        Me.GridColumn36.Width = 116
        '
        'GridColumn37
        '
        Me.GridColumn37.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn37.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn37.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn37.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn37.Caption = "عنوان"
        Me.GridColumn37.FieldName = "Title"
        Me.GridColumn37.MinWidth = 22
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.OptionsColumn.AllowEdit = False
        Me.GridColumn37.OptionsColumn.AllowFocus = False
        Me.GridColumn37.Visible = True
        Me.GridColumn37.VisibleIndex = 3
        Me.GridColumn37.Width = 168
        '
        'GridColumn38
        '
        Me.GridColumn38.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn38.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn38.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn38.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn38.Caption = "توضیحات تصویر"
        Me.GridColumn38.FieldName = "coverImageAlt"
        Me.GridColumn38.MinWidth = 22
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.Visible = True
        Me.GridColumn38.VisibleIndex = 4
        Me.GridColumn38.Width = 281
        '
        'GridColumn39
        '
        Me.GridColumn39.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn39.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn39.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn39.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn39.Caption = "اولویت"
        Me.GridColumn39.FieldName = "Priority"
        Me.GridColumn39.MinWidth = 22
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.OptionsColumn.AllowEdit = False
        Me.GridColumn39.OptionsColumn.AllowFocus = False
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 5
        Me.GridColumn39.Width = 220
        '
        'GridColumn41
        '
        Me.GridColumn41.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn41.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn41.Caption = "فعال"
        Me.GridColumn41.FieldName = "IsActive"
        Me.GridColumn41.MinWidth = 22
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.Visible = True
        Me.GridColumn41.VisibleIndex = 6
        Me.GridColumn41.Width = 67
        '
        'btnTemporaryGroupOperation
        '
        Me.btnTemporaryGroupOperation.AutoHeight = False
        EditorButtonImageOptions8.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "حذف"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        EditorButtonImageOptions9.Image = CType(resources.GetObject("EditorButtonImageOptions9.Image"), System.Drawing.Image)
        ToolTipTitleItem8.Text = "ویرایش"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "ویرایش تصویر و اطلاعات تصویر"
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem6)
        EditorButtonImageOptions10.Image = CType(resources.GetObject("EditorButtonImageOptions10.Image"), System.Drawing.Image)
        ToolTipTitleItem9.Text = "عدم نمایش"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "تصویر مورد نظر غیر فعال گردیده و در اپلیکیشن فروشگاهی نمایش داده نمیشود"
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem7)
        EditorButtonImageOptions11.Image = CType(resources.GetObject("EditorButtonImageOptions11.Image"), System.Drawing.Image)
        ToolTipTitleItem10.Text = "نمایش"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "اسالایدر مورد نظر فعال گردیده و در اپلیکیشن  فروشگاهی نمایش داده میشود"
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem8)
        EditorButtonImageOptions12.Image = CType(resources.GetObject("EditorButtonImageOptions12.Image"), System.Drawing.Image)
        ToolTipTitleItem11.Text = "افزودن کالا"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "میتوانید  از این طریق به گروه موقت خود کالا اضاف کنید"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem9)
        Me.btnTemporaryGroupOperation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "delete", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, SuperToolTip7, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "edit", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, SuperToolTip8, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "deActive", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, SuperToolTip9, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "active", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, SuperToolTip10, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "addgood", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, SuperToolTip11, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnTemporaryGroupOperation.Name = "btnTemporaryGroupOperation"
        '
        'btnImageHelp
        '
        Me.btnImageHelp.ImageOptions.Image = CType(resources.GetObject("btnImageHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImageHelp.Location = New System.Drawing.Point(1108, 53)
        Me.btnImageHelp.Name = "btnImageHelp"
        Me.btnImageHelp.Size = New System.Drawing.Size(133, 36)
        Me.btnImageHelp.StyleController = Me.MainLayout
        Me.btnImageHelp.TabIndex = 50
        Me.btnImageHelp.Text = "راهنما"
        '
        'btnImageListRefresh
        '
        Me.btnImageListRefresh.ImageOptions.Image = CType(resources.GetObject("btnImageListRefresh.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImageListRefresh.Location = New System.Drawing.Point(1245, 53)
        Me.btnImageListRefresh.Name = "btnImageListRefresh"
        Me.btnImageListRefresh.Size = New System.Drawing.Size(120, 36)
        Me.btnImageListRefresh.StyleController = Me.MainLayout
        Me.btnImageListRefresh.TabIndex = 46
        Me.btnImageListRefresh.Text = "بازخوانی لیست"
        '
        'ImageGrid
        '
        Me.ImageGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImageGrid.Location = New System.Drawing.Point(24, 93)
        Me.ImageGrid.MainView = Me.ImageGridView
        Me.ImageGrid.Name = "ImageGrid"
        Me.ImageGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnImageOperation})
        Me.ImageGrid.Size = New System.Drawing.Size(1479, 638)
        Me.ImageGrid.TabIndex = 45
        Me.ImageGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ImageGridView})
        '
        'ImageGridView
        '
        Me.ImageGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn33})
        Me.ImageGridView.GridControl = Me.ImageGrid
        Me.ImageGridView.Name = "ImageGridView"
        Me.ImageGridView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn26
        '
        Me.GridColumn26.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn26.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn26.Caption = "عملیات"
        Me.GridColumn26.FieldName = "operation"
        Me.GridColumn26.MinWidth = 22
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 0
        Me.GridColumn26.Width = 80
        '
        'GridColumn27
        '
        Me.GridColumn27.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn27.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn27.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn27.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn27.Caption = "کد"
        Me.GridColumn27.FieldName = "Id"
        Me.GridColumn27.MinWidth = 22
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.OptionsColumn.AllowEdit = False
        Me.GridColumn27.OptionsColumn.AllowFocus = False
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 1
        Me.GridColumn27.Width = 71
        '
        'GridColumn28
        '
        Me.GridColumn28.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn28.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn28.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn28.Caption = "موقعیت"
        Me.GridColumn28.FieldName = "Position"
        Me.GridColumn28.MinWidth = 22
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.OptionsColumn.AllowEdit = False
        Me.GridColumn28.OptionsColumn.AllowFocus = False
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 2
        Me.GridColumn28.Width = 116
        '
        'GridColumn29
        '
        Me.GridColumn29.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn29.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn29.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn29.Caption = "عنوان"
        Me.GridColumn29.FieldName = "ImageAlt"
        Me.GridColumn29.MinWidth = 22
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.OptionsColumn.AllowEdit = False
        Me.GridColumn29.OptionsColumn.AllowFocus = False
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 3
        Me.GridColumn29.Width = 168
        '
        'GridColumn30
        '
        Me.GridColumn30.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn30.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn30.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn30.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn30.Caption = "لینک تصویر"
        Me.GridColumn30.FieldName = "Image"
        Me.GridColumn30.MinWidth = 22
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 4
        Me.GridColumn30.Width = 281
        '
        'GridColumn31
        '
        Me.GridColumn31.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn31.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn31.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn31.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn31.Caption = "نوع مقصد"
        Me.GridColumn31.FieldName = "DestinationType"
        Me.GridColumn31.MinWidth = 22
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.OptionsColumn.AllowEdit = False
        Me.GridColumn31.OptionsColumn.AllowFocus = False
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 5
        Me.GridColumn31.Width = 220
        '
        'GridColumn32
        '
        Me.GridColumn32.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn32.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn32.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn32.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn32.Caption = "لینک مقصد"
        Me.GridColumn32.FieldName = "DestinationTarget"
        Me.GridColumn32.MinWidth = 22
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.OptionsColumn.AllowEdit = False
        Me.GridColumn32.OptionsColumn.AllowFocus = False
        Me.GridColumn32.Visible = True
        Me.GridColumn32.VisibleIndex = 6
        Me.GridColumn32.Width = 186
        '
        'GridColumn33
        '
        Me.GridColumn33.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn33.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn33.Caption = "فعال"
        Me.GridColumn33.FieldName = "IsActive"
        Me.GridColumn33.MinWidth = 22
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 7
        Me.GridColumn33.Width = 67
        '
        'btnImageOperation
        '
        Me.btnImageOperation.AutoHeight = False
        EditorButtonImageOptions13.Image = CType(resources.GetObject("EditorButtonImageOptions13.Image"), System.Drawing.Image)
        ToolTipTitleItem12.Text = "حذف"
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        EditorButtonImageOptions14.Image = CType(resources.GetObject("EditorButtonImageOptions14.Image"), System.Drawing.Image)
        ToolTipTitleItem13.Text = "ویرایش"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "ویرایش تصویر و اطلاعات تصویر"
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem10)
        EditorButtonImageOptions15.Image = CType(resources.GetObject("EditorButtonImageOptions15.Image"), System.Drawing.Image)
        ToolTipTitleItem14.Text = "عدم نمایش"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "تصویر مورد نظر غیر فعال گردیده و در اپلیکیشن فروشگاهی نمایش داده نمیشود"
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem11)
        EditorButtonImageOptions16.Image = CType(resources.GetObject("EditorButtonImageOptions16.Image"), System.Drawing.Image)
        ToolTipTitleItem15.Text = "نمایش"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "اسالایدر مورد نظر فعال گردیده و در اپلیکیشن  فروشگاهی نمایش داده میشود"
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem12)
        Me.btnImageOperation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "delete", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, SuperToolTip12, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "edit", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, SuperToolTip13, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "deActive", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, SuperToolTip14, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "active", -1, True, True, False, EditorButtonImageOptions16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject61, SerializableAppearanceObject62, SerializableAppearanceObject63, SerializableAppearanceObject64, "", Nothing, SuperToolTip15, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnImageOperation.Name = "btnImageOperation"
        '
        'btnAddImage
        '
        Me.btnAddImage.ImageOptions.Image = CType(resources.GetObject("btnAddImage.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddImage.Location = New System.Drawing.Point(1369, 53)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(134, 36)
        Me.btnAddImage.StyleController = Me.MainLayout
        Me.btnAddImage.TabIndex = 44
        Me.btnAddImage.Text = "افزودن تصویر جدید"
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(24, 384)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(1074, 17)
        Me.LabelControl1.StyleController = Me.MainLayout
        Me.LabelControl1.TabIndex = 38
        Me.LabelControl1.Text = "نسبت تصویر می بایست 16 به 6 باشد . بعنوان مثال 600*1600"
        '
        'DestinationBox
        '
        Me.DestinationBox.Location = New System.Drawing.Point(1102, 105)
        Me.DestinationBox.Name = "DestinationBox"
        Me.DestinationBox.Size = New System.Drawing.Size(250, 22)
        Me.DestinationBox.StyleController = Me.MainLayout
        Me.DestinationBox.TabIndex = 37
        '
        'ImageAltBox
        '
        Me.ImageAltBox.Location = New System.Drawing.Point(1102, 79)
        Me.ImageAltBox.Name = "ImageAltBox"
        Me.ImageAltBox.Size = New System.Drawing.Size(250, 22)
        Me.ImageAltBox.StyleController = Me.MainLayout
        Me.ImageAltBox.TabIndex = 36
        '
        'ValueBox
        '
        Me.ValueBox.Location = New System.Drawing.Point(1102, 53)
        Me.ValueBox.Name = "ValueBox"
        Me.ValueBox.Size = New System.Drawing.Size(250, 22)
        Me.ValueBox.StyleController = Me.MainLayout
        Me.ValueBox.TabIndex = 35
        '
        'SliderPic
        '
        Me.SliderPic.Location = New System.Drawing.Point(24, 73)
        Me.SliderPic.Margin = New System.Windows.Forms.Padding(4)
        Me.SliderPic.Name = "SliderPic"
        Me.SliderPic.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.SliderPic.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.SliderPic.Size = New System.Drawing.Size(1074, 307)
        Me.SliderPic.StyleController = Me.MainLayout
        Me.SliderPic.TabIndex = 34
        '
        'AddSliderBtn
        '
        Me.AddSliderBtn.ImageOptions.Image = CType(resources.GetObject("AddSliderBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.AddSliderBtn.Location = New System.Drawing.Point(1102, 131)
        Me.AddSliderBtn.Margin = New System.Windows.Forms.Padding(4)
        Me.AddSliderBtn.Name = "AddSliderBtn"
        Me.AddSliderBtn.Size = New System.Drawing.Size(401, 36)
        Me.AddSliderBtn.StyleController = Me.MainLayout
        Me.AddSliderBtn.TabIndex = 33
        Me.AddSliderBtn.Text = "ذخیره"
        '
        'SliderListRefreshBtn
        '
        Me.SliderListRefreshBtn.ImageOptions.Image = CType(resources.GetObject("SliderListRefreshBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SliderListRefreshBtn.Location = New System.Drawing.Point(1102, 365)
        Me.SliderListRefreshBtn.Margin = New System.Windows.Forms.Padding(4)
        Me.SliderListRefreshBtn.Name = "SliderListRefreshBtn"
        Me.SliderListRefreshBtn.Size = New System.Drawing.Size(401, 36)
        Me.SliderListRefreshBtn.StyleController = Me.MainLayout
        Me.SliderListRefreshBtn.TabIndex = 30
        Me.SliderListRefreshBtn.Text = "بازخوانی لیست"
        '
        'SliderGrid
        '
        Me.SliderGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.SliderGrid.Location = New System.Drawing.Point(24, 405)
        Me.SliderGrid.MainView = Me.SilderView
        Me.SliderGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.SliderGrid.Name = "SliderGrid"
        Me.SliderGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Buttons})
        Me.SliderGrid.Size = New System.Drawing.Size(1479, 326)
        Me.SliderGrid.TabIndex = 29
        Me.SliderGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.SilderView})
        '
        'SilderView
        '
        Me.SilderView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn8})
        Me.SilderView.DetailHeight = 459
        Me.SilderView.FixedLineWidth = 3
        Me.SilderView.GridControl = Me.SliderGrid
        Me.SilderView.Name = "SilderView"
        Me.SilderView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn7.Caption = "عملیات"
        Me.GridColumn7.FieldName = "operation"
        Me.GridColumn7.MinWidth = 22
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 80
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "کد"
        Me.GridColumn1.FieldName = "id"
        Me.GridColumn1.MinWidth = 22
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 71
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "کلید"
        Me.GridColumn2.FieldName = "key"
        Me.GridColumn2.MinWidth = 22
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 116
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "عنوان"
        Me.GridColumn3.FieldName = "value"
        Me.GridColumn3.MinWidth = 22
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 168
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "لینک تصویر"
        Me.GridColumn4.FieldName = "image"
        Me.GridColumn4.MinWidth = 22
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 281
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "توضیحات تصویر"
        Me.GridColumn5.FieldName = "imageAlt"
        Me.GridColumn5.MinWidth = 22
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        Me.GridColumn5.Width = 220
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "لینک مقصد"
        Me.GridColumn6.FieldName = "destination"
        Me.GridColumn6.MinWidth = 22
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 6
        Me.GridColumn6.Width = 186
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn8.Caption = "فعال"
        Me.GridColumn8.FieldName = "isActive"
        Me.GridColumn8.MinWidth = 22
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 67
        '
        'Buttons
        '
        Me.Buttons.AutoHeight = False
        EditorButtonImageOptions17.Image = CType(resources.GetObject("EditorButtonImageOptions17.Image"), System.Drawing.Image)
        ToolTipTitleItem16.Text = "حذف"
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        EditorButtonImageOptions18.Image = CType(resources.GetObject("EditorButtonImageOptions18.Image"), System.Drawing.Image)
        ToolTipTitleItem17.Text = "عدم نمایش"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "اسلایدر مورد نظر غیر فعال گردیده و اپ فروشگاهی نمایش داده نمیشود"
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem13)
        EditorButtonImageOptions19.Image = CType(resources.GetObject("EditorButtonImageOptions19.Image"), System.Drawing.Image)
        ToolTipTitleItem18.Text = "نمایش"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "اسالایدر مورد نظر فعال گردیده و در اپ فروشگاهی نمایش داده میشود"
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem14)
        Me.Buttons.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "delete", -1, True, True, False, EditorButtonImageOptions17, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject65, SerializableAppearanceObject66, SerializableAppearanceObject67, SerializableAppearanceObject68, "", Nothing, SuperToolTip16, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "deActive", -1, True, True, False, EditorButtonImageOptions18, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject69, SerializableAppearanceObject70, SerializableAppearanceObject71, SerializableAppearanceObject72, "", Nothing, SuperToolTip17, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "active", -1, True, True, False, EditorButtonImageOptions19, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject73, SerializableAppearanceObject74, SerializableAppearanceObject75, SerializableAppearanceObject76, "", Nothing, SuperToolTip18, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.Buttons.Name = "Buttons"
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 399)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup5
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(988, 62)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5})
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem3})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(964, 10)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(964, 10)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1527, 755)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TabbedControlGroup2
        '
        Me.TabbedControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup2.Name = "TabbedControlGroup2"
        Me.TabbedControlGroup2.SelectedTabPage = Me.LayoutControlGroup6
        Me.TabbedControlGroup2.SelectedTabPageIndex = 0
        Me.TabbedControlGroup2.Size = New System.Drawing.Size(1507, 735)
        Me.TabbedControlGroup2.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup6, Me.SliderTab, Me.ProductSettingTab, Me.ImageTab, Me.TemporaryGroupTab})
        '
        'ProductSettingTab
        '
        Me.ProductSettingTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem14, Me.SplitterItem1})
        Me.ProductSettingTab.Location = New System.Drawing.Point(0, 0)
        Me.ProductSettingTab.Name = "ProductSettingTab"
        Me.ProductSettingTab.Size = New System.Drawing.Size(1483, 682)
        Me.ProductSettingTab.Text = "تنظیمات کالا و دسته بندی کالا"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.GoodsGrid
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(1026, 682)
        Me.LayoutControlItem13.Text = "لیست کالا"
        Me.LayoutControlItem13.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.CategoriesGrid
        Me.LayoutControlItem14.Location = New System.Drawing.Point(1041, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(442, 682)
        Me.LayoutControlItem14.Text = "دسته بندی کالا"
        Me.LayoutControlItem14.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(148, 17)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(1026, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 682)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.ServerSettingLay, Me.LayoutControlGroup4, Me.LayoutControlGroup3, Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem23, Me.EmptySpaceItem5, Me.LayoutControlItem10})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(1483, 682)
        Me.LayoutControlGroup6.Text = "همگام سازی و تنظیمات اولیه"
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.StockGroup1Lay, Me.StockGroup2Lay, Me.StockGroup3Lay, Me.StockCategoryLay, Me.GoodsListLay, Me.GoodImagesLay, Me.PersonListLay, Me.LastSyncDateLay, Me.EmptySpaceItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(752, 206)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(731, 224)
        Me.LayoutControlGroup2.Text = "ارسال مجدد اطلاعات در سرور فروشگاه"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.ReSendBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 100)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(707, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'StockGroup1Lay
        '
        Me.StockGroup1Lay.Control = Me.StockGroup1Chk
        Me.StockGroup1Lay.Location = New System.Drawing.Point(436, 0)
        Me.StockGroup1Lay.Name = "StockGroup1Lay"
        Me.StockGroup1Lay.Size = New System.Drawing.Size(271, 25)
        Me.StockGroup1Lay.TextSize = New System.Drawing.Size(0, 0)
        Me.StockGroup1Lay.TextVisible = False
        '
        'StockGroup2Lay
        '
        Me.StockGroup2Lay.Control = Me.StockGroup2Chk
        Me.StockGroup2Lay.Location = New System.Drawing.Point(436, 25)
        Me.StockGroup2Lay.Name = "StockGroup2Lay"
        Me.StockGroup2Lay.Size = New System.Drawing.Size(271, 25)
        Me.StockGroup2Lay.TextSize = New System.Drawing.Size(0, 0)
        Me.StockGroup2Lay.TextVisible = False
        '
        'StockGroup3Lay
        '
        Me.StockGroup3Lay.Control = Me.StockGroup3Chk
        Me.StockGroup3Lay.Location = New System.Drawing.Point(436, 50)
        Me.StockGroup3Lay.Name = "StockGroup3Lay"
        Me.StockGroup3Lay.Size = New System.Drawing.Size(271, 25)
        Me.StockGroup3Lay.TextSize = New System.Drawing.Size(0, 0)
        Me.StockGroup3Lay.TextVisible = False
        '
        'StockCategoryLay
        '
        Me.StockCategoryLay.Control = Me.StockCategoryChk
        Me.StockCategoryLay.Location = New System.Drawing.Point(0, 75)
        Me.StockCategoryLay.Name = "StockCategoryLay"
        Me.StockCategoryLay.Size = New System.Drawing.Size(707, 25)
        Me.StockCategoryLay.TextSize = New System.Drawing.Size(0, 0)
        Me.StockCategoryLay.TextVisible = False
        '
        'GoodsListLay
        '
        Me.GoodsListLay.Control = Me.GoodsListChk
        Me.GoodsListLay.Location = New System.Drawing.Point(0, 0)
        Me.GoodsListLay.Name = "GoodsListLay"
        Me.GoodsListLay.Size = New System.Drawing.Size(436, 25)
        Me.GoodsListLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodsListLay.TextVisible = False
        '
        'GoodImagesLay
        '
        Me.GoodImagesLay.Control = Me.GoodImagesChk
        Me.GoodImagesLay.Location = New System.Drawing.Point(0, 25)
        Me.GoodImagesLay.Name = "GoodImagesLay"
        Me.GoodImagesLay.Size = New System.Drawing.Size(436, 25)
        Me.GoodImagesLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GoodImagesLay.TextVisible = False
        '
        'PersonListLay
        '
        Me.PersonListLay.Control = Me.PersonListChk
        Me.PersonListLay.Location = New System.Drawing.Point(0, 50)
        Me.PersonListLay.Name = "PersonListLay"
        Me.PersonListLay.Size = New System.Drawing.Size(436, 25)
        Me.PersonListLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PersonListLay.TextVisible = False
        '
        'LastSyncDateLay
        '
        Me.LastSyncDateLay.Control = Me.LastSyncDateBox
        Me.LastSyncDateLay.Location = New System.Drawing.Point(0, 150)
        Me.LastSyncDateLay.Name = "LastSyncDateLay"
        Me.LastSyncDateLay.Size = New System.Drawing.Size(707, 26)
        Me.LastSyncDateLay.Text = "تاریخ و زمان آخرین بروزرسانی"
        Me.LastSyncDateLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 140)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(707, 10)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'ServerSettingLay
        '
        Me.ServerSettingLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ApiKeyLay, Me.SecretKeyLay, Me.UrlLay, Me.LayoutControlItem6, Me.TimeSyncLay})
        Me.ServerSettingLay.Location = New System.Drawing.Point(752, 40)
        Me.ServerSettingLay.Name = "ServerSettingLay"
        Me.ServerSettingLay.Size = New System.Drawing.Size(731, 166)
        Me.ServerSettingLay.Text = "تنظیمات سرور"
        '
        'ApiKeyLay
        '
        Me.ApiKeyLay.Control = Me.ApiKeyBox
        Me.ApiKeyLay.Location = New System.Drawing.Point(0, 0)
        Me.ApiKeyLay.Name = "ApiKeyLay"
        Me.ApiKeyLay.Size = New System.Drawing.Size(707, 26)
        Me.ApiKeyLay.Text = "کلید Api"
        Me.ApiKeyLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'SecretKeyLay
        '
        Me.SecretKeyLay.Control = Me.SecretKeyBox
        Me.SecretKeyLay.Location = New System.Drawing.Point(0, 26)
        Me.SecretKeyLay.Name = "SecretKeyLay"
        Me.SecretKeyLay.Size = New System.Drawing.Size(707, 26)
        Me.SecretKeyLay.Text = "کلید امنیتی"
        Me.SecretKeyLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'UrlLay
        '
        Me.UrlLay.Control = Me.UrlBox
        Me.UrlLay.Location = New System.Drawing.Point(309, 52)
        Me.UrlLay.Name = "UrlLay"
        Me.UrlLay.Size = New System.Drawing.Size(398, 26)
        Me.UrlLay.Text = "Url"
        Me.UrlLay.TextSize = New System.Drawing.Size(148, 16)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.SaveKeyBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(707, 40)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'TimeSyncLay
        '
        Me.TimeSyncLay.Control = Me.TimeSyncBox
        Me.TimeSyncLay.Location = New System.Drawing.Point(0, 52)
        Me.TimeSyncLay.Name = "TimeSyncLay"
        Me.TimeSyncLay.Size = New System.Drawing.Size(309, 26)
        Me.TimeSyncLay.Text = "بروز رسانی خودکار(دقیقه)"
        Me.TimeSyncLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UserNameLay, Me.ImagePathLay, Me.LayoutControlItem3, Me.LayoutControlItem2})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(752, 166)
        Me.LayoutControlGroup4.Text = "ذخیره تصاویر کالا"
        '
        'UserNameLay
        '
        Me.UserNameLay.Control = Me.UserNameBox
        Me.UserNameLay.Location = New System.Drawing.Point(0, 0)
        Me.UserNameLay.Name = "UserNameLay"
        Me.UserNameLay.Size = New System.Drawing.Size(728, 26)
        Me.UserNameLay.Text = "شناسه کاربری"
        Me.UserNameLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'ImagePathLay
        '
        Me.ImagePathLay.Control = Me.ImagePathBtn
        Me.ImagePathLay.Location = New System.Drawing.Point(0, 26)
        Me.ImagePathLay.Name = "ImagePathLay"
        Me.ImagePathLay.Size = New System.Drawing.Size(728, 26)
        Me.ImagePathLay.Text = "محل ذخیره"
        Me.ImagePathLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ProgressBar
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(728, 24)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ImageConvertBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 76)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(728, 42)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InsideUrlLay, Me.InsideUserIdLay, Me.InsideUserNameLay, Me.InsideBelroroUserNameLay, Me.LayoutControlItem12, Me.InsideApiKeyLay, Me.InsideBelroroPasswordLay})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 206)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(752, 224)
        Me.LayoutControlGroup3.Text = "تنظیمات سرور داخلی"
        '
        'InsideUrlLay
        '
        Me.InsideUrlLay.Control = Me.InsideUrlBox
        Me.InsideUrlLay.Location = New System.Drawing.Point(0, 0)
        Me.InsideUrlLay.Name = "InsideUrlLay"
        Me.InsideUrlLay.Size = New System.Drawing.Size(728, 26)
        Me.InsideUrlLay.Text = "آدرس سرور داخلی"
        Me.InsideUrlLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'InsideUserIdLay
        '
        Me.InsideUserIdLay.Control = Me.InsideUserIdBox
        Me.InsideUserIdLay.Location = New System.Drawing.Point(0, 26)
        Me.InsideUserIdLay.Name = "InsideUserIdLay"
        Me.InsideUserIdLay.Size = New System.Drawing.Size(728, 26)
        Me.InsideUserIdLay.Text = "کد کاربری وب سایت"
        Me.InsideUserIdLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'InsideUserNameLay
        '
        Me.InsideUserNameLay.Control = Me.InsideUserNameBox
        Me.InsideUserNameLay.Location = New System.Drawing.Point(0, 52)
        Me.InsideUserNameLay.Name = "InsideUserNameLay"
        Me.InsideUserNameLay.Size = New System.Drawing.Size(728, 26)
        Me.InsideUserNameLay.Text = "کد اشتراک"
        Me.InsideUserNameLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'InsideBelroroUserNameLay
        '
        Me.InsideBelroroUserNameLay.Control = Me.InsideBelroroUserNameBox
        Me.InsideBelroroUserNameLay.Location = New System.Drawing.Point(310, 104)
        Me.InsideBelroroUserNameLay.Name = "InsideBelroroUserNameLay"
        Me.InsideBelroroUserNameLay.Size = New System.Drawing.Size(418, 26)
        Me.InsideBelroroUserNameLay.Text = "نام کاربر حسابداری"
        Me.InsideBelroroUserNameLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.InsideServerInfoSaveBtn
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 130)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(728, 46)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'InsideApiKeyLay
        '
        Me.InsideApiKeyLay.Control = Me.InsideApiKeyBox
        Me.InsideApiKeyLay.Location = New System.Drawing.Point(0, 78)
        Me.InsideApiKeyLay.Name = "InsideApiKeyLay"
        Me.InsideApiKeyLay.Size = New System.Drawing.Size(728, 26)
        Me.InsideApiKeyLay.Text = "کلید Api"
        Me.InsideApiKeyLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'InsideBelroroPasswordLay
        '
        Me.InsideBelroroPasswordLay.Control = Me.InsideBelroroPasswordBox
        Me.InsideBelroroPasswordLay.Location = New System.Drawing.Point(0, 104)
        Me.InsideBelroroPasswordLay.Name = "InsideBelroroPasswordLay"
        Me.InsideBelroroPasswordLay.Size = New System.Drawing.Size(310, 26)
        Me.InsideBelroroPasswordLay.Text = "پسوورد حسابداری"
        Me.InsideBelroroPasswordLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.StartSyncBTN
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 494)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1483, 188)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.AutoSyncProgressBar
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 470)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1483, 24)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.btneShopSettingHelp
        Me.LayoutControlItem23.Location = New System.Drawing.Point(1357, 0)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(126, 40)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(1357, 40)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'SliderTab
        '
        Me.SliderTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.SliderImageLay, Me.LayoutControlItem9, Me.ValueLay, Me.DestinationLay, Me.ImageAltLay, Me.LayoutControlItem11, Me.LayoutControlItem8, Me.EmptySpaceItem1})
        Me.SliderTab.Location = New System.Drawing.Point(0, 0)
        Me.SliderTab.Name = "SliderTab"
        Me.SliderTab.Size = New System.Drawing.Size(1483, 682)
        Me.SliderTab.Text = "تنظیمات اسلایدر"
        Me.SliderTab.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.SliderGrid
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 352)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(1483, 330)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'SliderImageLay
        '
        Me.SliderImageLay.Control = Me.SliderPic
        Me.SliderImageLay.Location = New System.Drawing.Point(0, 0)
        Me.SliderImageLay.Name = "SliderImageLay"
        Me.SliderImageLay.Size = New System.Drawing.Size(1078, 331)
        Me.SliderImageLay.Text = "تصویر"
        Me.SliderImageLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.SliderImageLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.LabelControl1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 331)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1078, 21)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'ValueLay
        '
        Me.ValueLay.Control = Me.ValueBox
        Me.ValueLay.Location = New System.Drawing.Point(1078, 0)
        Me.ValueLay.Name = "ValueLay"
        Me.ValueLay.Size = New System.Drawing.Size(405, 26)
        Me.ValueLay.Text = "عنوان"
        Me.ValueLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'DestinationLay
        '
        Me.DestinationLay.Control = Me.DestinationBox
        Me.DestinationLay.Location = New System.Drawing.Point(1078, 52)
        Me.DestinationLay.Name = "DestinationLay"
        Me.DestinationLay.Size = New System.Drawing.Size(405, 26)
        Me.DestinationLay.Text = "لینک مقصد"
        Me.DestinationLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'ImageAltLay
        '
        Me.ImageAltLay.Control = Me.ImageAltBox
        Me.ImageAltLay.Location = New System.Drawing.Point(1078, 26)
        Me.ImageAltLay.Name = "ImageAltLay"
        Me.ImageAltLay.Size = New System.Drawing.Size(405, 26)
        Me.ImageAltLay.Text = "توضیحات تصویر"
        Me.ImageAltLay.TextSize = New System.Drawing.Size(148, 17)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.AddSliderBtn
        Me.LayoutControlItem11.Location = New System.Drawing.Point(1078, 78)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(405, 40)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.SliderListRefreshBtn
        Me.LayoutControlItem8.Location = New System.Drawing.Point(1078, 312)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(405, 40)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(1078, 118)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(405, 194)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'ImageTab
        '
        Me.ImageTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem15, Me.EmptySpaceItem7, Me.LayoutControlItem17, Me.LayoutControlItem22})
        Me.ImageTab.Location = New System.Drawing.Point(0, 0)
        Me.ImageTab.Name = "ImageTab"
        Me.ImageTab.Size = New System.Drawing.Size(1483, 682)
        Me.ImageTab.Text = "مدیریت تصاویر"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ImageGrid
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(1483, 642)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.btnAddImage
        Me.LayoutControlItem15.Location = New System.Drawing.Point(1345, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(138, 40)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem7.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.OptionsCustomization.AllowDrag = DevExpress.XtraLayout.ItemDragDropMode.Disable
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(1084, 40)
        Me.EmptySpaceItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.btnImageListRefresh
        Me.LayoutControlItem17.Location = New System.Drawing.Point(1221, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(124, 40)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.btnImageHelp
        Me.LayoutControlItem22.Location = New System.Drawing.Point(1084, 0)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(137, 40)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'TemporaryGroupTab
        '
        Me.TemporaryGroupTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.EmptySpaceItem4})
        Me.TemporaryGroupTab.Location = New System.Drawing.Point(0, 0)
        Me.TemporaryGroupTab.Name = "TemporaryGroupTab"
        Me.TemporaryGroupTab.Size = New System.Drawing.Size(1483, 682)
        Me.TemporaryGroupTab.Text = "گروه های موقت کالا"
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.TemporaryGroupGrid
        Me.LayoutControlItem18.CustomizationFormText = "LayoutControlItem16"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.OptionsPrint.AppearanceItemCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.LayoutControlItem18.OptionsPrint.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem18.Size = New System.Drawing.Size(1483, 642)
        Me.LayoutControlItem18.Text = "LayoutControlItem16"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.btnAddTemporaryGroup
        Me.LayoutControlItem19.Location = New System.Drawing.Point(1314, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(169, 40)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.btnRefreshTemporaryGroup
        Me.LayoutControlItem20.Location = New System.Drawing.Point(1157, 0)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(157, 40)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.btnTemporaryGroupHelp
        Me.LayoutControlItem21.Location = New System.Drawing.Point(1010, 0)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(147, 40)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(1010, 40)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'ConvertImageBW
        '
        Me.ConvertImageBW.WorkerReportsProgress = True
        '
        'AutoSyncBGWorker
        '
        Me.AutoSyncBGWorker.WorkerReportsProgress = True
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DiscountCoupenBtn
        '
        Me.DiscountCoupenBtn.ImageOptions.Image = CType(resources.GetObject("DiscountCoupenBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.DiscountCoupenBtn.Location = New System.Drawing.Point(24, 483)
        Me.DiscountCoupenBtn.Name = "DiscountCoupenBtn"
        Me.DiscountCoupenBtn.Size = New System.Drawing.Size(1479, 36)
        Me.DiscountCoupenBtn.StyleController = Me.MainLayout
        Me.DiscountCoupenBtn.TabIndex = 52
        Me.DiscountCoupenBtn.Text = "مدیریت کوپن های تخفیف"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.DiscountCoupenBtn
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 430)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1483, 40)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'eShopSettingForm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1527, 755)
        Me.Controls.Add(Me.MainLayout)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "eShopSettingForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tag = "28"
        Me.Text = "تنظیمات فروشگاه اینترنتی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.CategoriesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoriesButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastSyncDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeSyncBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImagePathBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideApiKeyBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideBelroroUserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideBelroroPasswordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUserIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUrlBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonListChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodImagesChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsListChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockCategoryChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup3Chk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup2Chk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup1Chk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoSyncProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UrlBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecretKeyBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApiKeyBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TemporaryGroupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TemporaryGroupView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnTemporaryGroupOperation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnImageOperation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinationBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageAltBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SliderPic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SliderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SilderView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Buttons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductSettingTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockGroup3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockCategoryLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsListLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodImagesLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonListLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastSyncDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServerSettingLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApiKeyLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecretKeyLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UrlLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeSyncLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImagePathLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUrlLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUserIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideUserNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideBelroroUserNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideApiKeyLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsideBelroroPasswordLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SliderTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SliderImageLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinationLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageAltLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TemporaryGroupTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
