Partial Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FactorForm))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.PersonCommentTXT.Properties.Appearance.BackColor = CType(resources.GetObject("PersonCommentTXT.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.PersonCommentTXT.Properties.Appearance.Options.UseBackColor = True
        Me.PersonCommentTXT.Properties.AutoHeight = CType(resources.GetObject("PersonCommentTXT.Properties.AutoHeight"), Boolean)
        Me.PersonCommentTXT.Properties.Mask.EditMask = resources.GetString("PersonCommentTXT.Properties.Mask.EditMask")
        Me.PersonCommentTXT.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("PersonCommentTXT.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.PersonCommentTXT.Properties.Mask.SaveLiteral = CType(resources.GetObject("PersonCommentTXT.Properties.Mask.SaveLiteral"), Boolean)
        Me.PersonCommentTXT.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("PersonCommentTXT.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.PersonCommentTXT.Properties.ReadOnly = True
        '
        'PersonRemainPNL
        '
        Me.PersonRemainPNL.Controls.Add(Me.GroupControl16)
        resources.ApplyResources(Me.PersonRemainPNL, "PersonRemainPNL")
        Me.PersonRemainPNL.Name = "PersonRemainPNL"
        Me.PersonRemainPNL.Tag = "Account Remain"
        '
        'GroupControl16
        '
        Me.GroupControl16.Controls.Add(Me.AccountRemainTXT)
        resources.ApplyResources(Me.GroupControl16, "GroupControl16")
        Me.GroupControl16.Name = "GroupControl16"
        '
        'AccountRemainTXT
        '
        Me.AccountRemainTXT.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.AccountRemainTXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AccountRemainTXT, "AccountRemainTXT")
        Me.AccountRemainTXT.Name = "AccountRemainTXT"
        '
        'RemainWithInvoicePNL
        '
        Me.RemainWithInvoicePNL.Controls.Add(Me.GroupControl17)
        resources.ApplyResources(Me.RemainWithInvoicePNL, "RemainWithInvoicePNL")
        Me.RemainWithInvoicePNL.Name = "RemainWithInvoicePNL"
        Me.RemainWithInvoicePNL.Tag = "Remain with invoice"
        '
        'GroupControl17
        '
        Me.GroupControl17.Controls.Add(Me.RemainWithThisFactorTXT)
        resources.ApplyResources(Me.GroupControl17, "GroupControl17")
        Me.GroupControl17.Name = "GroupControl17"
        '
        'RemainWithThisFactorTXT
        '
        Me.RemainWithThisFactorTXT.BackColor = System.Drawing.Color.FromArgb(255, 192, 128)
        Me.RemainWithThisFactorTXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.RemainWithThisFactorTXT, "RemainWithThisFactorTXT")
        Me.RemainWithThisFactorTXT.Name = "RemainWithThisFactorTXT"
        '
        'ChequeRemainPNL
        '
        Me.ChequeRemainPNL.Controls.Add(Me.GroupControl18)
        resources.ApplyResources(Me.ChequeRemainPNL, "ChequeRemainPNL")
        Me.ChequeRemainPNL.Name = "ChequeRemainPNL"
        Me.ChequeRemainPNL.Tag = "Cheque Remain"
        '
        'GroupControl18
        '
        Me.GroupControl18.Controls.Add(Me.AccountCheckRemainTxt)
        resources.ApplyResources(Me.GroupControl18, "GroupControl18")
        Me.GroupControl18.Name = "GroupControl18"
        '
        'AccountCheckRemainTxt
        '
        Me.AccountCheckRemainTxt.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.AccountCheckRemainTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.AccountCheckRemainTxt, "AccountCheckRemainTxt")
        Me.AccountCheckRemainTxt.Name = "AccountCheckRemainTxt"
        '
        'VisitorName2PNL
        '
        resources.ApplyResources(Me.VisitorName2PNL, "VisitorName2PNL")
        Me.VisitorName2PNL.Controls.Add(Me.GroupControl19)
        Me.VisitorName2PNL.Name = "VisitorName2PNL"
        Me.VisitorName2PNL.Tag = "Visitor 2 Name"
        '
        'GroupControl19
        '
        Me.GroupControl19.Controls.Add(Me.Visitor2CMB)
        resources.ApplyResources(Me.GroupControl19, "GroupControl19")
        Me.GroupControl19.Name = "GroupControl19"
        '
        'Visitor2CMB
        '
        resources.ApplyResources(Me.Visitor2CMB, "Visitor2CMB")
        Me.Visitor2CMB.EnterMoveNextControl = True
        Me.Visitor2CMB.Name = "Visitor2CMB"
        Me.Visitor2CMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.Visitor2CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Visitor2CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2CMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Visitor2CMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Visitor2CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2CMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Visitor2CMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Visitor2CMB.Properties.AutoHeight = CType(resources.GetObject("Visitor2CMB.Properties.AutoHeight"), Boolean)
        Me.Visitor2CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Visitor2CMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Visitor2CMB.Properties.DisplayMember = "Title"
        Me.Visitor2CMB.Properties.NullText = resources.GetString("Visitor2CMB.Properties.NullText")
        Me.Visitor2CMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Visitor2CMB.Properties.UseCtrlScroll = True
        Me.Visitor2CMB.Properties.ValueMember = "AccountSysCode"
        '
        'VisitorRate2PNL
        '
        Me.VisitorRate2PNL.Controls.Add(Me.GroupControl20)
        resources.ApplyResources(Me.VisitorRate2PNL, "VisitorRate2PNL")
        Me.VisitorRate2PNL.Name = "VisitorRate2PNL"
        Me.VisitorRate2PNL.Tag = "Visitor 2 Percent"
        '
        'GroupControl20
        '
        Me.GroupControl20.Controls.Add(Me.Visitor2PerBox)
        resources.ApplyResources(Me.GroupControl20, "GroupControl20")
        Me.GroupControl20.Name = "GroupControl20"
        '
        'Visitor2PerBox
        '
        resources.ApplyResources(Me.Visitor2PerBox, "Visitor2PerBox")
        Me.Visitor2PerBox.EnterMoveNextControl = True
        Me.Visitor2PerBox.Name = "Visitor2PerBox"
        Me.Visitor2PerBox.Properties.AutoHeight = CType(resources.GetObject("Visitor2PerBox.Properties.AutoHeight"), Boolean)
        Me.Visitor2PerBox.Properties.Mask.EditMask = resources.GetString("Visitor2PerBox.Properties.Mask.EditMask")
        Me.Visitor2PerBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("Visitor2PerBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.Visitor2PerBox.Properties.Mask.MaskType = CType(resources.GetObject("Visitor2PerBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Visitor2PerBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("Visitor2PerBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.Visitor2PerBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("Visitor2PerBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.Visitor2PerBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Visitor2PerBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        '
        'DistributorPNL
        '
        resources.ApplyResources(Me.DistributorPNL, "DistributorPNL")
        Me.DistributorPNL.Controls.Add(Me.GroupControl21)
        Me.DistributorPNL.Name = "DistributorPNL"
        Me.DistributorPNL.Tag = "Distributor Name"
        '
        'GroupControl21
        '
        Me.GroupControl21.Controls.Add(Me.DistributorCMB)
        resources.ApplyResources(Me.GroupControl21, "GroupControl21")
        Me.GroupControl21.Name = "GroupControl21"
        '
        'DistributorCMB
        '
        resources.ApplyResources(Me.DistributorCMB, "DistributorCMB")
        Me.DistributorCMB.EnterMoveNextControl = True
        Me.DistributorCMB.Name = "DistributorCMB"
        Me.DistributorCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DistributorCMB.Properties.AutoHeight = CType(resources.GetObject("DistributorCMB.Properties.AutoHeight"), Boolean)
        Me.DistributorCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DistributorCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DistributorCMB.Properties.DisplayMember = "Title"
        Me.DistributorCMB.Properties.NullText = resources.GetString("DistributorCMB.Properties.NullText")
        Me.DistributorCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DistributorCMB.Properties.UseCtrlScroll = True
        Me.DistributorCMB.Properties.ValueMember = "AccountSysCode"
        '
        'DriverPNL
        '
        resources.ApplyResources(Me.DriverPNL, "DriverPNL")
        Me.DriverPNL.Controls.Add(Me.GroupControl22)
        Me.DriverPNL.Name = "DriverPNL"
        Me.DriverPNL.Tag = "Driver Name"
        '
        'GroupControl22
        '
        Me.GroupControl22.Controls.Add(Me.DriverCMB)
        resources.ApplyResources(Me.GroupControl22, "GroupControl22")
        Me.GroupControl22.Name = "GroupControl22"
        '
        'DriverCMB
        '
        resources.ApplyResources(Me.DriverCMB, "DriverCMB")
        Me.DriverCMB.EnterMoveNextControl = True
        Me.DriverCMB.Name = "DriverCMB"
        Me.DriverCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.DriverCMB.Properties.AutoHeight = CType(resources.GetObject("DriverCMB.Properties.AutoHeight"), Boolean)
        Me.DriverCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DriverCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DriverCMB.Properties.DisplayMember = "Title"
        Me.DriverCMB.Properties.NullText = resources.GetString("DriverCMB.Properties.NullText")
        Me.DriverCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.DriverCMB.Properties.UseCtrlScroll = True
        Me.DriverCMB.Properties.ValueMember = "AccountSysCode"
        '
        'SettlementTypePNL
        '
        resources.ApplyResources(Me.SettlementTypePNL, "SettlementTypePNL")
        Me.SettlementTypePNL.Controls.Add(Me.GroupControl23)
        Me.SettlementTypePNL.Name = "SettlementTypePNL"
        Me.SettlementTypePNL.Tag = "Settlement"
        '
        'GroupControl23
        '
        Me.GroupControl23.Controls.Add(Me.SettlementTypeCMB)
        resources.ApplyResources(Me.GroupControl23, "GroupControl23")
        Me.GroupControl23.Name = "GroupControl23"
        '
        'SettlementTypeCMB
        '
        resources.ApplyResources(Me.SettlementTypeCMB, "SettlementTypeCMB")
        Me.SettlementTypeCMB.EnterMoveNextControl = True
        Me.SettlementTypeCMB.Name = "SettlementTypeCMB"
        Me.SettlementTypeCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.SettlementTypeCMB.Properties.AutoHeight = CType(resources.GetObject("SettlementTypeCMB.Properties.AutoHeight"), Boolean)
        Me.SettlementTypeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SettlementTypeCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SettlementTypeCMB.Properties.DisplayMember = "Title"
        Me.SettlementTypeCMB.Properties.NullText = resources.GetString("SettlementTypeCMB.Properties.NullText")
        Me.SettlementTypeCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.SettlementTypeCMB.Properties.UseCtrlScroll = True
        Me.SettlementTypeCMB.Properties.ValueMember = "AccountSysCode"
        '
        'ShippCommentPNL
        '
        Me.ShippCommentPNL.Controls.Add(Me.GroupControl24)
        resources.ApplyResources(Me.ShippCommentPNL, "ShippCommentPNL")
        Me.ShippCommentPNL.Name = "ShippCommentPNL"
        Me.ShippCommentPNL.Tag = "Shipping Comment"
        '
        'GroupControl24
        '
        Me.GroupControl24.Controls.Add(Me.ShippCommentBox)
        resources.ApplyResources(Me.GroupControl24, "GroupControl24")
        Me.GroupControl24.Name = "GroupControl24"
        '
        'ShippCommentBox
        '
        resources.ApplyResources(Me.ShippCommentBox, "ShippCommentBox")
        Me.ShippCommentBox.EnterMoveNextControl = True
        Me.ShippCommentBox.Name = "ShippCommentBox"
        Me.ShippCommentBox.Properties.AutoHeight = CType(resources.GetObject("ShippCommentBox.Properties.AutoHeight"), Boolean)
        Me.ShippCommentBox.Properties.Mask.EditMask = resources.GetString("ShippCommentBox.Properties.Mask.EditMask")
        Me.ShippCommentBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ShippCommentBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ShippCommentBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("ShippCommentBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.ShippCommentBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ShippCommentBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        '
        'CurrencyPNL
        '
        resources.ApplyResources(Me.CurrencyPNL, "CurrencyPNL")
        Me.CurrencyPNL.Controls.Add(Me.GroupControl29)
        Me.CurrencyPNL.Name = "CurrencyPNL"
        Me.CurrencyPNL.Tag = "Currency"
        '
        'GroupControl29
        '
        Me.GroupControl29.Controls.Add(Me.CurrencyCMB)
        Me.GroupControl29.Controls.Add(Me.CurLBL)
        Me.GroupControl29.Controls.Add(Me.Label11)
        Me.GroupControl29.Controls.Add(Me.BaseRateBox)
        Me.GroupControl29.Controls.Add(Me.MainRateBox)
        Me.GroupControl29.Controls.Add(Me.MainCurLBL)
        resources.ApplyResources(Me.GroupControl29, "GroupControl29")
        Me.GroupControl29.Name = "GroupControl29"
        '
        'CurrencyCMB
        '
        resources.ApplyResources(Me.CurrencyCMB, "CurrencyCMB")
        Me.CurrencyCMB.EnterMoveNextControl = True
        Me.CurrencyCMB.Name = "CurrencyCMB"
        Me.CurrencyCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.CurrencyCMB.Properties.AutoHeight = CType(resources.GetObject("CurrencyCMB.Properties.AutoHeight"), Boolean)
        Me.CurrencyCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("CurrencyCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.CurrencyCMB.Properties.DisplayMember = "Name"
        Me.CurrencyCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CurrencyCMB.Properties.UseCtrlScroll = True
        Me.CurrencyCMB.Properties.ValueMember = "ID"
        '
        'CurLBL
        '
        Me.CurLBL.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CurLBL, "CurLBL")
        Me.CurLBL.Name = "CurLBL"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'BaseRateBox
        '
        resources.ApplyResources(Me.BaseRateBox, "BaseRateBox")
        Me.BaseRateBox.EnterMoveNextControl = True
        Me.BaseRateBox.Name = "BaseRateBox"
        Me.BaseRateBox.Properties.AutoHeight = CType(resources.GetObject("BaseRateBox.Properties.AutoHeight"), Boolean)
        Me.BaseRateBox.Properties.DisplayFormat.FormatString = "n0"
        Me.BaseRateBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BaseRateBox.Properties.EditFormat.FormatString = "n0"
        Me.BaseRateBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BaseRateBox.Properties.Mask.EditMask = resources.GetString("BaseRateBox.Properties.Mask.EditMask")
        Me.BaseRateBox.Properties.Mask.MaskType = CType(resources.GetObject("BaseRateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.BaseRateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("BaseRateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        '
        'MainRateBox
        '
        resources.ApplyResources(Me.MainRateBox, "MainRateBox")
        Me.MainRateBox.EnterMoveNextControl = True
        Me.MainRateBox.Name = "MainRateBox"
        Me.MainRateBox.Properties.AutoHeight = CType(resources.GetObject("MainRateBox.Properties.AutoHeight"), Boolean)
        Me.MainRateBox.Properties.Mask.EditMask = resources.GetString("MainRateBox.Properties.Mask.EditMask")
        Me.MainRateBox.Properties.Mask.MaskType = CType(resources.GetObject("MainRateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'MainCurLBL
        '
        resources.ApplyResources(Me.MainCurLBL, "MainCurLBL")
        Me.MainCurLBL.BackColor = System.Drawing.SystemColors.Control
        Me.MainCurLBL.Name = "MainCurLBL"
        '
        'FollowDatePLN
        '
        Me.FollowDatePLN.Controls.Add(Me.GroupControl25)
        resources.ApplyResources(Me.FollowDatePLN, "FollowDatePLN")
        Me.FollowDatePLN.Name = "FollowDatePLN"
        Me.FollowDatePLN.Tag = "Follow Date"
        '
        'GroupControl25
        '
        Me.GroupControl25.Controls.Add(Me.DayFollowBOX)
        Me.GroupControl25.Controls.Add(Me.FollowDate)
        resources.ApplyResources(Me.GroupControl25, "GroupControl25")
        Me.GroupControl25.Name = "GroupControl25"
        '
        'DayFollowBOX
        '
        resources.ApplyResources(Me.DayFollowBOX, "DayFollowBOX")
        Me.DayFollowBOX.EnterMoveNextControl = True
        Me.DayFollowBOX.Name = "DayFollowBOX"
        Me.DayFollowBOX.Properties.AutoHeight = CType(resources.GetObject("DayFollowBOX.Properties.AutoHeight"), Boolean)
        '
        'FollowDate
        '
        Me.FollowDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        resources.ApplyResources(Me.FollowDate, "FollowDate")
        Me.FollowDate.Editable = True
        Me.FollowDate.EditValue = "1388/10/14"
        Me.FollowDate.MiladiDate = New Date(2010, 1, 4, 0, 0, 0, 0)
        Me.FollowDate.Name = "FollowDate"
        Me.FollowDate.ShamsiDate = "1388/10/14"
        '
        'CommercialPNL
        '
        Me.CommercialPNL.Controls.Add(Me.GroupControl26)
        resources.ApplyResources(Me.CommercialPNL, "CommercialPNL")
        Me.CommercialPNL.Name = "CommercialPNL"
        Me.CommercialPNL.Tag = "Commercial character"
        '
        'GroupControl26
        '
        Me.GroupControl26.Controls.Add(Me.CommercialBox)
        resources.ApplyResources(Me.GroupControl26, "GroupControl26")
        Me.GroupControl26.Name = "GroupControl26"
        '
        'CommercialBox
        '
        resources.ApplyResources(Me.CommercialBox, "CommercialBox")
        Me.CommercialBox.EnterMoveNextControl = True
        Me.CommercialBox.Name = "CommercialBox"
        Me.CommercialBox.Properties.Appearance.BackColor = CType(resources.GetObject("CommercialBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CommercialBox.Properties.Appearance.Options.UseBackColor = True
        Me.CommercialBox.Properties.AutoHeight = CType(resources.GetObject("CommercialBox.Properties.AutoHeight"), Boolean)
        Me.CommercialBox.Properties.Mask.EditMask = resources.GetString("CommercialBox.Properties.Mask.EditMask")
        Me.CommercialBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CommercialBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CommercialBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CommercialBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CommercialBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CommercialBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CommercialBox.Properties.ReadOnly = True
        '
        'BranchPNL
        '
        resources.ApplyResources(Me.BranchPNL, "BranchPNL")
        Me.BranchPNL.Controls.Add(Me.GroupControl27)
        Me.BranchPNL.Name = "BranchPNL"
        Me.BranchPNL.Tag = "Shipping Address"
        '
        'GroupControl27
        '
        Me.GroupControl27.Controls.Add(Me.BranchCMB)
        resources.ApplyResources(Me.GroupControl27, "GroupControl27")
        Me.GroupControl27.Name = "GroupControl27"
        '
        'BranchCMB
        '
        resources.ApplyResources(Me.BranchCMB, "BranchCMB")
        Me.BranchCMB.EnterMoveNextControl = True
        Me.BranchCMB.Name = "BranchCMB"
        Me.BranchCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.BranchCMB.Properties.AutoHeight = CType(resources.GetObject("BranchCMB.Properties.AutoHeight"), Boolean)
        Me.BranchCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BranchCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BranchCMB.Properties.DisplayMember = "BranchName"
        Me.BranchCMB.Properties.NullText = resources.GetString("BranchCMB.Properties.NullText")
        Me.BranchCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BranchCMB.Properties.UseCtrlScroll = True
        Me.BranchCMB.Properties.ValueMember = "ID"
        '
        'CRMDiscountCardPNL
        '
        resources.ApplyResources(Me.CRMDiscountCardPNL, "CRMDiscountCardPNL")
        Me.CRMDiscountCardPNL.Controls.Add(Me.GroupControl28)
        Me.CRMDiscountCardPNL.Name = "CRMDiscountCardPNL"
        Me.CRMDiscountCardPNL.Tag = "Discount Card"
        '
        'GroupControl28
        '
        Me.GroupControl28.Controls.Add(Me.CardSerialBox)
        Me.GroupControl28.Controls.Add(Me.UseCreditCHK)
        Me.GroupControl28.Controls.Add(Me.CardCreditBox)
        resources.ApplyResources(Me.GroupControl28, "GroupControl28")
        Me.GroupControl28.Name = "GroupControl28"
        '
        'CardSerialBox
        '
        resources.ApplyResources(Me.CardSerialBox, "CardSerialBox")
        Me.CardSerialBox.EnterMoveNextControl = True
        Me.CardSerialBox.Name = "CardSerialBox"
        Me.CardSerialBox.Properties.AutoHeight = CType(resources.GetObject("CardSerialBox.Properties.AutoHeight"), Boolean)
        Me.CardSerialBox.Properties.NullText = resources.GetString("CardSerialBox.Properties.NullText")
        '
        'UseCreditCHK
        '
        resources.ApplyResources(Me.UseCreditCHK, "UseCreditCHK")
        Me.UseCreditCHK.Name = "UseCreditCHK"
        Me.UseCreditCHK.Properties.Caption = resources.GetString("UseCreditCHK.Properties.Caption")
        '
        'CardCreditBox
        '
        resources.ApplyResources(Me.CardCreditBox, "CardCreditBox")
        Me.CardCreditBox.Name = "CardCreditBox"
        Me.CardCreditBox.Properties.AllowFocused = False
        Me.CardCreditBox.Properties.Appearance.BackColor = CType(resources.GetObject("CardCreditBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CardCreditBox.Properties.Appearance.Options.UseBackColor = True
        Me.CardCreditBox.Properties.Appearance.Options.UseTextOptions = True
        Me.CardCreditBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CardCreditBox.Properties.AutoHeight = CType(resources.GetObject("CardCreditBox.Properties.AutoHeight"), Boolean)
        Me.CardCreditBox.Properties.DisplayFormat.FormatString = "c"
        Me.CardCreditBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CardCreditBox.Properties.EditFormat.FormatString = "c"
        Me.CardCreditBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CardCreditBox.Properties.Mask.EditMask = resources.GetString("CardCreditBox.Properties.Mask.EditMask")
        Me.CardCreditBox.Properties.Mask.MaskType = CType(resources.GetObject("CardCreditBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'calIncrimentalCostBTN
        '
        resources.ApplyResources(Me.calIncrimentalCostBTN, "calIncrimentalCostBTN")
        Me.calIncrimentalCostBTN.BackColor = System.Drawing.Color.Black
        Me.calIncrimentalCostBTN.ForeColor = System.Drawing.Color.White
        Me.calIncrimentalCostBTN.Name = "calIncrimentalCostBTN"
        Me.ToolTip1.SetToolTip(Me.calIncrimentalCostBTN, resources.GetString("calIncrimentalCostBTN.ToolTip"))
        Me.calIncrimentalCostBTN.UseVisualStyleBackColor = False
        '
        'SMSCHK
        '
        Me.SMSCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSCHK.Checked = True
        Me.SMSCHK.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.SMSCHK, "SMSCHK")
        Me.SMSCHK.Name = "SMSCHK"
        Me.SMSCHK.TabStop = False
        Me.SMSCHK.UseVisualStyleBackColor = False
        '
        'GoodInfo
        '
        Me.GoodInfo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.GoodInfo, "GoodInfo")
        Me.GoodInfo.Name = "GoodInfo"
        Me.GoodInfo.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GoodInfo.OptionsBehavior.Editable = False
        Me.GoodInfo.OptionsBehavior.SmartExpand = False
        Me.GoodInfo.OptionsView.AutoScaleBands = True
        Me.GoodInfo.OptionsView.FixedLineWidth = 1
        Me.GoodInfo.OptionsView.MinRowAutoHeight = 12
        Me.GoodInfo.OptionsView.ShowFocusedFrame = False
        Me.GoodInfo.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoSummary, Me.GoodInfoInfoTitle})
        Me.GoodInfo.TabStop = False
        '
        'GoodInfoSummary
        '
        Me.GoodInfoSummary.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoRemain, Me.GoodInfoLastFee, Me.GoodInfoLastDate, Me.GoodInfoLastSeller, Me.GoodInfoLastNetFee})
        resources.ApplyResources(Me.GoodInfoSummary, "GoodInfoSummary")
        Me.GoodInfoSummary.Name = "GoodInfoSummary"
        Me.GoodInfoSummary.Properties.Caption = resources.GetString("GoodInfoSummary.Properties.Caption")
        '
        'GoodInfoRemain
        '
        Me.GoodInfoRemain.Appearance.Options.UseTextOptions = True
        Me.GoodInfoRemain.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.GoodInfoRemain, "GoodInfoRemain")
        Me.GoodInfoRemain.Name = "GoodInfoRemain"
        Me.GoodInfoRemain.Properties.Caption = resources.GetString("GoodInfoRemain.Properties.Caption")
        Me.GoodInfoRemain.Properties.FieldName = "MixRemain"
        '
        'GoodInfoLastFee
        '
        resources.ApplyResources(Me.GoodInfoLastFee, "GoodInfoLastFee")
        Me.GoodInfoLastFee.Name = "GoodInfoLastFee"
        Me.GoodInfoLastFee.Properties.Caption = resources.GetString("GoodInfoLastFee.Properties.Caption")
        Me.GoodInfoLastFee.Properties.FieldName = "LastFeeNoCost"
        Me.GoodInfoLastFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoLastDate
        '
        resources.ApplyResources(Me.GoodInfoLastDate, "GoodInfoLastDate")
        Me.GoodInfoLastDate.Name = "GoodInfoLastDate"
        Me.GoodInfoLastDate.Properties.Caption = resources.GetString("GoodInfoLastDate.Properties.Caption")
        Me.GoodInfoLastDate.Properties.FieldName = "LastDate"
        '
        'GoodInfoLastSeller
        '
        resources.ApplyResources(Me.GoodInfoLastSeller, "GoodInfoLastSeller")
        Me.GoodInfoLastSeller.Name = "GoodInfoLastSeller"
        Me.GoodInfoLastSeller.Properties.Caption = resources.GetString("GoodInfoLastSeller.Properties.Caption")
        Me.GoodInfoLastSeller.Properties.FieldName = "LastSeller"
        '
        'GoodInfoLastNetFee
        '
        resources.ApplyResources(Me.GoodInfoLastNetFee, "GoodInfoLastNetFee")
        Me.GoodInfoLastNetFee.Name = "GoodInfoLastNetFee"
        Me.GoodInfoLastNetFee.Properties.Caption = resources.GetString("GoodInfoLastNetFee.Properties.Caption")
        Me.GoodInfoLastNetFee.Properties.FieldName = "LastFee"
        Me.GoodInfoLastNetFee.Properties.Format.FormatString = "c"
        Me.GoodInfoLastNetFee.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoInfoTitle
        '
        Me.GoodInfoInfoTitle.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.GoodInfoComment, Me.GoodInfoTerm, Me.GoodInfoGroup1, Me.GoodInfoGroup2, Me.GoodInfoUserPrice, Me.GoodInfoWeight})
        resources.ApplyResources(Me.GoodInfoInfoTitle, "GoodInfoInfoTitle")
        Me.GoodInfoInfoTitle.Name = "GoodInfoInfoTitle"
        Me.GoodInfoInfoTitle.Properties.Caption = resources.GetString("GoodInfoInfoTitle.Properties.Caption")
        '
        'GoodInfoComment
        '
        Me.GoodInfoComment.Name = "GoodInfoComment"
        Me.GoodInfoComment.Properties.Caption = resources.GetString("GoodInfoComment.Properties.Caption")
        Me.GoodInfoComment.Properties.FieldName = "Comment"
        '
        'GoodInfoTerm
        '
        Me.GoodInfoTerm.Name = "GoodInfoTerm"
        Me.GoodInfoTerm.Properties.Caption = resources.GetString("GoodInfoTerm.Properties.Caption")
        Me.GoodInfoTerm.Properties.FieldName = "Term"
        '
        'GoodInfoGroup1
        '
        Me.GoodInfoGroup1.Name = "GoodInfoGroup1"
        Me.GoodInfoGroup1.Properties.Caption = resources.GetString("GoodInfoGroup1.Properties.Caption")
        Me.GoodInfoGroup1.Properties.FieldName = "GroupName1"
        '
        'GoodInfoGroup2
        '
        resources.ApplyResources(Me.GoodInfoGroup2, "GoodInfoGroup2")
        Me.GoodInfoGroup2.Name = "GoodInfoGroup2"
        Me.GoodInfoGroup2.Properties.Caption = resources.GetString("GoodInfoGroup2.Properties.Caption")
        Me.GoodInfoGroup2.Properties.FieldName = "GroupName2"
        '
        'GoodInfoUserPrice
        '
        resources.ApplyResources(Me.GoodInfoUserPrice, "GoodInfoUserPrice")
        Me.GoodInfoUserPrice.Name = "GoodInfoUserPrice"
        Me.GoodInfoUserPrice.Properties.Caption = resources.GetString("GoodInfoUserPrice.Properties.Caption")
        Me.GoodInfoUserPrice.Properties.FieldName = "UserPrice"
        Me.GoodInfoUserPrice.Properties.Format.FormatString = "c"
        Me.GoodInfoUserPrice.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'GoodInfoWeight
        '
        Me.GoodInfoWeight.Name = "GoodInfoWeight"
        Me.GoodInfoWeight.Properties.Caption = resources.GetString("GoodInfoWeight.Properties.Caption")
        Me.GoodInfoWeight.Properties.FieldName = "Weight"
        Me.GoodInfoWeight.Properties.Format.FormatString = "f3"
        Me.GoodInfoWeight.Properties.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'PrintActivateChk
        '
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Checked = True
        Me.PrintActivateChk.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.TabStop = False
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'Bank2BTN
        '
        Me.Bank2BTN.ImageOptions.Image = CType(My.Resources.Resources.bankico, System.Drawing.Image)
        resources.ApplyResources(Me.Bank2BTN, "Bank2BTN")
        Me.Bank2BTN.Name = "Bank2BTN"
        Me.Bank2BTN.StyleController = Me.MainLayout
        Me.Bank2BTN.TabStop = False
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.ProjectCmb)
        Me.MainLayout.Controls.Add(Me.GoodPic)
        Me.MainLayout.Controls.Add(Me.txtDeliverName)
        Me.MainLayout.Controls.Add(Me.txtZipCode)
        Me.MainLayout.Controls.Add(Me.txtAddress)
        Me.MainLayout.Controls.Add(Me.txtField4)
        Me.MainLayout.Controls.Add(Me.txtField3)
        Me.MainLayout.Controls.Add(Me.txtField2)
        Me.MainLayout.Controls.Add(Me.txtField1)
        Me.MainLayout.Controls.Add(Me.txtMobile)
        Me.MainLayout.Controls.Add(Me.OtherGrid)
        Me.MainLayout.Controls.Add(Me.GridLayoutManagerCTRLOther)
        Me.MainLayout.Controls.Add(Me.PrintActivateChk)
        Me.MainLayout.Controls.Add(Me.SMSCHK)
        Me.MainLayout.Controls.Add(Me.BehesabBtn)
        Me.MainLayout.Controls.Add(Me.Bank2BTN)
        Me.MainLayout.Controls.Add(Me.NaghdiBtn)
        Me.MainLayout.Controls.Add(Me.Bank1BTN)
        Me.MainLayout.Controls.Add(Me.AdvanceBtn)
        Me.MainLayout.Controls.Add(Me.POSBtn)
        Me.MainLayout.Controls.Add(Me.AmaniBtn)
        Me.MainLayout.Controls.Add(Me.MovaghatBtn)
        Me.MainLayout.Controls.Add(Me.ExpandedHeaderPanel)
        Me.MainLayout.Controls.Add(Me.AddvanceFlowPanel)
        Me.MainLayout.Controls.Add(Me.GroupControl1)
        Me.MainLayout.Controls.Add(Me.MaliatAmountTXT)
        Me.MainLayout.Controls.Add(Me.KalaTotalTXT)
        Me.MainLayout.Controls.Add(Me.OtherTotalTXT)
        Me.MainLayout.Controls.Add(Me.FactorTotalTXT)
        Me.MainLayout.Controls.Add(Me.TotalWeightTXT)
        Me.MainLayout.Controls.Add(Me.TotalItemsTXT)
        Me.MainLayout.Controls.Add(Me.MainGrid)
        Me.MainLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.MobileLay, Me.Field1Lay, Me.Field3Lay, Me.ZipCodeLay, Me.AddresLay, Me.Field2Lay, Me.Field4Lay, Me.DeliverNameLay, Me.ProjectCmbLay})
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DefaultPage = DevExpress.XtraLayout.CustomizationPage.LayoutTreeView
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(756, 420, 800, 513))
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'ProjectCmb
        '
        resources.ApplyResources(Me.ProjectCmb, "ProjectCmb")
        Me.ProjectCmb.MenuManager = Me.InvoiceRibbon
        Me.ProjectCmb.Name = "ProjectCmb"
        Me.ProjectCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ProjectCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ProjectCmb.Properties.DisplayMember = "Title"
        Me.ProjectCmb.Properties.NullText = resources.GetString("ProjectCmb.Properties.NullText")
        Me.ProjectCmb.Properties.ShowFooter = False
        Me.ProjectCmb.Properties.ShowHeader = False
        Me.ProjectCmb.Properties.ValueMember = "ID"
        Me.ProjectCmb.StyleController = Me.MainLayout
        '
        'InvoiceRibbon
        '
        Me.InvoiceRibbon.ExpandCollapseItem.Id = 0
        Me.InvoiceRibbon.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.InvoiceRibbon.ExpandCollapseItem, Me.LastInvoiceMsgLbl, Me.BeHesabRbBTN, Me.CalculateCostBTN, Me.IncrimentalCostBTN, Me.CustomeRbBTN, Me.BankRbBTN, Me.MovaghatRbBTN, Me.AmaniRbBTN, Me.PosRbBTN, Me.FirstBankRbBTN, Me.SecondBankRbBTN, Me.NaghdiRbBTN, Me.NewRowRbBTN, Me.RepriceRbBTN, Me.DiscountRbBTN, Me.DiscountPerRbBTN, Me.CostRbBTN, Me.CostCurRbBTN, Me.ImportExelRbBTN, Me.RestoreInvoiceRbBTN, Me.RefreshDataRbBTN, Me.PrintLastInvRbBTN, Me.PrintPreviewLastInvRbBTN, Me.LastInvoicePreviewRbBTN, Me.EditLastInvoiceRbBTN, Me.EditSpecInvoiceRbBTN, Me.DeleteSpecInvoiceRbBTN, Me.RefreshRowDataRbBTN, Me.EditGoodsRbBTN, Me.GoodsReportRbBTN, Me.GoodsPersonReportRbBTN, Me.AutoGoodsReportRbCHK, Me.InsertLastDataRbBTN, Me.InvoicePrintRbTS, Me.ShowSaveBtnRbTS, Me.DocPrintRbTS, Me.GoodInfoRbTS, Me.CashRemainRbTS, Me.CustomerDisplayRbTS, Me.AutoEditGoodRbTS, Me.PrintSettingRbTS, Me.LayoutManagerRbTS, Me.FieldSettingRbTS, Me.ShortCutKey, Me.BarCodePrintRbTS, Me.ProfitLBL, Me.ImportFromExelCodeBTN, Me.GoodImageChk, Me.FastPrintActiveCHK, Me.btnSeprateWarehouse})
        resources.ApplyResources(Me.InvoiceRibbon, "InvoiceRibbon")
        Me.InvoiceRibbon.MaxItemId = 55
        Me.InvoiceRibbon.Name = "InvoiceRibbon"
        Me.InvoiceRibbon.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.InvoiceRP})
        Me.InvoiceRibbon.StatusBar = Me.RibbonStatusBar1
        '
        'LastInvoiceMsgLbl
        '
        Me.LastInvoiceMsgLbl.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.LastInvoiceMsgLbl.Id = 1
        Me.LastInvoiceMsgLbl.Name = "LastInvoiceMsgLbl"
        '
        'BeHesabRbBTN
        '
        resources.ApplyResources(Me.BeHesabRbBTN, "BeHesabRbBTN")
        Me.BeHesabRbBTN.Id = 2
        Me.BeHesabRbBTN.ImageOptions.Image = CType(resources.GetObject("BeHesabRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.BeHesabRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1))
        Me.BeHesabRbBTN.Name = "BeHesabRbBTN"
        '
        'CalculateCostBTN
        '
        Me.CalculateCostBTN.Id = 3
        Me.CalculateCostBTN.ImageOptions.Image = CType(resources.GetObject("CalculateCostBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.CalculateCostBTN.Name = "CalculateCostBTN"
        resources.ApplyResources(Me.CalculateCostBTN, "CalculateCostBTN")
        '
        'IncrimentalCostBTN
        '
        Me.IncrimentalCostBTN.Id = 4
        Me.IncrimentalCostBTN.ImageOptions.Image = CType(resources.GetObject("IncrimentalCostBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.IncrimentalCostBTN.Name = "IncrimentalCostBTN"
        resources.ApplyResources(Me.IncrimentalCostBTN, "IncrimentalCostBTN")
        '
        'CustomeRbBTN
        '
        resources.ApplyResources(Me.CustomeRbBTN, "CustomeRbBTN")
        Me.CustomeRbBTN.Id = 5
        Me.CustomeRbBTN.ImageOptions.Image = CType(My.Resources.Resources.pay, System.Drawing.Image)
        Me.CustomeRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3))
        Me.CustomeRbBTN.Name = "CustomeRbBTN"
        '
        'BankRbBTN
        '
        resources.ApplyResources(Me.BankRbBTN, "BankRbBTN")
        Me.BankRbBTN.Id = 6
        Me.BankRbBTN.ImageOptions.Image = CType(resources.GetObject("BankRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.BankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4))
        Me.BankRbBTN.Name = "BankRbBTN"
        '
        'MovaghatRbBTN
        '
        resources.ApplyResources(Me.MovaghatRbBTN, "MovaghatRbBTN")
        Me.MovaghatRbBTN.Id = 7
        Me.MovaghatRbBTN.ImageOptions.Image = CType(resources.GetObject("MovaghatRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.MovaghatRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9))
        Me.MovaghatRbBTN.Name = "MovaghatRbBTN"
        '
        'AmaniRbBTN
        '
        resources.ApplyResources(Me.AmaniRbBTN, "AmaniRbBTN")
        Me.AmaniRbBTN.Id = 8
        Me.AmaniRbBTN.ImageOptions.Image = CType(My.Resources.Resources.trust, System.Drawing.Image)
        Me.AmaniRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0))
        Me.AmaniRbBTN.Name = "AmaniRbBTN"
        '
        'PosRbBTN
        '
        resources.ApplyResources(Me.PosRbBTN, "PosRbBTN")
        Me.PosRbBTN.Id = 9
        Me.PosRbBTN.ImageOptions.Image = CType(My.Resources.Resources.pos, System.Drawing.Image)
        Me.PosRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A))
        Me.PosRbBTN.Name = "PosRbBTN"
        '
        'FirstBankRbBTN
        '
        resources.ApplyResources(Me.FirstBankRbBTN, "FirstBankRbBTN")
        Me.FirstBankRbBTN.Id = 10
        Me.FirstBankRbBTN.ImageOptions.Image = CType(My.Resources.Resources.bankico, System.Drawing.Image)
        Me.FirstBankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B))
        Me.FirstBankRbBTN.Name = "FirstBankRbBTN"
        '
        'SecondBankRbBTN
        '
        resources.ApplyResources(Me.SecondBankRbBTN, "SecondBankRbBTN")
        Me.SecondBankRbBTN.Id = 11
        Me.SecondBankRbBTN.ImageOptions.Image = CType(My.Resources.Resources.bankico, System.Drawing.Image)
        Me.SecondBankRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S))
        Me.SecondBankRbBTN.Name = "SecondBankRbBTN"
        '
        'NaghdiRbBTN
        '
        resources.ApplyResources(Me.NaghdiRbBTN, "NaghdiRbBTN")
        Me.NaghdiRbBTN.Id = 12
        Me.NaghdiRbBTN.ImageOptions.Image = CType(resources.GetObject("NaghdiRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NaghdiRbBTN.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2))
        Me.NaghdiRbBTN.Name = "NaghdiRbBTN"
        '
        'NewRowRbBTN
        '
        resources.ApplyResources(Me.NewRowRbBTN, "NewRowRbBTN")
        Me.NewRowRbBTN.Id = 13
        Me.NewRowRbBTN.ImageOptions.Image = CType(resources.GetObject("NewRowRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewRowRbBTN.Name = "NewRowRbBTN"
        '
        'RepriceRbBTN
        '
        resources.ApplyResources(Me.RepriceRbBTN, "RepriceRbBTN")
        Me.RepriceRbBTN.Id = 14
        Me.RepriceRbBTN.Name = "RepriceRbBTN"
        '
        'DiscountRbBTN
        '
        resources.ApplyResources(Me.DiscountRbBTN, "DiscountRbBTN")
        Me.DiscountRbBTN.Id = 15
        Me.DiscountRbBTN.Name = "DiscountRbBTN"
        '
        'DiscountPerRbBTN
        '
        resources.ApplyResources(Me.DiscountPerRbBTN, "DiscountPerRbBTN")
        Me.DiscountPerRbBTN.Id = 16
        Me.DiscountPerRbBTN.Name = "DiscountPerRbBTN"
        '
        'CostRbBTN
        '
        resources.ApplyResources(Me.CostRbBTN, "CostRbBTN")
        Me.CostRbBTN.Id = 17
        Me.CostRbBTN.Name = "CostRbBTN"
        '
        'CostCurRbBTN
        '
        resources.ApplyResources(Me.CostCurRbBTN, "CostCurRbBTN")
        Me.CostCurRbBTN.Id = 18
        Me.CostCurRbBTN.Name = "CostCurRbBTN"
        '
        'ImportExelRbBTN
        '
        resources.ApplyResources(Me.ImportExelRbBTN, "ImportExelRbBTN")
        Me.ImportExelRbBTN.Id = 19
        Me.ImportExelRbBTN.ImageOptions.Image = CType(resources.GetObject("ImportExelRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportExelRbBTN.Name = "ImportExelRbBTN"
        '
        'RestoreInvoiceRbBTN
        '
        resources.ApplyResources(Me.RestoreInvoiceRbBTN, "RestoreInvoiceRbBTN")
        Me.RestoreInvoiceRbBTN.Id = 20
        Me.RestoreInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("RestoreInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RestoreInvoiceRbBTN.Name = "RestoreInvoiceRbBTN"
        '
        'RefreshDataRbBTN
        '
        resources.ApplyResources(Me.RefreshDataRbBTN, "RefreshDataRbBTN")
        Me.RefreshDataRbBTN.Id = 21
        Me.RefreshDataRbBTN.ImageOptions.Image = CType(resources.GetObject("RefreshDataRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshDataRbBTN.Name = "RefreshDataRbBTN"
        '
        'PrintLastInvRbBTN
        '
        resources.ApplyResources(Me.PrintLastInvRbBTN, "PrintLastInvRbBTN")
        Me.PrintLastInvRbBTN.Enabled = False
        Me.PrintLastInvRbBTN.Id = 22
        Me.PrintLastInvRbBTN.ImageOptions.Image = CType(resources.GetObject("PrintLastInvRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintLastInvRbBTN.Name = "PrintLastInvRbBTN"
        '
        'PrintPreviewLastInvRbBTN
        '
        resources.ApplyResources(Me.PrintPreviewLastInvRbBTN, "PrintPreviewLastInvRbBTN")
        Me.PrintPreviewLastInvRbBTN.Enabled = False
        Me.PrintPreviewLastInvRbBTN.Id = 23
        Me.PrintPreviewLastInvRbBTN.ImageOptions.Image = CType(resources.GetObject("PrintPreviewLastInvRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintPreviewLastInvRbBTN.Name = "PrintPreviewLastInvRbBTN"
        '
        'LastInvoicePreviewRbBTN
        '
        resources.ApplyResources(Me.LastInvoicePreviewRbBTN, "LastInvoicePreviewRbBTN")
        Me.LastInvoicePreviewRbBTN.Enabled = False
        Me.LastInvoicePreviewRbBTN.Id = 24
        Me.LastInvoicePreviewRbBTN.ImageOptions.Image = CType(resources.GetObject("LastInvoicePreviewRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.LastInvoicePreviewRbBTN.Name = "LastInvoicePreviewRbBTN"
        '
        'EditLastInvoiceRbBTN
        '
        resources.ApplyResources(Me.EditLastInvoiceRbBTN, "EditLastInvoiceRbBTN")
        Me.EditLastInvoiceRbBTN.Enabled = False
        Me.EditLastInvoiceRbBTN.Id = 25
        Me.EditLastInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("EditLastInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditLastInvoiceRbBTN.Name = "EditLastInvoiceRbBTN"
        '
        'EditSpecInvoiceRbBTN
        '
        resources.ApplyResources(Me.EditSpecInvoiceRbBTN, "EditSpecInvoiceRbBTN")
        Me.EditSpecInvoiceRbBTN.Id = 26
        Me.EditSpecInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("EditSpecInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditSpecInvoiceRbBTN.Name = "EditSpecInvoiceRbBTN"
        '
        'DeleteSpecInvoiceRbBTN
        '
        resources.ApplyResources(Me.DeleteSpecInvoiceRbBTN, "DeleteSpecInvoiceRbBTN")
        Me.DeleteSpecInvoiceRbBTN.Id = 27
        Me.DeleteSpecInvoiceRbBTN.ImageOptions.Image = CType(resources.GetObject("DeleteSpecInvoiceRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteSpecInvoiceRbBTN.Name = "DeleteSpecInvoiceRbBTN"
        '
        'RefreshRowDataRbBTN
        '
        resources.ApplyResources(Me.RefreshRowDataRbBTN, "RefreshRowDataRbBTN")
        Me.RefreshRowDataRbBTN.Id = 28
        Me.RefreshRowDataRbBTN.ImageOptions.Image = CType(resources.GetObject("RefreshRowDataRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.RefreshRowDataRbBTN.Name = "RefreshRowDataRbBTN"
        '
        'EditGoodsRbBTN
        '
        resources.ApplyResources(Me.EditGoodsRbBTN, "EditGoodsRbBTN")
        Me.EditGoodsRbBTN.Id = 29
        Me.EditGoodsRbBTN.ImageOptions.Image = CType(resources.GetObject("EditGoodsRbBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditGoodsRbBTN.Name = "EditGoodsRbBTN"
        '
        'GoodsReportRbBTN
        '
        resources.ApplyResources(Me.GoodsReportRbBTN, "GoodsReportRbBTN")
        Me.GoodsReportRbBTN.Id = 32
        Me.GoodsReportRbBTN.Name = "GoodsReportRbBTN"
        '
        'GoodsPersonReportRbBTN
        '
        resources.ApplyResources(Me.GoodsPersonReportRbBTN, "GoodsPersonReportRbBTN")
        Me.GoodsPersonReportRbBTN.Id = 33
        Me.GoodsPersonReportRbBTN.Name = "GoodsPersonReportRbBTN"
        '
        'AutoGoodsReportRbCHK
        '
        resources.ApplyResources(Me.AutoGoodsReportRbCHK, "AutoGoodsReportRbCHK")
        Me.AutoGoodsReportRbCHK.Id = 34
        Me.AutoGoodsReportRbCHK.Name = "AutoGoodsReportRbCHK"
        '
        'InsertLastDataRbBTN
        '
        resources.ApplyResources(Me.InsertLastDataRbBTN, "InsertLastDataRbBTN")
        Me.InsertLastDataRbBTN.Id = 35
        Me.InsertLastDataRbBTN.Name = "InsertLastDataRbBTN"
        '
        'InvoicePrintRbTS
        '
        resources.ApplyResources(Me.InvoicePrintRbTS, "InvoicePrintRbTS")
        Me.InvoicePrintRbTS.Id = 36
        Me.InvoicePrintRbTS.Name = "InvoicePrintRbTS"
        '
        'ShowSaveBtnRbTS
        '
        resources.ApplyResources(Me.ShowSaveBtnRbTS, "ShowSaveBtnRbTS")
        Me.ShowSaveBtnRbTS.Id = 37
        Me.ShowSaveBtnRbTS.Name = "ShowSaveBtnRbTS"
        '
        'DocPrintRbTS
        '
        resources.ApplyResources(Me.DocPrintRbTS, "DocPrintRbTS")
        Me.DocPrintRbTS.Id = 38
        Me.DocPrintRbTS.Name = "DocPrintRbTS"
        '
        'GoodInfoRbTS
        '
        resources.ApplyResources(Me.GoodInfoRbTS, "GoodInfoRbTS")
        Me.GoodInfoRbTS.Id = 39
        Me.GoodInfoRbTS.Name = "GoodInfoRbTS"
        '
        'CashRemainRbTS
        '
        resources.ApplyResources(Me.CashRemainRbTS, "CashRemainRbTS")
        Me.CashRemainRbTS.Id = 40
        Me.CashRemainRbTS.Name = "CashRemainRbTS"
        '
        'CustomerDisplayRbTS
        '
        resources.ApplyResources(Me.CustomerDisplayRbTS, "CustomerDisplayRbTS")
        Me.CustomerDisplayRbTS.Id = 41
        Me.CustomerDisplayRbTS.Name = "CustomerDisplayRbTS"
        '
        'AutoEditGoodRbTS
        '
        resources.ApplyResources(Me.AutoEditGoodRbTS, "AutoEditGoodRbTS")
        Me.AutoEditGoodRbTS.Id = 42
        Me.AutoEditGoodRbTS.Name = "AutoEditGoodRbTS"
        '
        'PrintSettingRbTS
        '
        resources.ApplyResources(Me.PrintSettingRbTS, "PrintSettingRbTS")
        Me.PrintSettingRbTS.Id = 43
        Me.PrintSettingRbTS.ImageOptions.Image = CType(resources.GetObject("PrintSettingRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintSettingRbTS.Name = "PrintSettingRbTS"
        '
        'LayoutManagerRbTS
        '
        resources.ApplyResources(Me.LayoutManagerRbTS, "LayoutManagerRbTS")
        Me.LayoutManagerRbTS.Id = 44
        Me.LayoutManagerRbTS.ImageOptions.Image = CType(resources.GetObject("LayoutManagerRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.LayoutManagerRbTS.Name = "LayoutManagerRbTS"
        '
        'FieldSettingRbTS
        '
        resources.ApplyResources(Me.FieldSettingRbTS, "FieldSettingRbTS")
        Me.FieldSettingRbTS.Id = 45
        Me.FieldSettingRbTS.ImageOptions.Image = CType(resources.GetObject("FieldSettingRbTS.ImageOptions.Image"), System.Drawing.Image)
        Me.FieldSettingRbTS.Name = "FieldSettingRbTS"
        '
        'ShortCutKey
        '
        resources.ApplyResources(Me.ShortCutKey, "ShortCutKey")
        Me.ShortCutKey.Id = 46
        Me.ShortCutKey.ImageOptions.Image = CType(resources.GetObject("ShortCutKey.ImageOptions.Image"), System.Drawing.Image)
        Me.ShortCutKey.Name = "ShortCutKey"
        '
        'BarCodePrintRbTS
        '
        resources.ApplyResources(Me.BarCodePrintRbTS, "BarCodePrintRbTS")
        Me.BarCodePrintRbTS.Id = 48
        Me.BarCodePrintRbTS.Name = "BarCodePrintRbTS"
        '
        'ProfitLBL
        '
        Me.ProfitLBL.Id = 49
        Me.ProfitLBL.Name = "ProfitLBL"
        resources.ApplyResources(Me.ProfitLBL, "ProfitLBL")
        '
        'ImportFromExelCodeBTN
        '
        resources.ApplyResources(Me.ImportFromExelCodeBTN, "ImportFromExelCodeBTN")
        Me.ImportFromExelCodeBTN.Id = 50
        Me.ImportFromExelCodeBTN.ImageOptions.Image = CType(resources.GetObject("ImportFromExelCodeBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ImportFromExelCodeBTN.Name = "ImportFromExelCodeBTN"
        '
        'GoodImageChk
        '
        resources.ApplyResources(Me.GoodImageChk, "GoodImageChk")
        Me.GoodImageChk.Id = 52
        Me.GoodImageChk.Name = "GoodImageChk"
        '
        'FastPrintActiveCHK
        '
        resources.ApplyResources(Me.FastPrintActiveCHK, "FastPrintActiveCHK")
        Me.FastPrintActiveCHK.Id = 53
        Me.FastPrintActiveCHK.Name = "FastPrintActiveCHK"
        '
        'btnSeprateWarehouse
        '
        resources.ApplyResources(Me.btnSeprateWarehouse, "btnSeprateWarehouse")
        Me.btnSeprateWarehouse.Id = 54
        Me.btnSeprateWarehouse.ImageOptions.Image = CType(resources.GetObject("btnSeprateWarehouse.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeprateWarehouse.ImageOptions.LargeImage = CType(resources.GetObject("btnSeprateWarehouse.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSeprateWarehouse.Name = "btnSeprateWarehouse"
        '
        'InvoiceRP
        '
        Me.InvoiceRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4})
        Me.InvoiceRP.Name = "InvoiceRP"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BeHesabRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.NaghdiRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.CustomeRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BankRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.MovaghatRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.AmaniRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.PosRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.FirstBankRbBTN)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.SecondBankRbBTN)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.NewRowRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CostRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DiscountRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RepriceRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DiscountPerRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CostCurRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.ImportExelRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.ImportFromExelCodeBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RestoreInvoiceRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RefreshDataRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.PrintLastInvRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.PrintPreviewLastInvRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.LastInvoicePreviewRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.EditLastInvoiceRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.EditSpecInvoiceRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DeleteSpecInvoiceRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.RefreshRowDataRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.EditGoodsRbBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnSeprateWarehouse)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        resources.ApplyResources(Me.RibbonPageGroup2, "RibbonPageGroup2")
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.GoodsReportRbBTN)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.GoodsPersonReportRbBTN)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.InsertLastDataRbBTN)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        resources.ApplyResources(Me.RibbonPageGroup3, "RibbonPageGroup3")
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.GoodInfoRbTS, True)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.InvoicePrintRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.DocPrintRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.FastPrintActiveCHK)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarCodePrintRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.ShowSaveBtnRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CashRemainRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.CustomerDisplayRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.AutoEditGoodRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.AutoGoodsReportRbCHK)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.LayoutManagerRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.PrintSettingRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.FieldSettingRbTS)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.ShortCutKey)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.GoodImageChk)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        resources.ApplyResources(Me.RibbonPageGroup4, "RibbonPageGroup4")
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.LastInvoiceMsgLbl)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.CalculateCostBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.IncrimentalCostBTN)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.ProfitLBL)
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.InvoiceRibbon
        '
        'GoodPic
        '
        resources.ApplyResources(Me.GoodPic, "GoodPic")
        Me.GoodPic.MenuManager = Me.InvoiceRibbon
        Me.GoodPic.Name = "GoodPic"
        Me.GoodPic.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.GoodPic.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.GoodPic.StyleController = Me.MainLayout
        '
        'txtDeliverName
        '
        resources.ApplyResources(Me.txtDeliverName, "txtDeliverName")
        Me.txtDeliverName.MenuManager = Me.InvoiceRibbon
        Me.txtDeliverName.Name = "txtDeliverName"
        Me.txtDeliverName.StyleController = Me.MainLayout
        '
        'txtZipCode
        '
        resources.ApplyResources(Me.txtZipCode, "txtZipCode")
        Me.txtZipCode.MenuManager = Me.InvoiceRibbon
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.StyleController = Me.MainLayout
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.MenuManager = Me.InvoiceRibbon
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.StyleController = Me.MainLayout
        '
        'txtField4
        '
        resources.ApplyResources(Me.txtField4, "txtField4")
        Me.txtField4.MenuManager = Me.InvoiceRibbon
        Me.txtField4.Name = "txtField4"
        Me.txtField4.StyleController = Me.MainLayout
        '
        'txtField3
        '
        resources.ApplyResources(Me.txtField3, "txtField3")
        Me.txtField3.MenuManager = Me.InvoiceRibbon
        Me.txtField3.Name = "txtField3"
        Me.txtField3.StyleController = Me.MainLayout
        '
        'txtField2
        '
        resources.ApplyResources(Me.txtField2, "txtField2")
        Me.txtField2.MenuManager = Me.InvoiceRibbon
        Me.txtField2.Name = "txtField2"
        Me.txtField2.StyleController = Me.MainLayout
        '
        'txtField1
        '
        resources.ApplyResources(Me.txtField1, "txtField1")
        Me.txtField1.MenuManager = Me.InvoiceRibbon
        Me.txtField1.Name = "txtField1"
        Me.txtField1.StyleController = Me.MainLayout
        '
        'txtMobile
        '
        resources.ApplyResources(Me.txtMobile, "txtMobile")
        Me.txtMobile.MenuManager = Me.InvoiceRibbon
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.StyleController = Me.MainLayout
        '
        'OtherGrid
        '
        Me.OtherGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.OtherGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.OtherGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.OtherGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.OtherGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.OtherGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        resources.ApplyResources(Me.OtherGrid, "OtherGrid")
        Me.OtherGrid.MainView = Me.OtherGridView
        Me.OtherGrid.Name = "OtherGrid"
        Me.OtherGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.OtherPriceTxtEditor, Me.CostPercentEditor})
        Me.OtherGrid.TabStop = False
        Me.OtherGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.OtherGridView})
        '
        'OtherGridView
        '
        Me.OtherGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("OtherGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.OtherGridView.Appearance.FooterPanel.BackColor2 = CType(resources.GetObject("OtherGridView.Appearance.FooterPanel.BackColor2"), System.Drawing.Color)
        Me.OtherGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("OtherGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.OtherGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.OtherGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.OtherGridView.DetailHeight = 330
        Me.OtherGridView.GridControl = Me.OtherGrid
        Me.OtherGridView.Name = "OtherGridView"
        Me.OtherGridView.OptionsNavigation.UseTabKey = False
        Me.OtherGridView.OptionsView.ShowGroupPanel = False
        '
        'OtherPriceTxtEditor
        '
        Me.OtherPriceTxtEditor.Appearance.BackColor = CType(resources.GetObject("OtherPriceTxtEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.OtherPriceTxtEditor.Appearance.Options.UseBackColor = True
        Me.OtherPriceTxtEditor.Appearance.Options.UseTextOptions = True
        Me.OtherPriceTxtEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.OtherPriceTxtEditor, "OtherPriceTxtEditor")
        Me.OtherPriceTxtEditor.Mask.EditMask = resources.GetString("OtherPriceTxtEditor.Mask.EditMask")
        Me.OtherPriceTxtEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("OtherPriceTxtEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.OtherPriceTxtEditor.Mask.MaskType = CType(resources.GetObject("OtherPriceTxtEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.OtherPriceTxtEditor.Mask.SaveLiteral = CType(resources.GetObject("OtherPriceTxtEditor.Mask.SaveLiteral"), Boolean)
        Me.OtherPriceTxtEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("OtherPriceTxtEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.OtherPriceTxtEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("OtherPriceTxtEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.OtherPriceTxtEditor.Name = "OtherPriceTxtEditor"
        '
        'CostPercentEditor
        '
        resources.ApplyResources(Me.CostPercentEditor, "CostPercentEditor")
        Me.CostPercentEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.CostPercentEditor.Mask.EditMask = resources.GetString("CostPercentEditor.Mask.EditMask")
        Me.CostPercentEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("CostPercentEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.CostPercentEditor.Mask.MaskType = CType(resources.GetObject("CostPercentEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CostPercentEditor.Mask.SaveLiteral = CType(resources.GetObject("CostPercentEditor.Mask.SaveLiteral"), Boolean)
        Me.CostPercentEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("CostPercentEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.CostPercentEditor.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.CostPercentEditor.Name = "CostPercentEditor"
        '
        'GridLayoutManagerCTRLOther
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRLOther, "GridLayoutManagerCTRLOther")
        Me.GridLayoutManagerCTRLOther.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRLOther.GL = Nothing
        Me.GridLayoutManagerCTRLOther.GridControl = Me.OtherGrid
        Me.GridLayoutManagerCTRLOther.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRLOther.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRLOther.GridMenuEnable = True
        Me.GridLayoutManagerCTRLOther.GridMenuVisible = True
        Me.GridLayoutManagerCTRLOther.GridView = Me.OtherGridView
        Me.GridLayoutManagerCTRLOther.HelpMenuVisible = False
        Me.GridLayoutManagerCTRLOther.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRLOther.Name = "GridLayoutManagerCTRLOther"
        Me.GridLayoutManagerCTRLOther.NoAutoRowNo = True
        Me.GridLayoutManagerCTRLOther.PrintMenu = Nothing
        Me.GridLayoutManagerCTRLOther.PrintMenuVisible = False
        Me.GridLayoutManagerCTRLOther.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRLOther.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRLOther.RP = Nothing
        Me.GridLayoutManagerCTRLOther.SearchMenuVisible = False
        Me.GridLayoutManagerCTRLOther.TabStop = False
        '
        'BehesabBtn
        '
        Me.BehesabBtn.ImageOptions.Image = CType(resources.GetObject("BehesabBtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.BehesabBtn, "BehesabBtn")
        Me.BehesabBtn.Name = "BehesabBtn"
        Me.BehesabBtn.StyleController = Me.MainLayout
        Me.BehesabBtn.TabStop = False
        '
        'NaghdiBtn
        '
        Me.NaghdiBtn.ImageOptions.Image = CType(resources.GetObject("NaghdiBtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.NaghdiBtn, "NaghdiBtn")
        Me.NaghdiBtn.Name = "NaghdiBtn"
        Me.NaghdiBtn.StyleController = Me.MainLayout
        Me.NaghdiBtn.TabStop = False
        '
        'Bank1BTN
        '
        Me.Bank1BTN.ImageOptions.Image = CType(My.Resources.Resources.bankico, System.Drawing.Image)
        resources.ApplyResources(Me.Bank1BTN, "Bank1BTN")
        Me.Bank1BTN.Name = "Bank1BTN"
        Me.Bank1BTN.StyleController = Me.MainLayout
        Me.Bank1BTN.TabStop = False
        '
        'AdvanceBtn
        '
        Me.AdvanceBtn.ImageOptions.Image = CType(My.Resources.Resources.pay, System.Drawing.Image)
        resources.ApplyResources(Me.AdvanceBtn, "AdvanceBtn")
        Me.AdvanceBtn.Name = "AdvanceBtn"
        Me.AdvanceBtn.StyleController = Me.MainLayout
        Me.AdvanceBtn.TabStop = False
        '
        'POSBtn
        '
        Me.POSBtn.ImageOptions.Image = CType(My.Resources.Resources.pos, System.Drawing.Image)
        resources.ApplyResources(Me.POSBtn, "POSBtn")
        Me.POSBtn.Name = "POSBtn"
        Me.POSBtn.StyleController = Me.MainLayout
        Me.POSBtn.TabStop = False
        '
        'AmaniBtn
        '
        Me.AmaniBtn.ImageOptions.Image = CType(My.Resources.Resources.trust, System.Drawing.Image)
        resources.ApplyResources(Me.AmaniBtn, "AmaniBtn")
        Me.AmaniBtn.Name = "AmaniBtn"
        Me.AmaniBtn.StyleController = Me.MainLayout
        Me.AmaniBtn.TabStop = False
        '
        'MovaghatBtn
        '
        Me.MovaghatBtn.ImageOptions.Image = CType(resources.GetObject("MovaghatBtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.MovaghatBtn, "MovaghatBtn")
        Me.MovaghatBtn.Name = "MovaghatBtn"
        Me.MovaghatBtn.StyleController = Me.MainLayout
        Me.MovaghatBtn.TabStop = False
        '
        'AddvanceFlowPanel
        '
        Me.AddvanceFlowPanel.Controls.Add(Me.NameCmbPNL)
        Me.AddvanceFlowPanel.Controls.Add(Me.PricePNL)
        Me.AddvanceFlowPanel.Controls.Add(Me.NamePNL)
        Me.AddvanceFlowPanel.Controls.Add(Me.NumberPNL)
        Me.AddvanceFlowPanel.Controls.Add(Me.DatePNL)
        Me.AddvanceFlowPanel.Controls.Add(Me.InventoryInSerialPNL)
        resources.ApplyResources(Me.AddvanceFlowPanel, "AddvanceFlowPanel")
        Me.AddvanceFlowPanel.Name = "AddvanceFlowPanel"
        '
        'NameCmbPNL
        '
        resources.ApplyResources(Me.NameCmbPNL, "NameCmbPNL")
        Me.NameCmbPNL.Controls.Add(Me.PersonGroup)
        Me.NameCmbPNL.Name = "NameCmbPNL"
        Me.NameCmbPNL.TabStop = True
        Me.NameCmbPNL.Tag = "مشترک"
        '
        'PersonGroup
        '
        resources.ApplyResources(Me.PersonGroup, "PersonGroup")
        Me.PersonGroup.Controls.Add(Me.AccountsCmb)
        resources.ApplyResources(ButtonImageOptions1, "ButtonImageOptions1")
        ButtonImageOptions1.Location = DevExpress.XtraEditors.ButtonPanel.ImageLocation.BeforeText
        Me.PersonGroup.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton(resources.GetString("PersonGroup.CustomHeaderButtons"), CType(resources.GetObject("PersonGroup.CustomHeaderButtons1"), Boolean), ButtonImageOptions1, CType(resources.GetObject("PersonGroup.CustomHeaderButtons2"), DevExpress.XtraBars.Docking2010.ButtonStyle), resources.GetString("PersonGroup.CustomHeaderButtons3"), CType(resources.GetObject("PersonGroup.CustomHeaderButtons4"), Integer), CType(resources.GetObject("PersonGroup.CustomHeaderButtons5"), Boolean), CType(resources.GetObject("PersonGroup.CustomHeaderButtons6"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("PersonGroup.CustomHeaderButtons7"), Boolean), CType(resources.GetObject("PersonGroup.CustomHeaderButtons8"), Boolean), CType(resources.GetObject("PersonGroup.CustomHeaderButtons9"), Boolean), resources.GetObject("PersonGroup.CustomHeaderButtons10"), CType(resources.GetObject("PersonGroup.CustomHeaderButtons11"), Integer))})
        Me.PersonGroup.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.PersonGroup.Name = "PersonGroup"
        '
        'AccountsCmb
        '
        resources.ApplyResources(Me.AccountsCmb, "AccountsCmb")
        Me.AccountsCmb.EnterMoveNextControl = True
        Me.AccountsCmb.Name = "AccountsCmb"
        Me.AccountsCmb.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.AccountsCmb.Properties.AutoHeight = CType(resources.GetObject("AccountsCmb.Properties.AutoHeight"), Boolean)
        Me.AccountsCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCmb.Properties.ImmediatePopup = True
        Me.AccountsCmb.Properties.NullText = resources.GetString("AccountsCmb.Properties.NullText")
        Me.AccountsCmb.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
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
        'PricePNL
        '
        Me.PricePNL.Controls.Add(Me.GroupControl6)
        resources.ApplyResources(Me.PricePNL, "PricePNL")
        Me.PricePNL.Name = "PricePNL"
        Me.PricePNL.Tag = "Choose Price"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.GheimatCMB)
        resources.ApplyResources(Me.GroupControl6, "GroupControl6")
        Me.GroupControl6.Name = "GroupControl6"
        '
        'GheimatCMB
        '
        resources.ApplyResources(Me.GheimatCMB, "GheimatCMB")
        Me.GheimatCMB.EnterMoveNextControl = True
        Me.GheimatCMB.Name = "GheimatCMB"
        Me.GheimatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AutoHeight = CType(resources.GetObject("GheimatCMB.Properties.AutoHeight"), Boolean)
        Me.GheimatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GheimatCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GheimatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'NamePNL
        '
        Me.NamePNL.Controls.Add(Me.GroupControl7)
        resources.ApplyResources(Me.NamePNL, "NamePNL")
        Me.NamePNL.Name = "NamePNL"
        Me.NamePNL.Tag = "Customer Name"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.NameBox)
        resources.ApplyResources(Me.GroupControl7, "GroupControl7")
        Me.GroupControl7.Name = "GroupControl7"
        '
        'NameBox
        '
        resources.ApplyResources(Me.NameBox, "NameBox")
        Me.NameBox.EnterMoveNextControl = True
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Properties.AutoHeight = CType(resources.GetObject("NameBox.Properties.AutoHeight"), Boolean)
        Me.NameBox.Properties.Mask.EditMask = resources.GetString("NameBox.Properties.Mask.EditMask")
        Me.NameBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NameBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NameBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NameBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NameBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NameBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        '
        'NumberPNL
        '
        Me.NumberPNL.Controls.Add(Me.GroupControl8)
        resources.ApplyResources(Me.NumberPNL, "NumberPNL")
        Me.NumberPNL.Name = "NumberPNL"
        Me.NumberPNL.Tag = "Code"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.NumberBox)
        resources.ApplyResources(Me.GroupControl8, "GroupControl8")
        Me.GroupControl8.Name = "GroupControl8"
        '
        'NumberBox
        '
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.AutoHeight = CType(resources.GetObject("NumberBox.Properties.AutoHeight"), Boolean)
        Me.NumberBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("NumberBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.NumberBox.Properties.Mask.EditMask = resources.GetString("NumberBox.Properties.Mask.EditMask")
        Me.NumberBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumberBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumberBox.Properties.Mask.MaskType = CType(resources.GetObject("NumberBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumberBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NumberBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NumberBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NumberBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        '
        'DatePNL
        '
        Me.DatePNL.Controls.Add(Me.GroupControl9)
        resources.ApplyResources(Me.DatePNL, "DatePNL")
        Me.DatePNL.Name = "DatePNL"
        Me.DatePNL.Tag = "Date"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.DateBox)
        resources.ApplyResources(Me.GroupControl9, "GroupControl9")
        Me.GroupControl9.Name = "GroupControl9"
        '
        'DateBox
        '
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1389/11/18"
        Me.DateBox.MiladiDate = New Date(2011, 2, 7, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1389/11/18"
        '
        'InventoryInSerialPNL
        '
        Me.InventoryInSerialPNL.Controls.Add(Me.InventoryIN)
        resources.ApplyResources(Me.InventoryInSerialPNL, "InventoryInSerialPNL")
        Me.InventoryInSerialPNL.Name = "InventoryInSerialPNL"
        Me.InventoryInSerialPNL.Tag = "InventoryInSerial"
        '
        'InventoryIN
        '
        Me.InventoryIN.Controls.Add(Me.InventoryInfoTXT)
        Me.InventoryIN.Controls.Add(Me.InventorySerialBox)
        resources.ApplyResources(Me.InventoryIN, "InventoryIN")
        Me.InventoryIN.Name = "InventoryIN"
        '
        'InventoryInfoTXT
        '
        resources.ApplyResources(Me.InventoryInfoTXT, "InventoryInfoTXT")
        Me.InventoryInfoTXT.MenuManager = Me.InvoiceRibbon
        Me.InventoryInfoTXT.Name = "InventoryInfoTXT"
        Me.InventoryInfoTXT.Properties.Appearance.BackColor = CType(resources.GetObject("InventoryInfoTXT.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.InventoryInfoTXT.Properties.Appearance.Options.UseBackColor = True
        Me.InventoryInfoTXT.Properties.AutoHeight = CType(resources.GetObject("InventoryInfoTXT.Properties.AutoHeight"), Boolean)
        '
        'InventorySerialBox
        '
        resources.ApplyResources(Me.InventorySerialBox, "InventorySerialBox")
        Me.InventorySerialBox.EnterMoveNextControl = True
        Me.InventorySerialBox.Name = "InventorySerialBox"
        Me.InventorySerialBox.Properties.AutoHeight = CType(resources.GetObject("InventorySerialBox.Properties.AutoHeight"), Boolean)
        Me.InventorySerialBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("InventorySerialBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.InventorySerialBox.Properties.Mask.EditMask = resources.GetString("InventorySerialBox.Properties.Mask.EditMask")
        Me.InventorySerialBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("InventorySerialBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.InventorySerialBox.Properties.Mask.MaskType = CType(resources.GetObject("InventorySerialBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.InventorySerialBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("InventorySerialBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.InventorySerialBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("InventorySerialBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GoodInfo)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        '
        'MaliatAmountTXT
        '
        resources.ApplyResources(Me.MaliatAmountTXT, "MaliatAmountTXT")
        Me.MaliatAmountTXT.MenuManager = Me.InvoiceRibbon
        Me.MaliatAmountTXT.Name = "MaliatAmountTXT"
        Me.MaliatAmountTXT.Properties.AllowFocused = False
        Me.MaliatAmountTXT.Properties.Appearance.Font = CType(resources.GetObject("MaliatAmountTXT.Properties.Appearance.Font"), System.Drawing.Font)
        Me.MaliatAmountTXT.Properties.Appearance.Options.UseFont = True
        Me.MaliatAmountTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.MaliatAmountTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MaliatAmountTXT.Properties.NullText = resources.GetString("MaliatAmountTXT.Properties.NullText")
        Me.MaliatAmountTXT.Properties.ReadOnly = True
        Me.MaliatAmountTXT.StyleController = Me.MainLayout
        Me.MaliatAmountTXT.TabStop = False
        '
        'KalaTotalTXT
        '
        resources.ApplyResources(Me.KalaTotalTXT, "KalaTotalTXT")
        Me.KalaTotalTXT.MenuManager = Me.InvoiceRibbon
        Me.KalaTotalTXT.Name = "KalaTotalTXT"
        Me.KalaTotalTXT.Properties.AllowFocused = False
        Me.KalaTotalTXT.Properties.Appearance.Font = CType(resources.GetObject("KalaTotalTXT.Properties.Appearance.Font"), System.Drawing.Font)
        Me.KalaTotalTXT.Properties.Appearance.Options.UseFont = True
        Me.KalaTotalTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.KalaTotalTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.KalaTotalTXT.Properties.NullText = resources.GetString("KalaTotalTXT.Properties.NullText")
        Me.KalaTotalTXT.Properties.ReadOnly = True
        Me.KalaTotalTXT.StyleController = Me.MainLayout
        Me.KalaTotalTXT.TabStop = False
        '
        'OtherTotalTXT
        '
        resources.ApplyResources(Me.OtherTotalTXT, "OtherTotalTXT")
        Me.OtherTotalTXT.MenuManager = Me.InvoiceRibbon
        Me.OtherTotalTXT.Name = "OtherTotalTXT"
        Me.OtherTotalTXT.Properties.AllowFocused = False
        Me.OtherTotalTXT.Properties.Appearance.Font = CType(resources.GetObject("OtherTotalTXT.Properties.Appearance.Font"), System.Drawing.Font)
        Me.OtherTotalTXT.Properties.Appearance.Options.UseFont = True
        Me.OtherTotalTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.OtherTotalTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OtherTotalTXT.Properties.NullText = resources.GetString("OtherTotalTXT.Properties.NullText")
        Me.OtherTotalTXT.Properties.ReadOnly = True
        Me.OtherTotalTXT.StyleController = Me.MainLayout
        Me.OtherTotalTXT.TabStop = False
        '
        'FactorTotalTXT
        '
        resources.ApplyResources(Me.FactorTotalTXT, "FactorTotalTXT")
        Me.FactorTotalTXT.MenuManager = Me.InvoiceRibbon
        Me.FactorTotalTXT.Name = "FactorTotalTXT"
        Me.FactorTotalTXT.Properties.Appearance.Font = CType(resources.GetObject("FactorTotalTXT.Properties.Appearance.Font"), System.Drawing.Font)
        Me.FactorTotalTXT.Properties.Appearance.Options.UseFont = True
        Me.FactorTotalTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.FactorTotalTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.FactorTotalTXT.Properties.ReadOnly = True
        Me.FactorTotalTXT.StyleController = Me.MainLayout
        Me.FactorTotalTXT.TabStop = False
        '
        'TotalWeightTXT
        '
        resources.ApplyResources(Me.TotalWeightTXT, "TotalWeightTXT")
        Me.TotalWeightTXT.MenuManager = Me.InvoiceRibbon
        Me.TotalWeightTXT.Name = "TotalWeightTXT"
        Me.TotalWeightTXT.Properties.AllowFocused = False
        Me.TotalWeightTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.TotalWeightTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TotalWeightTXT.Properties.NullText = resources.GetString("TotalWeightTXT.Properties.NullText")
        Me.TotalWeightTXT.Properties.ReadOnly = True
        Me.TotalWeightTXT.StyleController = Me.MainLayout
        Me.TotalWeightTXT.TabStop = False
        '
        'TotalItemsTXT
        '
        resources.ApplyResources(Me.TotalItemsTXT, "TotalItemsTXT")
        Me.TotalItemsTXT.MenuManager = Me.InvoiceRibbon
        Me.TotalItemsTXT.Name = "TotalItemsTXT"
        Me.TotalItemsTXT.Properties.Appearance.Options.UseTextOptions = True
        Me.TotalItemsTXT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TotalItemsTXT.Properties.NullText = resources.GetString("TotalItemsTXT.Properties.NullText")
        Me.TotalItemsTXT.Properties.ReadOnly = True
        Me.TotalItemsTXT.StyleController = Me.MainLayout
        Me.TotalItemsTXT.TabStop = False
        '
        'MainGrid
        '
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.UnitCmbEditor, Me.ColorCmbEditor, Me.SizeCmbEditor, Me.VisitorRowCmbEditor, Me.SerialCmbEditor, Me.codecmbeditor, Me.DefaultTextEditor, Me.PriceCmbEditor, Me.WareHouseCmbEditor, Me.PriceTXtEditor, Me.QuantityTextEditor, Me.WeightCarTextEditor, Me.WeighCarwithBarTextEditor, Me.DisPerTextEditor, Me.GoodCmbEditor, Me.DateExpireEditor, Me.DefaultDateexpireTextEditor})
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.MainGridView.DetailHeight = 330
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsNavigation.AutoMoveRowFocus = False
        Me.MainGridView.OptionsNavigation.UseTabKey = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        '
        'UnitCmbEditor
        '
        Me.UnitCmbEditor.Appearance.BackColor = CType(resources.GetObject("UnitCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.UnitCmbEditor.Appearance.Options.UseBackColor = True
        Me.UnitCmbEditor.Appearance.Options.UseTextOptions = True
        Me.UnitCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UnitCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.UnitCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.UnitCmbEditor, "UnitCmbEditor")
        Me.UnitCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UnitCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UnitCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.UnitCmbEditor.DropDownRows = 2
        Me.UnitCmbEditor.Name = "UnitCmbEditor"
        Me.UnitCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'ColorCmbEditor
        '
        Me.ColorCmbEditor.Appearance.BackColor = CType(resources.GetObject("ColorCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.ColorCmbEditor.Appearance.Options.UseBackColor = True
        Me.ColorCmbEditor.Appearance.Options.UseTextOptions = True
        Me.ColorCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.ColorCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ColorCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ColorCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.ColorCmbEditor.Name = "ColorCmbEditor"
        '
        'SizeCmbEditor
        '
        Me.SizeCmbEditor.Appearance.BackColor = CType(resources.GetObject("SizeCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SizeCmbEditor.Appearance.Options.UseBackColor = True
        Me.SizeCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SizeCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SizeCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SizeCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SizeCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SizeCmbEditor.Name = "SizeCmbEditor"
        '
        'VisitorRowCmbEditor
        '
        Me.VisitorRowCmbEditor.Appearance.BackColor = CType(resources.GetObject("VisitorRowCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.VisitorRowCmbEditor.Appearance.Options.UseBackColor = True
        Me.VisitorRowCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorRowCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorRowCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.VisitorRowCmbEditor.Name = "VisitorRowCmbEditor"
        '
        'SerialCmbEditor
        '
        Me.SerialCmbEditor.Appearance.BackColor = CType(resources.GetObject("SerialCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SerialCmbEditor.Appearance.Options.UseBackColor = True
        Me.SerialCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SerialCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SerialCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SerialCmbEditor.Name = "SerialCmbEditor"
        '
        'codecmbeditor
        '
        Me.codecmbeditor.Appearance.BackColor = CType(resources.GetObject("codecmbeditor.Appearance.BackColor"), System.Drawing.Color)
        Me.codecmbeditor.Appearance.Options.UseBackColor = True
        Me.codecmbeditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("codecmbeditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.codecmbeditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.codecmbeditor.DisplayMember = "Code"
        Me.codecmbeditor.Name = "codecmbeditor"
        Me.codecmbeditor.ShowHeader = False
        Me.codecmbeditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.codecmbeditor.ValueMember = "Code"
        '
        'DefaultTextEditor
        '
        Me.DefaultTextEditor.Appearance.BackColor = CType(resources.GetObject("DefaultTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DefaultTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.DefaultTextEditor, "DefaultTextEditor")
        Me.DefaultTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DefaultTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DefaultTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DefaultTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DefaultTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DefaultTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DefaultTextEditor.Name = "DefaultTextEditor"
        '
        'PriceCmbEditor
        '
        Me.PriceCmbEditor.Appearance.BackColor = CType(resources.GetObject("PriceCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.PriceCmbEditor, "PriceCmbEditor")
        Me.PriceCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PriceCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.PriceCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.PriceCmbEditor.EditFormat.FormatString = "c"
        Me.PriceCmbEditor.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceCmbEditor.Name = "PriceCmbEditor"
        '
        'WareHouseCmbEditor
        '
        Me.WareHouseCmbEditor.Appearance.BackColor = CType(resources.GetObject("WareHouseCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WareHouseCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.WareHouseCmbEditor, "WareHouseCmbEditor")
        Me.WareHouseCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("WareHouseCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.WareHouseCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.WareHouseCmbEditor.Name = "WareHouseCmbEditor"
        '
        'PriceTXtEditor
        '
        Me.PriceTXtEditor.Appearance.BackColor = CType(resources.GetObject("PriceTXtEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.PriceTXtEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.PriceTXtEditor, "PriceTXtEditor")
        Me.PriceTXtEditor.Mask.EditMask = resources.GetString("PriceTXtEditor.Mask.EditMask")
        Me.PriceTXtEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("PriceTXtEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.PriceTXtEditor.Mask.MaskType = CType(resources.GetObject("PriceTXtEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PriceTXtEditor.Mask.SaveLiteral = CType(resources.GetObject("PriceTXtEditor.Mask.SaveLiteral"), Boolean)
        Me.PriceTXtEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("PriceTXtEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.PriceTXtEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PriceTXtEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PriceTXtEditor.Name = "PriceTXtEditor"
        '
        'QuantityTextEditor
        '
        Me.QuantityTextEditor.Appearance.BackColor = CType(resources.GetObject("QuantityTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.QuantityTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.QuantityTextEditor, "QuantityTextEditor")
        Me.QuantityTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("QuantityTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.QuantityTextEditor.Mask.SaveLiteral = CType(resources.GetObject("QuantityTextEditor.Mask.SaveLiteral"), Boolean)
        Me.QuantityTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("QuantityTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.QuantityTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("QuantityTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.QuantityTextEditor.Name = "QuantityTextEditor"
        '
        'WeightCarTextEditor
        '
        Me.WeightCarTextEditor.Appearance.BackColor = CType(resources.GetObject("WeightCarTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WeightCarTextEditor.Appearance.Options.UseBackColor = True
        Me.WeightCarTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("WeightCarTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.WeightCarTextEditor.Mask.SaveLiteral = CType(resources.GetObject("WeightCarTextEditor.Mask.SaveLiteral"), Boolean)
        Me.WeightCarTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("WeightCarTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.WeightCarTextEditor.Name = "WeightCarTextEditor"
        '
        'WeighCarwithBarTextEditor
        '
        Me.WeighCarwithBarTextEditor.Appearance.BackColor = CType(resources.GetObject("WeighCarwithBarTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.WeighCarwithBarTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.WeighCarwithBarTextEditor, "WeighCarwithBarTextEditor")
        Me.WeighCarwithBarTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.WeighCarwithBarTextEditor.Mask.SaveLiteral = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.SaveLiteral"), Boolean)
        Me.WeighCarwithBarTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("WeighCarwithBarTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.WeighCarwithBarTextEditor.Name = "WeighCarwithBarTextEditor"
        '
        'DisPerTextEditor
        '
        Me.DisPerTextEditor.Appearance.BackColor = CType(resources.GetObject("DisPerTextEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.DisPerTextEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.DisPerTextEditor, "DisPerTextEditor")
        Me.DisPerTextEditor.Mask.EditMask = resources.GetString("DisPerTextEditor.Mask.EditMask")
        Me.DisPerTextEditor.Mask.IgnoreMaskBlank = CType(resources.GetObject("DisPerTextEditor.Mask.IgnoreMaskBlank"), Boolean)
        Me.DisPerTextEditor.Mask.MaskType = CType(resources.GetObject("DisPerTextEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DisPerTextEditor.Mask.SaveLiteral = CType(resources.GetObject("DisPerTextEditor.Mask.SaveLiteral"), Boolean)
        Me.DisPerTextEditor.Mask.ShowPlaceHolders = CType(resources.GetObject("DisPerTextEditor.Mask.ShowPlaceHolders"), Boolean)
        Me.DisPerTextEditor.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DisPerTextEditor.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DisPerTextEditor.Name = "DisPerTextEditor"
        '
        'GoodCmbEditor
        '
        Me.GoodCmbEditor.Appearance.BackColor = CType(resources.GetObject("GoodCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.GoodCmbEditor.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.GoodCmbEditor, "GoodCmbEditor")
        Me.GoodCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.GoodCmbEditor.DisplayMember = "Title"
        Me.GoodCmbEditor.Name = "GoodCmbEditor"
        Me.GoodCmbEditor.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.GoodCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.GoodCmbEditor.ValueMember = "GoodSyscode"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'DateExpireEditor
        '
        Me.DateExpireEditor.Appearance.BackColor = CType(resources.GetObject("DateExpireEditor.Appearance.BackColor"), System.Drawing.Color)
    End Sub
End Class
