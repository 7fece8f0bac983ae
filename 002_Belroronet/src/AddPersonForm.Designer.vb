Partial Class AddPersonForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddPersonForm))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemGridGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AddPersonLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.IsDistributorCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.CostMountlyGrid = New DevExpress.XtraGrid.GridControl()
        Me.CostMountlyView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTrackBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemTrackBar()
        Me.RepositoryItemMarqueeProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.RepositoryItemProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.ActivityGrid = New DevExpress.XtraGrid.GridControl()
        Me.ActivityView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colISActive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActivityPer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTrackBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemTrackBar()
        Me.RepositoryItemMarqueeProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.SendWelComMsgCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.BranchContactBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.InsertToCustomerClubCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.ResumeBox = New DevExpress.XtraEditors.MemoEdit()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.BranchGrid = New DevExpress.XtraGrid.GridControl()
        Me.BranchView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBranchName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.CreditsGrid = New DevExpress.XtraGrid.GridControl()
        Me.CreditsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.CustomerKindCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.CommercialCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.CreditBOX = New DevExpress.XtraEditors.TextEdit()
        Me.RepetPassTXT = New DevExpress.XtraEditors.TextEdit()
        Me.Group2Grid = New DevExpress.XtraGrid.GridControl()
        Me.Group2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CardNoTXT = New DevExpress.XtraEditors.TextEdit()
        Me.PasTXT = New DevExpress.XtraEditors.TextEdit()
        Me.Group1Grid = New DevExpress.XtraGrid.GridControl()
        Me.Group1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Visitor2SysCodeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.AddContactBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.Visitor1SysCodeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.VisitorBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.Group2CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.ShippBox = New DevExpress.XtraEditors.TextEdit()
        Me.Group1CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.SaghfBox = New DevExpress.XtraEditors.TextEdit()
        Me.MoarefBox = New DevExpress.XtraEditors.TextEdit()
        Me.PersonKindCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.StoreNameBOX = New DevExpress.XtraEditors.TextEdit()
        Me.GheimatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.OutSidePersonCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.CodeHesabBox = New DevExpress.XtraEditors.TextEdit()
        Me.BirthDayTXT = New DevExpress.XtraEditors.TextEdit()
        Me.SecureLevelCMB = New Belroro.net.SecureLevelComboBox()
        Me.IsEmployeeCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.IsDriverCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.TaxPersonKindCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.PersonName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ShopName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PersonKind = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaghfBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group1CMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group2CMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.MoreInformationTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.OutSidePersonCHKLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodeHesabBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GheimatCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BirthDayTXTLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SecureLevelCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MoarefBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ShippBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Visitor1SysCodeCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Visitor2SysCodeCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IsEmployeeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IsDriverLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IsDistributorLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodsGroupTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DiscountCardTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CardNoTXTLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PasTXTLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RepetPassTXTLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CreditManageTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CreditBOXLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommercialCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CustomerKindCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ResumesTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BranchTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ActivitysTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MonthlyCostTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TaxPersonKind = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.RepositoryItemGridGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddPersonLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddPersonLayout.SuspendLayout()
        CType(Me.IsDistributorCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostMountlyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostMountlyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMarqueeProgressBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivityGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivityView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SendWelComMsgCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertToCustomerClubCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResumeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerKindCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommercialCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepetPassTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardNoTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PasTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Visitor2SysCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Visitor1SysCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShippBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaghfBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoarefBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StoreNameBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutSidePersonCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeHesabBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthDayTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecureLevelCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsEmployeeCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsDriverCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxPersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShopName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonKind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaghfBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1CMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2CMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoreInformationTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutSidePersonCHKLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeHesabBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GheimatCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthDayTXTLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecureLevelCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoarefBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShippBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Visitor1SysCodeCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Visitor2SysCodeCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsEmployeeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsDriverLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsDistributorLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsGroupTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiscountCardTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardNoTXTLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PasTXTLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepetPassTXTLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditManageTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditBOXLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommercialCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerKindCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResumesTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BranchTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitysTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthlyCostTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxPersonKind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemGridGroup1
        '
        resources.ApplyResources(Me.RepositoryItemGridGroup1, "RepositoryItemGridGroup1")
        Me.RepositoryItemGridGroup1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemGridGroup1.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemGridGroup1.Name = "RepositoryItemGridGroup1"
        '
        'RepositoryItemGridGroup2
        '
        resources.ApplyResources(Me.RepositoryItemGridGroup2, "RepositoryItemGridGroup2")
        Me.RepositoryItemGridGroup2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemGridGroup2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemGridGroup2.Name = "RepositoryItemGridGroup2"
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.AddPersonLayout
        '
        'AddPersonLayout
        '
        Me.AddPersonLayout.Controls.Add(Me.IsDistributorCHK)
        Me.AddPersonLayout.Controls.Add(Me.CostMountlyGrid)
        Me.AddPersonLayout.Controls.Add(Me.ActivityGrid)
        Me.AddPersonLayout.Controls.Add(Me.SendWelComMsgCHK)
        Me.AddPersonLayout.Controls.Add(Me.BranchContactBTN)
        Me.AddPersonLayout.Controls.Add(Me.InsertToCustomerClubCHK)
        Me.AddPersonLayout.Controls.Add(Me.ResumeBox)
        Me.AddPersonLayout.Controls.Add(Me.SabtBtn)
        Me.AddPersonLayout.Controls.Add(Me.CancelBtn)
        Me.AddPersonLayout.Controls.Add(Me.BranchGrid)
        Me.AddPersonLayout.Controls.Add(Me.CreditsGrid)
        Me.AddPersonLayout.Controls.Add(Me.CustomerKindCMB)
        Me.AddPersonLayout.Controls.Add(Me.CommercialCMB)
        Me.AddPersonLayout.Controls.Add(Me.CreditBOX)
        Me.AddPersonLayout.Controls.Add(Me.RepetPassTXT)
        Me.AddPersonLayout.Controls.Add(Me.Group2Grid)
        Me.AddPersonLayout.Controls.Add(Me.CardNoTXT)
        Me.AddPersonLayout.Controls.Add(Me.PasTXT)
        Me.AddPersonLayout.Controls.Add(Me.Group1Grid)
        Me.AddPersonLayout.Controls.Add(Me.Visitor2SysCodeCMB)
        Me.AddPersonLayout.Controls.Add(Me.AddContactBtn)
        Me.AddPersonLayout.Controls.Add(Me.Visitor1SysCodeCMB)
        Me.AddPersonLayout.Controls.Add(Me.VisitorBTN)
        Me.AddPersonLayout.Controls.Add(Me.Group2CMB)
        Me.AddPersonLayout.Controls.Add(Me.ShippBox)
        Me.AddPersonLayout.Controls.Add(Me.Group1CMB)
        Me.AddPersonLayout.Controls.Add(Me.SaghfBox)
        Me.AddPersonLayout.Controls.Add(Me.MoarefBox)
        Me.AddPersonLayout.Controls.Add(Me.PersonKindCMB)
        Me.AddPersonLayout.Controls.Add(Me.StoreNameBOX)
        Me.AddPersonLayout.Controls.Add(Me.GheimatCMB)
        Me.AddPersonLayout.Controls.Add(Me.NameBox)
        Me.AddPersonLayout.Controls.Add(Me.CommentBox)
        Me.AddPersonLayout.Controls.Add(Me.OutSidePersonCHK)
        Me.AddPersonLayout.Controls.Add(Me.CodeHesabBox)
        Me.AddPersonLayout.Controls.Add(Me.BirthDayTXT)
        Me.AddPersonLayout.Controls.Add(Me.SecureLevelCMB)
        Me.AddPersonLayout.Controls.Add(Me.IsEmployeeCHK)
        Me.AddPersonLayout.Controls.Add(Me.IsDriverCHK)
        Me.AddPersonLayout.Controls.Add(Me.TaxPersonKindCMB)
        resources.ApplyResources(Me.AddPersonLayout, "AddPersonLayout")
        Me.AddPersonLayout.Name = "AddPersonLayout"
        Me.AddPersonLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(919, 139, 812, 500))
        Me.AddPersonLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.AddPersonLayout.OptionsView.EnableIndentsInGroupsWithoutBorders = True
        Me.AddPersonLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.AddPersonLayout.Root = Me.LayoutControlGroup1
        '
        'IsDistributorCHK
        '
        resources.ApplyResources(Me.IsDistributorCHK, "IsDistributorCHK")
        Me.IsDistributorCHK.Name = "IsDistributorCHK"
        Me.IsDistributorCHK.Properties.Caption = resources.GetString("IsDistributorCHK.Properties.Caption")
        Me.IsDistributorCHK.StyleController = Me.AddPersonLayout
        '
        'CostMountlyGrid
        '
        resources.ApplyResources(Me.CostMountlyGrid, "CostMountlyGrid")
        Me.CostMountlyGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("CostMountlyGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.CostMountlyGrid.MainView = Me.CostMountlyView
        Me.CostMountlyGrid.Name = "CostMountlyGrid"
        Me.CostMountlyGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit4, Me.RepositoryItemTrackBar2, Me.RepositoryItemMarqueeProgressBar2, Me.RepositoryItemProgressBar2, Me.RepositoryItemCheckEdit2})
        Me.CostMountlyGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CostMountlyView})
        '
        'CostMountlyView
        '
        Me.CostMountlyView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10})
        Me.CostMountlyView.DetailHeight = 431
        Me.CostMountlyView.GridControl = Me.CostMountlyGrid
        Me.CostMountlyView.Name = "CostMountlyView"
        Me.CostMountlyView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.CostMountlyView.OptionsCustomization.AllowFilter = False
        Me.CostMountlyView.OptionsCustomization.AllowSort = False
        Me.CostMountlyView.OptionsMenu.EnableColumnMenu = False
        Me.CostMountlyView.OptionsMenu.EnableFooterMenu = False
        Me.CostMountlyView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CostMountlyView.OptionsNavigation.EnterMoveNextColumn = True
        Me.CostMountlyView.OptionsNavigation.UseTabKey = False
        Me.CostMountlyView.OptionsView.ShowDetailButtons = False
        Me.CostMountlyView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn7.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn7, "GridColumn7")
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.GridColumn7.FieldName = "ISActive"
        Me.GridColumn7.MinWidth = 23
        Me.GridColumn7.Name = "GridColumn7"
        '
        'RepositoryItemCheckEdit2
        '
        resources.ApplyResources(Me.RepositoryItemCheckEdit2, "RepositoryItemCheckEdit2")
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn8, "GridColumn8")
        Me.GridColumn8.FieldName = "Title"
        Me.GridColumn8.MinWidth = 23
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn9, "GridColumn9")
        Me.GridColumn9.FieldName = "QTY"
        Me.GridColumn9.MinWidth = 23
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn10, "GridColumn10")
        Me.GridColumn10.DisplayFormat.FormatString = "c"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn10.FieldName = "Amount"
        Me.GridColumn10.MinWidth = 25
        Me.GridColumn10.Name = "GridColumn10"
        '
        'RepositoryItemTextEdit4
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit4, "RepositoryItemTextEdit4")
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTrackBar2
        '
        Me.RepositoryItemTrackBar2.LabelAppearance.Options.UseTextOptions = True
        Me.RepositoryItemTrackBar2.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTrackBar2.LargeChange = 10
        Me.RepositoryItemTrackBar2.Maximum = 100
        Me.RepositoryItemTrackBar2.Name = "RepositoryItemTrackBar2"
        Me.RepositoryItemTrackBar2.ShowValueToolTip = True
        Me.RepositoryItemTrackBar2.SmallChange = 5
        Me.RepositoryItemTrackBar2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'RepositoryItemMarqueeProgressBar2
        '
        Me.RepositoryItemMarqueeProgressBar2.Name = "RepositoryItemMarqueeProgressBar2"
        '
        'RepositoryItemProgressBar2
        '
        Me.RepositoryItemProgressBar2.EndColor = System.Drawing.Color.Orange
        Me.RepositoryItemProgressBar2.Name = "RepositoryItemProgressBar2"
        Me.RepositoryItemProgressBar2.ShowTitle = True
        Me.RepositoryItemProgressBar2.StartColor = System.Drawing.Color.Orange
        '
        'ActivityGrid
        '
        resources.ApplyResources(Me.ActivityGrid, "ActivityGrid")
        Me.ActivityGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("ActivityGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.ActivityGrid.MainView = Me.ActivityView
        Me.ActivityGrid.Name = "ActivityGrid"
        Me.ActivityGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemTrackBar1, Me.RepositoryItemMarqueeProgressBar1, Me.RepositoryItemProgressBar1, Me.RepositoryItemCheckEdit1})
        Me.ActivityGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ActivityView})
        '
        'ActivityView
        '
        Me.ActivityView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colISActive, Me.GridColumn5, Me.colActivityPer})
        Me.ActivityView.DetailHeight = 431
        Me.ActivityView.GridControl = Me.ActivityGrid
        Me.ActivityView.Name = "ActivityView"
        Me.ActivityView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ActivityView.OptionsCustomization.AllowFilter = False
        Me.ActivityView.OptionsCustomization.AllowSort = False
        Me.ActivityView.OptionsMenu.EnableColumnMenu = False
        Me.ActivityView.OptionsMenu.EnableFooterMenu = False
        Me.ActivityView.OptionsMenu.EnableGroupPanelMenu = False
        Me.ActivityView.OptionsNavigation.EnterMoveNextColumn = True
        Me.ActivityView.OptionsNavigation.UseTabKey = False
        Me.ActivityView.OptionsView.ShowDetailButtons = False
        Me.ActivityView.OptionsView.ShowGroupPanel = False
        '
        'colISActive
        '
        Me.colISActive.AppearanceCell.Options.UseTextOptions = True
        Me.colISActive.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colISActive.AppearanceHeader.Options.UseTextOptions = True
        Me.colISActive.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colISActive, "colISActive")
        Me.colISActive.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colISActive.FieldName = "ISActive"
        Me.colISActive.MinWidth = 23
        Me.colISActive.Name = "colISActive"
        '
        'RepositoryItemCheckEdit1
        '
        resources.ApplyResources(Me.RepositoryItemCheckEdit1, "RepositoryItemCheckEdit1")
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.FieldName = "Activity"
        Me.GridColumn5.MinWidth = 23
        Me.GridColumn5.Name = "GridColumn5"
        '
        'colActivityPer
        '
        Me.colActivityPer.AppearanceHeader.Options.UseTextOptions = True
        Me.colActivityPer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colActivityPer, "colActivityPer")
        Me.colActivityPer.ColumnEdit = Me.RepositoryItemProgressBar1
        Me.colActivityPer.FieldName = "ActivityPer"
        Me.colActivityPer.MinWidth = 23
        Me.colActivityPer.Name = "colActivityPer"
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.EndColor = System.Drawing.Color.Orange
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.ShowTitle = True
        Me.RepositoryItemProgressBar1.StartColor = System.Drawing.Color.Orange
        '
        'RepositoryItemTextEdit2
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit2, "RepositoryItemTextEdit2")
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTrackBar1
        '
        Me.RepositoryItemTrackBar1.LabelAppearance.Options.UseTextOptions = True
        Me.RepositoryItemTrackBar1.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTrackBar1.LargeChange = 10
        Me.RepositoryItemTrackBar1.Maximum = 100
        Me.RepositoryItemTrackBar1.Name = "RepositoryItemTrackBar1"
        Me.RepositoryItemTrackBar1.ShowValueToolTip = True
        Me.RepositoryItemTrackBar1.SmallChange = 5
        Me.RepositoryItemTrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'RepositoryItemMarqueeProgressBar1
        '
        Me.RepositoryItemMarqueeProgressBar1.Name = "RepositoryItemMarqueeProgressBar1"
        '
        'SendWelComMsgCHK
        '
        resources.ApplyResources(Me.SendWelComMsgCHK, "SendWelComMsgCHK")
        Me.SendWelComMsgCHK.Name = "SendWelComMsgCHK"
        Me.SendWelComMsgCHK.Properties.Caption = resources.GetString("SendWelComMsgCHK.Properties.Caption")
        Me.SendWelComMsgCHK.StyleController = Me.AddPersonLayout
        '
        'BranchContactBTN
        '
        Me.BranchContactBTN.ImageOptions.Image = My.Resources.Resources.contact21
        resources.ApplyResources(Me.BranchContactBTN, "BranchContactBTN")
        Me.BranchContactBTN.Name = "BranchContactBTN"
        Me.BranchContactBTN.StyleController = Me.AddPersonLayout
        '
        'InsertToCustomerClubCHK
        '
        resources.ApplyResources(Me.InsertToCustomerClubCHK, "InsertToCustomerClubCHK")
        Me.InsertToCustomerClubCHK.Name = "InsertToCustomerClubCHK"
        Me.InsertToCustomerClubCHK.Properties.Caption = resources.GetString("InsertToCustomerClubCHK.Properties.Caption")
        Me.InsertToCustomerClubCHK.StyleController = Me.AddPersonLayout
        '
        'ResumeBox
        '
        resources.ApplyResources(Me.ResumeBox, "ResumeBox")
        Me.ResumeBox.Name = "ResumeBox"
        Me.ResumeBox.StyleController = Me.AddPersonLayout
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = CType(resources.GetObject("SabtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.AddPersonLayout
        '
        'BranchGrid
        '
        resources.ApplyResources(Me.BranchGrid, "BranchGrid")
        Me.BranchGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("BranchGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.BranchGrid.MainView = Me.BranchView
        Me.BranchGrid.Name = "BranchGrid"
        Me.BranchGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemButtonEdit1})
        Me.BranchGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BranchView})
        '
        'BranchView
        '
        Me.BranchView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBranchName})
        Me.BranchView.DetailHeight = 431
        Me.BranchView.GridControl = Me.BranchGrid
        Me.BranchView.Name = "BranchView"
        Me.BranchView.OptionsCustomization.AllowFilter = False
        Me.BranchView.OptionsCustomization.AllowSort = False
        Me.BranchView.OptionsMenu.EnableColumnMenu = False
        Me.BranchView.OptionsMenu.EnableFooterMenu = False
        Me.BranchView.OptionsMenu.EnableGroupPanelMenu = False
        Me.BranchView.OptionsNavigation.EnterMoveNextColumn = True
        Me.BranchView.OptionsNavigation.UseTabKey = False
        Me.BranchView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.BranchView.OptionsView.ShowDetailButtons = False
        Me.BranchView.OptionsView.ShowGroupPanel = False
        '
        'colBranchName
        '
        Me.colBranchName.AppearanceCell.Options.UseTextOptions = True
        Me.colBranchName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colBranchName.AppearanceHeader.Options.UseTextOptions = True
        Me.colBranchName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.colBranchName, "colBranchName")
        Me.colBranchName.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colBranchName.FieldName = "BranchName"
        Me.colBranchName.MinWidth = 23
        Me.colBranchName.Name = "colBranchName"
        '
        'RepositoryItemTextEdit1
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit1, "RepositoryItemTextEdit1")
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemButtonEdit1
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit1, "RepositoryItemButtonEdit1")
        EditorButtonImageOptions2.Image = My.Resources.Resources.contact2
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("RepositoryItemButtonEdit1.Buttons1"), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons2"), Integer), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons3"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons4"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons5"), Boolean), EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, SerializableAppearanceObject4, SerializableAppearanceObject5, SerializableAppearanceObject6, resources.GetString("RepositoryItemButtonEdit1.Buttons6"), resources.GetObject("RepositoryItemButtonEdit1.Buttons7"), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons8"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("RepositoryItemButtonEdit1.Buttons9"), DevExpress.Utils.ToolTipAnchor))})
        Me.RepositoryItemButtonEdit1.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemButtonEdit1.ContextImageOptions.Image = CType(resources.GetObject("RepositoryItemButtonEdit1.ContextImageOptions.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'CreditsGrid
        '
        resources.ApplyResources(Me.CreditsGrid, "CreditsGrid")
        Me.CreditsGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("CreditsGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.CreditsGrid.MainView = Me.CreditsView
        Me.CreditsGrid.Name = "CreditsGrid"
        Me.CreditsGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemButtonEdit2})
        Me.CreditsGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CreditsView})
        '
        'CreditsView
        '
        Me.CreditsView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn6})
        Me.CreditsView.DetailHeight = 431
        Me.CreditsView.GridControl = Me.CreditsGrid
        Me.CreditsView.Name = "CreditsView"
        Me.CreditsView.OptionsCustomization.AllowFilter = False
        Me.CreditsView.OptionsCustomization.AllowSort = False
        Me.CreditsView.OptionsMenu.EnableColumnMenu = False
        Me.CreditsView.OptionsMenu.EnableFooterMenu = False
        Me.CreditsView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CreditsView.OptionsNavigation.EnterMoveNextColumn = True
        Me.CreditsView.OptionsNavigation.UseTabKey = False
        Me.CreditsView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.CreditsView.OptionsView.ShowDetailButtons = False
        Me.CreditsView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn2, "GridColumn2")
        Me.GridColumn2.FieldName = "Title"
        Me.GridColumn2.MinWidth = 23
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.FieldName = "Comment"
        Me.GridColumn6.MinWidth = 23
        Me.GridColumn6.Name = "GridColumn6"
        '
        'RepositoryItemTextEdit3
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit3, "RepositoryItemTextEdit3")
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemButtonEdit2
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit2, "RepositoryItemButtonEdit2")
        EditorButtonImageOptions3.Image = My.Resources.Resources.contact2
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("RepositoryItemButtonEdit2.Buttons1"), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons2"), Integer), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons3"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons4"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons5"), Boolean), EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, SerializableAppearanceObject8, SerializableAppearanceObject9, SerializableAppearanceObject10, resources.GetString("RepositoryItemButtonEdit2.Buttons6"), resources.GetObject("RepositoryItemButtonEdit2.Buttons7"), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons8"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons9"), DevExpress.Utils.ToolTipAnchor))})
        Me.RepositoryItemButtonEdit2.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemButtonEdit2.ContextImageOptions.Image = CType(resources.GetObject("RepositoryItemButtonEdit2.ContextImageOptions.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'CustomerKindCMB
        '
        resources.ApplyResources(Me.CustomerKindCMB, "CustomerKindCMB")
        Me.CustomerKindCMB.EnterMoveNextControl = True
        Me.CustomerKindCMB.Name = "CustomerKindCMB"
        Me.CustomerKindCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.CustomerKindCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CustomerKindCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CustomerKindCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CustomerKindCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.CustomerKindCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CustomerKindCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.CustomerKindCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CustomerKindCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.CustomerKindCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CustomerKindCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CustomerKindCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CustomerKindCMB.Properties.DisplayMember = "Title"
        Me.CustomerKindCMB.Properties.NullText = resources.GetString("CustomerKindCMB.Properties.NullText")
        Me.CustomerKindCMB.Properties.ShowFooter = False
        Me.CustomerKindCMB.Properties.ShowHeader = False
        Me.CustomerKindCMB.Properties.ValueMember = "ID"
        Me.CustomerKindCMB.StyleController = Me.AddPersonLayout
        '
        'CommercialCMB
        '
        resources.ApplyResources(Me.CommercialCMB, "CommercialCMB")
        Me.CommercialCMB.EnterMoveNextControl = True
        Me.CommercialCMB.Name = "CommercialCMB"
        Me.CommercialCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.CommercialCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommercialCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CommercialCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommercialCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.CommercialCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommercialCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.CommercialCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommercialCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.CommercialCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommercialCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CommercialCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CommercialCMB.Properties.DisplayMember = "Title"
        Me.CommercialCMB.Properties.NullText = resources.GetString("CommercialCMB.Properties.NullText")
        Me.CommercialCMB.Properties.ShowFooter = False
        Me.CommercialCMB.Properties.ShowHeader = False
        Me.CommercialCMB.Properties.ValueMember = "ID"
        Me.CommercialCMB.StyleController = Me.AddPersonLayout
        '
        'CreditBOX
        '
        resources.ApplyResources(Me.CreditBOX, "CreditBOX")
        Me.CreditBOX.EnterMoveNextControl = True
        Me.CreditBOX.Name = "CreditBOX"
        Me.CreditBOX.Properties.Mask.BeepOnError = CType(resources.GetObject("CreditBOX.Properties.Mask.BeepOnError"), Boolean)
        Me.CreditBOX.Properties.Mask.EditMask = resources.GetString("CreditBOX.Properties.Mask.EditMask")
        Me.CreditBOX.Properties.Mask.MaskType = CType(resources.GetObject("CreditBOX.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CreditBOX.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CreditBOX.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CreditBOX.StyleController = Me.AddPersonLayout
        '
        'RepetPassTXT
        '
        resources.ApplyResources(Me.RepetPassTXT, "RepetPassTXT")
        Me.RepetPassTXT.Name = "RepetPassTXT"
        Me.RepetPassTXT.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.RepetPassTXT.StyleController = Me.AddPersonLayout
        '
        'Group2Grid
        '
        Me.Group2Grid.EmbeddedNavigator.Margin = CType(resources.GetObject("Group2Grid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.Group2Grid, "Group2Grid")
        Me.Group2Grid.MainView = Me.Group2View
        Me.Group2Grid.Name = "Group2Grid"
        Me.Group2Grid.TabStop = False
        Me.Group2Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Group2View})
        '
        'Group2View
        '
        Me.Group2View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.Group2View.DetailHeight = 431
        Me.Group2View.GridControl = Me.Group2Grid
        Me.Group2View.Name = "Group2View"
        Me.Group2View.OptionsCustomization.AllowFilter = False
        Me.Group2View.OptionsCustomization.AllowSort = False
        Me.Group2View.OptionsMenu.EnableColumnMenu = False
        Me.Group2View.OptionsMenu.EnableFooterMenu = False
        Me.Group2View.OptionsMenu.EnableGroupPanelMenu = False
        Me.Group2View.OptionsNavigation.AutoFocusNewRow = True
        Me.Group2View.OptionsNavigation.EnterMoveNextColumn = True
        Me.Group2View.OptionsNavigation.UseTabKey = False
        Me.Group2View.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.Group2View.OptionsView.ShowDetailButtons = False
        Me.Group2View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemGridGroup2
        Me.GridColumn1.FieldName = "GoodGroup2Code"
        Me.GridColumn1.MinWidth = 23
        Me.GridColumn1.Name = "GridColumn1"
        '
        'CardNoTXT
        '
        resources.ApplyResources(Me.CardNoTXT, "CardNoTXT")
        Me.CardNoTXT.Name = "CardNoTXT"
        Me.CardNoTXT.StyleController = Me.AddPersonLayout
        '
        'PasTXT
        '
        resources.ApplyResources(Me.PasTXT, "PasTXT")
        Me.PasTXT.Name = "PasTXT"
        Me.PasTXT.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.PasTXT.StyleController = Me.AddPersonLayout
        '
        'Group1Grid
        '
        Me.Group1Grid.EmbeddedNavigator.Margin = CType(resources.GetObject("Group1Grid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.Group1Grid, "Group1Grid")
        Me.Group1Grid.MainView = Me.Group1View
        Me.Group1Grid.Name = "Group1Grid"
        Me.Group1Grid.TabStop = False
        Me.Group1Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Group1View})
        '
        'Group1View
        '
        Me.Group1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3})
        Me.Group1View.DetailHeight = 431
        Me.Group1View.GridControl = Me.Group1Grid
        Me.Group1View.Name = "Group1View"
        Me.Group1View.OptionsCustomization.AllowFilter = False
        Me.Group1View.OptionsCustomization.AllowSort = False
        Me.Group1View.OptionsMenu.EnableColumnMenu = False
        Me.Group1View.OptionsMenu.EnableFooterMenu = False
        Me.Group1View.OptionsMenu.EnableGroupPanelMenu = False
        Me.Group1View.OptionsNavigation.AutoFocusNewRow = True
        Me.Group1View.OptionsNavigation.EnterMoveNextColumn = True
        Me.Group1View.OptionsNavigation.UseTabKey = False
        Me.Group1View.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.Group1View.OptionsView.ShowDetailButtons = False
        Me.Group1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemGridGroup1
        Me.GridColumn3.FieldName = "GoodGroup1Code"
        Me.GridColumn3.MinWidth = 23
        Me.GridColumn3.Name = "GridColumn3"
        '
        'Visitor2SysCodeCMB
        '
        resources.ApplyResources(Me.Visitor2SysCodeCMB, "Visitor2SysCodeCMB")
        Me.Visitor2SysCodeCMB.EnterMoveNextControl = True
        Me.Visitor2SysCodeCMB.Name = "Visitor2SysCodeCMB"
        Me.Visitor2SysCodeCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Visitor2SysCodeCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2SysCodeCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Visitor2SysCodeCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2SysCodeCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Visitor2SysCodeCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2SysCodeCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.Visitor2SysCodeCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2SysCodeCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Visitor2SysCodeCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2SysCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Visitor2SysCodeCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Visitor2SysCodeCMB.Properties.DisplayMember = "Title"
        Me.Visitor2SysCodeCMB.Properties.NullText = resources.GetString("Visitor2SysCodeCMB.Properties.NullText")
        Me.Visitor2SysCodeCMB.Properties.ShowFooter = False
        Me.Visitor2SysCodeCMB.Properties.ShowHeader = False
        Me.Visitor2SysCodeCMB.Properties.ValueMember = "AccountSysCode"
        Me.Visitor2SysCodeCMB.StyleController = Me.AddPersonLayout
        '
        'AddContactBtn
        '
        Me.AddContactBtn.ImageOptions.Image = CType(resources.GetObject("AddContactBtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.AddContactBtn, "AddContactBtn")
        Me.AddContactBtn.Name = "AddContactBtn"
        Me.AddContactBtn.StyleController = Me.AddPersonLayout
        '
        'Visitor1SysCodeCMB
        '
        resources.ApplyResources(Me.Visitor1SysCodeCMB, "Visitor1SysCodeCMB")
        Me.Visitor1SysCodeCMB.EnterMoveNextControl = True
        Me.Visitor1SysCodeCMB.Name = "Visitor1SysCodeCMB"
        Me.Visitor1SysCodeCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Visitor1SysCodeCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor1SysCodeCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Visitor1SysCodeCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor1SysCodeCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Visitor1SysCodeCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor1SysCodeCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.Visitor1SysCodeCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor1SysCodeCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Visitor1SysCodeCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor1SysCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Visitor1SysCodeCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Visitor1SysCodeCMB.Properties.DisplayMember = "Title"
        Me.Visitor1SysCodeCMB.Properties.NullText = resources.GetString("Visitor1SysCodeCMB.Properties.NullText")
        Me.Visitor1SysCodeCMB.Properties.ShowFooter = False
        Me.Visitor1SysCodeCMB.Properties.ShowHeader = False
        Me.Visitor1SysCodeCMB.Properties.ValueMember = "AccountSysCode"
        Me.Visitor1SysCodeCMB.StyleController = Me.AddPersonLayout
        '
        'VisitorBTN
        '
        Me.VisitorBTN.ImageOptions.Image = CType(resources.GetObject("VisitorBTN.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.VisitorBTN, "VisitorBTN")
        Me.VisitorBTN.Name = "VisitorBTN"
        Me.VisitorBTN.StyleController = Me.AddPersonLayout
        '
        'Group2CMB
        '
        resources.ApplyResources(Me.Group2CMB, "Group2CMB")
        Me.Group2CMB.EnterMoveNextControl = True
        Me.Group2CMB.Name = "Group2CMB"
        Me.Group2CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group2CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group2CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Group2CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Group2CMB.Properties.DisplayMember = "GroupName"
        Me.Group2CMB.Properties.NullText = resources.GetString("Group2CMB.Properties.NullText")
        Me.Group2CMB.Properties.ShowFooter = False
        Me.Group2CMB.Properties.ShowHeader = False
        Me.Group2CMB.Properties.ValueMember = "GroupId"
        Me.Group2CMB.StyleController = Me.AddPersonLayout
        '
        'ShippBox
        '
        resources.ApplyResources(Me.ShippBox, "ShippBox")
        Me.ShippBox.EnterMoveNextControl = True
        Me.ShippBox.Name = "ShippBox"
        Me.ShippBox.StyleController = Me.AddPersonLayout
        '
        'Group1CMB
        '
        resources.ApplyResources(Me.Group1CMB, "Group1CMB")
        Me.Group1CMB.EnterMoveNextControl = True
        Me.Group1CMB.Name = "Group1CMB"
        Me.Group1CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group1CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Group1CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Group1CMB.Properties.DisplayMember = "GroupName"
        Me.Group1CMB.Properties.NullText = resources.GetString("Group1CMB.Properties.NullText")
        Me.Group1CMB.Properties.ShowFooter = False
        Me.Group1CMB.Properties.ShowHeader = False
        Me.Group1CMB.Properties.ValueMember = "GroupId"
        Me.Group1CMB.StyleController = Me.AddPersonLayout
        '
        'SaghfBox
        '
        resources.ApplyResources(Me.SaghfBox, "SaghfBox")
        Me.SaghfBox.EnterMoveNextControl = True
        Me.SaghfBox.Name = "SaghfBox"
        Me.SaghfBox.Properties.Mask.BeepOnError = CType(resources.GetObject("SaghfBox.Properties.Mask.BeepOnError"), Boolean)
        Me.SaghfBox.Properties.Mask.EditMask = resources.GetString("SaghfBox.Properties.Mask.EditMask")
        Me.SaghfBox.Properties.Mask.MaskType = CType(resources.GetObject("SaghfBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SaghfBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SaghfBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SaghfBox.StyleController = Me.AddPersonLayout
        '
        'MoarefBox
        '
        resources.ApplyResources(Me.MoarefBox, "MoarefBox")
        Me.MoarefBox.EnterMoveNextControl = True
        Me.MoarefBox.Name = "MoarefBox"
        Me.MoarefBox.StyleController = Me.AddPersonLayout
        '
        'PersonKindCMB
        '
        resources.ApplyResources(Me.PersonKindCMB, "PersonKindCMB")
        Me.PersonKindCMB.EnterMoveNextControl = True
        Me.PersonKindCMB.Name = "PersonKindCMB"
        Me.PersonKindCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PersonKindCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PersonKindCMB.Properties.DisplayMember = "Kind"
        Me.PersonKindCMB.Properties.NullText = resources.GetString("PersonKindCMB.Properties.NullText")
        Me.PersonKindCMB.Properties.ShowFooter = False
        Me.PersonKindCMB.Properties.ShowHeader = False
        Me.PersonKindCMB.Properties.ValueMember = "ID"
        Me.PersonKindCMB.StyleController = Me.AddPersonLayout
        '
        'StoreNameBOX
        '
        resources.ApplyResources(Me.StoreNameBOX, "StoreNameBOX")
        Me.StoreNameBOX.EnterMoveNextControl = True
        Me.StoreNameBOX.Name = "StoreNameBOX"
        Me.StoreNameBOX.StyleController = Me.AddPersonLayout
        '
        'GheimatCMB
        '
        resources.ApplyResources(Me.GheimatCMB, "GheimatCMB")
        Me.GheimatCMB.EnterMoveNextControl = True
        Me.GheimatCMB.Name = "GheimatCMB"
        Me.GheimatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GheimatCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GheimatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GheimatCMB.StyleController = Me.AddPersonLayout
        '
        'NameBox
        '
        resources.ApplyResources(Me.NameBox, "NameBox")
        Me.NameBox.EnterMoveNextControl = True
        Me.NameBox.Name = "NameBox"
        Me.NameBox.StyleController = Me.AddPersonLayout
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.StyleController = Me.AddPersonLayout
        '
        'OutSidePersonCHK
        '
        resources.ApplyResources(Me.OutSidePersonCHK, "OutSidePersonCHK")
        Me.OutSidePersonCHK.Name = "OutSidePersonCHK"
        Me.OutSidePersonCHK.Properties.Caption = resources.GetString("OutSidePersonCHK.Properties.Caption")
        Me.OutSidePersonCHK.StyleController = Me.AddPersonLayout
        '
        'CodeHesabBox
        '
        resources.ApplyResources(Me.CodeHesabBox, "CodeHesabBox")
        Me.CodeHesabBox.EnterMoveNextControl = True
        Me.CodeHesabBox.Name = "CodeHesabBox"
        Me.CodeHesabBox.Properties.Mask.EditMask = resources.GetString("CodeHesabBox.Properties.Mask.EditMask")
        Me.CodeHesabBox.Properties.Mask.MaskType = CType(resources.GetObject("CodeHesabBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CodeHesabBox.StyleController = Me.AddPersonLayout
        '
        'BirthDayTXT
        '
        resources.ApplyResources(Me.BirthDayTXT, "BirthDayTXT")
        Me.BirthDayTXT.EnterMoveNextControl = True
        Me.BirthDayTXT.Name = "BirthDayTXT"
        Me.BirthDayTXT.Properties.Mask.EditMask = resources.GetString("BirthDayTXT.Properties.Mask.EditMask")
        Me.BirthDayTXT.Properties.Mask.MaskType = CType(resources.GetObject("BirthDayTXT.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.BirthDayTXT.StyleController = Me.AddPersonLayout
        '
        'SecureLevelCMB
        '
        Me.SecureLevelCMB.EnterMoveNextControl = True
        resources.ApplyResources(Me.SecureLevelCMB, "SecureLevelCMB")
        Me.SecureLevelCMB.Name = "SecureLevelCMB"
        Me.SecureLevelCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SecureLevelCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SecureLevelCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SecureLevelCMB.StyleController = Me.AddPersonLayout
        Me.SecureLevelCMB.Value = 0
        '
        'IsEmployeeCHK
        '
        resources.ApplyResources(Me.IsEmployeeCHK, "IsEmployeeCHK")
        Me.IsEmployeeCHK.Name = "IsEmployeeCHK"
        Me.IsEmployeeCHK.Properties.Caption = resources.GetString("IsEmployeeCHK.Properties.Caption")
        Me.IsEmployeeCHK.StyleController = Me.AddPersonLayout
        '
        'IsDriverCHK
        '
        resources.ApplyResources(Me.IsDriverCHK, "IsDriverCHK")
        Me.IsDriverCHK.Name = "IsDriverCHK"
        Me.IsDriverCHK.Properties.Caption = resources.GetString("IsDriverCHK.Properties.Caption")
        Me.IsDriverCHK.StyleController = Me.AddPersonLayout
        '
        'TaxPersonKindCMB
        '
        resources.ApplyResources(Me.TaxPersonKindCMB, "TaxPersonKindCMB")
        Me.TaxPersonKindCMB.EnterMoveNextControl = True
        Me.TaxPersonKindCMB.Name = "TaxPersonKindCMB"
        Me.TaxPersonKindCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.TaxPersonKindCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxPersonKindCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.TaxPersonKindCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxPersonKindCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.TaxPersonKindCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxPersonKindCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.TaxPersonKindCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxPersonKindCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.TaxPersonKindCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TaxPersonKindCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("TaxPersonKindCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.TaxPersonKindCMB.Properties.DisplayMember = "Title"
        Me.TaxPersonKindCMB.Properties.NullText = resources.GetString("TaxPersonKindCMB.Properties.NullText")
        Me.TaxPersonKindCMB.Properties.ShowFooter = False
        Me.TaxPersonKindCMB.Properties.ShowHeader = False
        Me.TaxPersonKindCMB.Properties.ValueMember = "Id"
        Me.TaxPersonKindCMB.StyleController = Me.AddPersonLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.PersonName, Me.ShopName, Me.PersonKind, Me.SaghfBoxLay, Me.Group1CMBLay, Me.Group2CMBLay, Me.TabbedControlGroup1, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.TaxPersonKind})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(641, 627)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'PersonName
        '
        Me.PersonName.Control = Me.NameBox
        Me.PersonName.Location = New System.Drawing.Point(0, 0)
        Me.PersonName.Name = "PersonName"
        Me.PersonName.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.PersonName, "PersonName")
        Me.PersonName.TextSize = New System.Drawing.Size(77, 17)
        '
        'ShopName
        '
        Me.ShopName.Control = Me.StoreNameBOX
        Me.ShopName.Location = New System.Drawing.Point(0, 26)
        Me.ShopName.Name = "ShopName"
        Me.ShopName.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.ShopName, "ShopName")
        Me.ShopName.TextSize = New System.Drawing.Size(77, 17)
        '
        'PersonKind
        '
        Me.PersonKind.Control = Me.PersonKindCMB
        Me.PersonKind.Location = New System.Drawing.Point(0, 52)
        Me.PersonKind.Name = "PersonKind"
        Me.PersonKind.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.PersonKind, "PersonKind")
        Me.PersonKind.TextSize = New System.Drawing.Size(77, 17)
        '
        'SaghfBoxLay
        '
        Me.SaghfBoxLay.Control = Me.SaghfBox
        Me.SaghfBoxLay.Location = New System.Drawing.Point(0, 104)
        Me.SaghfBoxLay.Name = "SaghfBoxLay"
        Me.SaghfBoxLay.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.SaghfBoxLay, "SaghfBoxLay")
        Me.SaghfBoxLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'Group1CMBLay
        '
        Me.Group1CMBLay.Control = Me.Group1CMB
        Me.Group1CMBLay.Location = New System.Drawing.Point(0, 130)
        Me.Group1CMBLay.Name = "Group1CMBLay"
        Me.Group1CMBLay.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.Group1CMBLay, "Group1CMBLay")
        Me.Group1CMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'Group2CMBLay
        '
        Me.Group2CMBLay.Control = Me.Group2CMB
        Me.Group2CMBLay.Location = New System.Drawing.Point(0, 156)
        Me.Group2CMBLay.Name = "Group2CMBLay"
        Me.Group2CMBLay.Size = New System.Drawing.Size(621, 26)
        resources.ApplyResources(Me.Group2CMBLay, "Group2CMBLay")
        Me.Group2CMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 182)
        resources.ApplyResources(Me.TabbedControlGroup1, "TabbedControlGroup1")
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.MoreInformationTab
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(621, 354)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MoreInformationTab, Me.GoodsGroupTab, Me.DiscountCardTab, Me.CreditManageTab, Me.ResumesTab, Me.BranchTab, Me.ActivitysTab, Me.MonthlyCostTab})
        '
        'MoreInformationTab
        '
        Me.MoreInformationTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.OutSidePersonCHKLay, Me.CodeHesabBoxLay, Me.GheimatCMBLay, Me.BirthDayTXTLay, Me.SecureLevelCMBLay, Me.MoarefBoxLay, Me.CommentBoxLay, Me.ShippBoxLay, Me.Visitor1SysCodeCMBLay, Me.Visitor2SysCodeCMBLay, Me.LayoutControlItem1, Me.IsEmployeeLay, Me.IsDriverLay, Me.IsDistributorLay, Me.LayoutControlItem2})
        Me.MoreInformationTab.Location = New System.Drawing.Point(0, 0)
        Me.MoreInformationTab.Name = "MoreInformationTab"
        Me.MoreInformationTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.MoreInformationTab, "MoreInformationTab")
        '
        'OutSidePersonCHKLay
        '
        Me.OutSidePersonCHKLay.Control = Me.OutSidePersonCHK
        Me.OutSidePersonCHKLay.Location = New System.Drawing.Point(0, 0)
        Me.OutSidePersonCHKLay.Name = "OutSidePersonCHKLay"
        Me.OutSidePersonCHKLay.Size = New System.Drawing.Size(597, 25)
        resources.ApplyResources(Me.OutSidePersonCHKLay, "OutSidePersonCHKLay")
        Me.OutSidePersonCHKLay.TextSize = New System.Drawing.Size(0, 0)
        Me.OutSidePersonCHKLay.TextVisible = False
        '
        'CodeHesabBoxLay
        '
        Me.CodeHesabBoxLay.Control = Me.CodeHesabBox
        Me.CodeHesabBoxLay.Location = New System.Drawing.Point(298, 50)
        Me.CodeHesabBoxLay.Name = "CodeHesabBoxLay"
        Me.CodeHesabBoxLay.Size = New System.Drawing.Size(299, 26)
        resources.ApplyResources(Me.CodeHesabBoxLay, "CodeHesabBoxLay")
        Me.CodeHesabBoxLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'GheimatCMBLay
        '
        Me.GheimatCMBLay.Control = Me.GheimatCMB
        Me.GheimatCMBLay.Location = New System.Drawing.Point(0, 50)
        Me.GheimatCMBLay.Name = "GheimatCMBLay"
        Me.GheimatCMBLay.Size = New System.Drawing.Size(298, 26)
        resources.ApplyResources(Me.GheimatCMBLay, "GheimatCMBLay")
        Me.GheimatCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'BirthDayTXTLay
        '
        Me.BirthDayTXTLay.Control = Me.BirthDayTXT
        Me.BirthDayTXTLay.Location = New System.Drawing.Point(298, 76)
        Me.BirthDayTXTLay.Name = "BirthDayTXTLay"
        Me.BirthDayTXTLay.Size = New System.Drawing.Size(299, 26)
        resources.ApplyResources(Me.BirthDayTXTLay, "BirthDayTXTLay")
        Me.BirthDayTXTLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'SecureLevelCMBLay
        '
        Me.SecureLevelCMBLay.Control = Me.SecureLevelCMB
        Me.SecureLevelCMBLay.Location = New System.Drawing.Point(0, 76)
        Me.SecureLevelCMBLay.Name = "SecureLevelCMBLay"
        Me.SecureLevelCMBLay.Size = New System.Drawing.Size(298, 26)
        resources.ApplyResources(Me.SecureLevelCMBLay, "SecureLevelCMBLay")
        Me.SecureLevelCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'MoarefBoxLay
        '
        Me.MoarefBoxLay.Control = Me.MoarefBox
        Me.MoarefBoxLay.Location = New System.Drawing.Point(0, 102)
        Me.MoarefBoxLay.Name = "MoarefBoxLay"
        Me.MoarefBoxLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.MoarefBoxLay, "MoarefBoxLay")
        Me.MoarefBoxLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'CommentBoxLay
        '
        Me.CommentBoxLay.Control = Me.CommentBox
        Me.CommentBoxLay.Location = New System.Drawing.Point(0, 128)
        Me.CommentBoxLay.Name = "CommentBoxLay"
        Me.CommentBoxLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.CommentBoxLay, "CommentBoxLay")
        Me.CommentBoxLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'ShippBoxLay
        '
        Me.ShippBoxLay.Control = Me.ShippBox
        Me.ShippBoxLay.Location = New System.Drawing.Point(0, 154)
        Me.ShippBoxLay.Name = "ShippBoxLay"
        Me.ShippBoxLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.ShippBoxLay, "ShippBoxLay")
        Me.ShippBoxLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'Visitor1SysCodeCMBLay
        '
        Me.Visitor1SysCodeCMBLay.Control = Me.Visitor1SysCodeCMB
        Me.Visitor1SysCodeCMBLay.Location = New System.Drawing.Point(0, 180)
        Me.Visitor1SysCodeCMBLay.Name = "Visitor1SysCodeCMBLay"
        Me.Visitor1SysCodeCMBLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.Visitor1SysCodeCMBLay, "Visitor1SysCodeCMBLay")
        Me.Visitor1SysCodeCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'Visitor2SysCodeCMBLay
        '
        Me.Visitor2SysCodeCMBLay.Control = Me.Visitor2SysCodeCMB
        Me.Visitor2SysCodeCMBLay.Location = New System.Drawing.Point(0, 206)
        Me.Visitor2SysCodeCMBLay.Name = "Visitor2SysCodeCMBLay"
        Me.Visitor2SysCodeCMBLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.Visitor2SysCodeCMBLay, "Visitor2SysCodeCMBLay")
        Me.Visitor2SysCodeCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AddContactBtn
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 232)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(283, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'IsEmployeeLay
        '
        Me.IsEmployeeLay.Control = Me.IsEmployeeCHK
        Me.IsEmployeeLay.Location = New System.Drawing.Point(412, 25)
        Me.IsEmployeeLay.Name = "IsEmployeeLay"
        Me.IsEmployeeLay.Size = New System.Drawing.Size(185, 25)
        resources.ApplyResources(Me.IsEmployeeLay, "IsEmployeeLay")
        Me.IsEmployeeLay.TextSize = New System.Drawing.Size(0, 0)
        Me.IsEmployeeLay.TextVisible = False
        '
        'IsDriverLay
        '
        Me.IsDriverLay.Control = Me.IsDriverCHK
        Me.IsDriverLay.Location = New System.Drawing.Point(215, 25)
        Me.IsDriverLay.Name = "IsDriverLay"
        Me.IsDriverLay.Size = New System.Drawing.Size(197, 25)
        resources.ApplyResources(Me.IsDriverLay, "IsDriverLay")
        Me.IsDriverLay.TextSize = New System.Drawing.Size(0, 0)
        Me.IsDriverLay.TextVisible = False
        '
        'IsDistributorLay
        '
        Me.IsDistributorLay.Control = Me.IsDistributorCHK
        Me.IsDistributorLay.Location = New System.Drawing.Point(0, 25)
        Me.IsDistributorLay.Name = "IsDistributorLay"
        Me.IsDistributorLay.Size = New System.Drawing.Size(215, 25)
        resources.ApplyResources(Me.IsDistributorLay, "IsDistributorLay")
        Me.IsDistributorLay.TextSize = New System.Drawing.Size(0, 0)
        Me.IsDistributorLay.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.VisitorBTN
        Me.LayoutControlItem2.Location = New System.Drawing.Point(283, 232)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(314, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'GoodsGroupTab
        '
        Me.GoodsGroupTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.GoodsGroupTab.Location = New System.Drawing.Point(0, 0)
        Me.GoodsGroupTab.Name = "GoodsGroupTab"
        Me.GoodsGroupTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.GoodsGroupTab, "GoodsGroupTab")
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.Group1Grid
        Me.LayoutControlItem3.Location = New System.Drawing.Point(298, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(299, 272)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.Group2Grid
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(298, 272)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'DiscountCardTab
        '
        Me.DiscountCardTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CardNoTXTLay, Me.PasTXTLay, Me.RepetPassTXTLay})
        Me.DiscountCardTab.Location = New System.Drawing.Point(0, 0)
        Me.DiscountCardTab.Name = "DiscountCardTab"
        Me.DiscountCardTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.DiscountCardTab, "DiscountCardTab")
        '
        'CardNoTXTLay
        '
        Me.CardNoTXTLay.Control = Me.CardNoTXT
        Me.CardNoTXTLay.Location = New System.Drawing.Point(0, 0)
        Me.CardNoTXTLay.Name = "CardNoTXTLay"
        Me.CardNoTXTLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.CardNoTXTLay, "CardNoTXTLay")
        Me.CardNoTXTLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'PasTXTLay
        '
        Me.PasTXTLay.Control = Me.PasTXT
        Me.PasTXTLay.Location = New System.Drawing.Point(0, 26)
        Me.PasTXTLay.Name = "PasTXTLay"
        Me.PasTXTLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.PasTXTLay, "PasTXTLay")
        Me.PasTXTLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'RepetPassTXTLay
        '
        Me.RepetPassTXTLay.Control = Me.RepetPassTXT
        Me.RepetPassTXTLay.Location = New System.Drawing.Point(0, 52)
        Me.RepetPassTXTLay.Name = "RepetPassTXTLay"
        Me.RepetPassTXTLay.Size = New System.Drawing.Size(597, 220)
        resources.ApplyResources(Me.RepetPassTXTLay, "RepetPassTXTLay")
        Me.RepetPassTXTLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'CreditManageTab
        '
        Me.CreditManageTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CreditBOXLay, Me.CommercialCMBLay, Me.CustomerKindCMBLay, Me.LayoutControlItem6})
        Me.CreditManageTab.Location = New System.Drawing.Point(0, 0)
        Me.CreditManageTab.Name = "CreditManageTab"
        Me.CreditManageTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.CreditManageTab, "CreditManageTab")
        '
        'CreditBOXLay
        '
        Me.CreditBOXLay.Control = Me.CreditBOX
        Me.CreditBOXLay.Location = New System.Drawing.Point(0, 0)
        Me.CreditBOXLay.Name = "CreditBOXLay"
        Me.CreditBOXLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.CreditBOXLay, "CreditBOXLay")
        Me.CreditBOXLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'CommercialCMBLay
        '
        Me.CommercialCMBLay.Control = Me.CommercialCMB
        Me.CommercialCMBLay.Location = New System.Drawing.Point(0, 26)
        Me.CommercialCMBLay.Name = "CommercialCMBLay"
        Me.CommercialCMBLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.CommercialCMBLay, "CommercialCMBLay")
        Me.CommercialCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'CustomerKindCMBLay
        '
        Me.CustomerKindCMBLay.Control = Me.CustomerKindCMB
        Me.CustomerKindCMBLay.Location = New System.Drawing.Point(0, 52)
        Me.CustomerKindCMBLay.Name = "CustomerKindCMBLay"
        Me.CustomerKindCMBLay.Size = New System.Drawing.Size(597, 26)
        resources.ApplyResources(Me.CustomerKindCMBLay, "CustomerKindCMBLay")
        Me.CustomerKindCMBLay.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.CreditsGrid
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(597, 194)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'ResumesTab
        '
        Me.ResumesTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7})
        Me.ResumesTab.Location = New System.Drawing.Point(0, 0)
        Me.ResumesTab.Name = "ResumesTab"
        Me.ResumesTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.ResumesTab, "ResumesTab")
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ResumeBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(597, 272)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'BranchTab
        '
        Me.BranchTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.BranchTab.Location = New System.Drawing.Point(0, 0)
        Me.BranchTab.Name = "BranchTab"
        Me.BranchTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.BranchTab, "BranchTab")
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.BranchGrid
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(597, 232)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.BranchContactBTN
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 232)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(597, 40)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'ActivitysTab
        '
        Me.ActivitysTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10})
        Me.ActivitysTab.Location = New System.Drawing.Point(0, 0)
        Me.ActivitysTab.Name = "ActivitysTab"
        Me.ActivitysTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.ActivitysTab, "ActivitysTab")
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.ActivityGrid
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(597, 272)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'MonthlyCostTab
        '
        Me.MonthlyCostTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15})
        Me.MonthlyCostTab.Location = New System.Drawing.Point(0, 0)
        Me.MonthlyCostTab.Name = "MonthlyCostTab"
        Me.MonthlyCostTab.Size = New System.Drawing.Size(597, 272)
        resources.ApplyResources(Me.MonthlyCostTab, "MonthlyCostTab")
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.CostMountlyGrid
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(597, 272)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.InsertToCustomerClubCHK
        Me.LayoutControlItem13.Location = New System.Drawing.Point(135, 561)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(325, 46)
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.SendWelComMsgCHK
        Me.LayoutControlItem14.Location = New System.Drawing.Point(135, 536)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(325, 25)
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.CancelBtn
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 536)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(135, 71)
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.SabtBtn
        Me.LayoutControlItem12.Location = New System.Drawing.Point(460, 536)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(161, 71)
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'TaxPersonKind
        '
        Me.TaxPersonKind.Control = Me.TaxPersonKindCMB
        resources.ApplyResources(Me.TaxPersonKind, "TaxPersonKind")
        Me.TaxPersonKind.Location = New System.Drawing.Point(0, 78)
        Me.TaxPersonKind.Name = "TaxPersonKind"
        Me.TaxPersonKind.OptionsPrint.AppearanceItemCaption.Font = CType(resources.GetObject("resource.Font"), System.Drawing.Font)
        Me.TaxPersonKind.OptionsPrint.AppearanceItemCaption.Options.UseFont = True
        Me.TaxPersonKind.Size = New System.Drawing.Size(621, 26)
        Me.TaxPersonKind.TextSize = New System.Drawing.Size(77, 17)
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn4.FieldName = "ISActive"
        Me.GridColumn4.Name = "GridColumn4"
        '
        'AddPersonForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.AddPersonLayout)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddPersonForm"
        Me.Tag = "8"
        CType(Me.RepositoryItemGridGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddPersonLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddPersonLayout.ResumeLayout(False)
        CType(Me.IsDistributorCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostMountlyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostMountlyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMarqueeProgressBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivityGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivityView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SendWelComMsgCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertToCustomerClubCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResumeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerKindCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommercialCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepetPassTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardNoTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PasTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Visitor2SysCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Visitor1SysCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShippBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaghfBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoarefBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StoreNameBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutSidePersonCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeHesabBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthDayTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecureLevelCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsEmployeeCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsDriverCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxPersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShopName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonKind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaghfBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1CMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2CMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoreInformationTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutSidePersonCHKLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeHesabBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GheimatCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthDayTXTLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecureLevelCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoarefBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShippBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Visitor1SysCodeCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Visitor2SysCodeCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsEmployeeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsDriverLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsDistributorLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsGroupTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiscountCardTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardNoTXTLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PasTXTLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepetPassTXTLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditManageTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditBOXLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommercialCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerKindCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResumesTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BranchTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitysTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthlyCostTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxPersonKind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
