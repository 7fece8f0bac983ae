' Shows a GoodCls record in this editing form and keeps its detail grids in step with it.
' Assigning CurrentGood copies the record's fields into the editor controls and then calls
' FillSizeAndColor. FillSizeAndColor binds seven grids to AutoUpdateTable instances, each filled
' by a stored procedure keyed on the good's SysCode. SetGroups, SetGroup3, SetTaxUnitList and
' SetAccountCmb set up the lookup editors from shared lists on GoodCls and PersonAccount.
' SetAccountCmb reads CurrentGood.SellerId, so a record must be assigned before it runs; otherwise
' the Try block catches the null reference and reports it as an error.
Imports Belroro.net.Customizer
Imports System.Drawing.Printing
Imports Belroro.net.Printing
Imports System.ServiceModel
Imports CommonTools.SqlTools
Imports QuaneRel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Partial Public Class AddKalaForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FormLoad"
    ''' <summary>
    ''' Exposes CancelBtn under a second name so callers can reach the close button through
    ''' CmdClose.
    ''' </summary>
    ReadOnly Property CmdClose As SimpleButton
        Get
            Return CancelBtn
        End Get
    End Property
    ''' <summary>
    ''' WithEvents lets handlers in other parts of the class use Handles on the events of these
    ''' tables; each table backs one grid in FillSizeAndColor.
    ''' </summary>
    WithEvents ColorAU As New AutoUpdateTable
    WithEvents SizeAU As New AutoUpdateTable
    WithEvents VisitorAU As New AutoUpdateTable
    WithEvents GoodsAU As New AutoUpdateTable
    WithEvents MoreBarcodeU As New AutoUpdateTable
    WithEvents WareHouseAU As New AutoUpdateTable
    WithEvents PromotionAU As New AutoUpdateTable
    ''' <summary>
    ''' Stays False in this file; the CurrentGood setter reads it to decide whether to overwrite the
    ''' second group of controls.
    ''' </summary>
    Dim AnySuccess As Boolean = False



#End Region
    ''' <summary>
    ''' The setter pushes values into the controls and does not read them back.
    ''' </summary>
    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(value As GoodCls)
            _CurrentGood = value
            With _CurrentGood
                BarcodeBox.EditValue = .BarCode
                CodeBox.EditValue = .Code
                CommentBox.EditValue = .Comment
                Feild1Box.EditValue = .Field1
                Feild2Box.EditValue = .Field2
                Feild3Box.EditValue = .Field3
                Price1Box.EditValue = .SalePrice1
                Price2Box.EditValue = .SalePrice2
                Price3Box.EditValue = .SalePrice3
                Price4Box.EditValue = .SalePrice4
                Price5Box.EditValue = .SalePrice5
                SecUnitBox.EditValue = .SecUnit
                TermBox.EditValue = .Term
                NameBox.EditValue = .Title
                UnitRateBox.EditValue = .UnitRate
                UserPriceBox.EditValue = .UserPrice
                WeightBox.EditValue = .Weight
                ' The second block runs for an existing good (SysCode > 0) or while AnySuccess is
                ' False. Example: SysCode 0 with AnySuccess True skips it, so those controls keep
                ' their current values. The Or operator evaluates both sides, which is harmless
                ' here.
                If _CurrentGood.SysCode > 0 Or Not AnySuccess Then
                    DiscountPerBox.EditValue = .DiscountPer
                    FstUnitBox.EditValue = .FstUnit
                    ' An id of 0 becomes DBNull, so the lookup shows an empty value rather than
                    ' looking for a row with id 0.
                    Group1CMB.EditValue = IIf(.GroupId1 = 0, DBNull.Value, .GroupId1)
                    Group2CMB.EditValue = IIf(.Groupid2 = 0, DBNull.Value, .Groupid2)
                    Group3CMB.EditValue = IIf(.Groupid3 = 0, DBNull.Value, .Groupid3)
                    TaxUnitCmb.EditValue = IIf(.TaxUnitId = 0, DBNull.Value, .TaxUnitId)
                    CategoryCMB.EditValue = IIf(.CategoryID = 0, DBNull.Value, .CategoryID)
                    OrderPointBox.EditValue = .OrderPoint
                    SerialChk.Checked = .SerialNo
                    NotReturnCHK.Checked = .NotReturn
                    ExpireCHK.Checked = .DateExpire
                    AndroidServerCHK.Checked = .SendToServer
                    AlarmBox.EditValue = .Alarm
                    TechnicalBox.Text = .TechnicalTXT
                    MaxBOX.EditValue = .MaxQTY
                    CheckBox1.Checked = .ritTolft
                    UnderSalePriceCHBox.Checked = .UnderSalePrice
                    DiscountCardCHBox.Checked = .IsCardDiscount
                    HasPromotionCHK.Checked = .HasPromotion
                    If .SysCode > 0 Then
                        MaliatArzeshAfzoodehBOX.EditValue = .MaliatArzeshAfzoodeh
                        AvarezBOX.EditValue = .Avarez
                    Else
                        AvarezBOX.EditValue = Convert.ToDouble(PelvaVel.MySetting.SqlGetSetting("Program.Avarez", "", PelvaVel.MySetting.SettingType.Company, "Avarez"))
                        MaliatArzeshAfzoodehBOX.EditValue = Convert.ToDouble(PelvaVel.MySetting.SqlGetSetting("Program.Maliat", "", PelvaVel.MySetting.SettingType.Company, "Maliat"))
                    End If
                    TypeCMb.EditValue = .Type
                    VisitorPerBox.EditValue = .VisitorPer
                    Field4Txt.EditValue = .Field4
                    Field5Txt.EditValue = .Field5
                    LocatedTXT.EditValue = .Located
                    IdTaxGovTXT.EditValue = .IdTaxGov
                    AccountCode = .SellerId
                End If
            End With
            ' Runs on every assignment, whether or not the block above ran, so the grids always
            ' follow the assigned record's SysCode.
            FillSizeAndColor()
        End Set
    End Property

    ''' <summary>
    ''' Because the constructor is Private, only code inside AddKalaForm can create an instance.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    Private Sub SetGroups()
        Dim grop1 As RepositoryItemLookUpEdit = Group1CMB.Properties

        ' The LookUpColumnInfo arguments give GroupName width 55, visible and right-aligned.
        ' GroupId has width 10 and is hidden because its visible argument is False, yet it is
        ' still there to serve as ValueMember.
        grop1.Columns.Add(New LookUpColumnInfo("GroupName", "", 55, , , True, HorzAlignment.Far))
        grop1.Columns.Add(New LookUpColumnInfo("GroupId", "", 10, FormatType.None, "", False, HorzAlignment.Default))
        grop1.ShowFooter = False
        grop1.ShowFooter = False
        grop1.DisplayMember = "GroupName"
        grop1.ValueMember = "GroupId"

        ' Binds to a list shared through GoodCls, so every open form reads the same group data.
        grop1.DataSource = GoodCls.GroupList1

        grop1 = Nothing
        Dim grop2 As RepositoryItemLookUpEdit = Group2CMB.Properties

        grop2.Columns.Add(New LookUpColumnInfo("GroupName", "", 55, , , True, HorzAlignment.Far))
        grop2.Columns.Add(New LookUpColumnInfo("GroupId", "", 10, FormatType.None, "", False, HorzAlignment.Default))
        grop2.ShowFooter = False
        grop2.ShowFooter = False
        grop2.DisplayMember = "GroupName"
        grop2.ValueMember = "GroupId"

        grop2.DataSource = GoodCls.GroupList2

        grop2 = Nothing
    End Sub
    ''' <summary>
    ''' Unlike SetGroups, this adds no columns and hides the header, so group 3 uses the editor's
    ''' default column handling.
    ''' </summary>
    Private Sub SetGroup3()
        Dim grop3 As RepositoryItemLookUpEdit = Group3CMB.Properties
        grop3.ShowFooter = False
        grop3.ShowFooter = False
        grop3.ShowHeader = False
        grop3.DisplayMember = "GroupName"
        grop3.ValueMember = "GroupId"

        grop3.DataSource = GoodCls.GroupList3

        grop3 = Nothing
    End Sub
    ''' <summary>
    ''' The tax unit lookup shows the Unit column and stores Id, which matches the TaxUnitId that
    ''' the CurrentGood setter assigns.
    ''' </summary>
    Private Sub SetTaxUnitList()
        Dim grop As RepositoryItemLookUpEdit = TaxUnitCmb.Properties
        grop.ShowFooter = False
        grop.ShowFooter = False
        grop.ShowHeader = False
        grop.DisplayMember = "Unit"
        grop.ValueMember = "Id"

        grop.DataSource = GoodCls.TaxUnitList

        grop = Nothing
    End Sub
    Private Sub SetAccountCmb()
        Try
            Dim DispalyMember As String = ""
            ' The setting chooses the field the customizer works with. The default "1" gives
            ' Title, and a value outside 0 to 2 leaves DispalyMember unset.
            Select Case Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.Invoice.SelectPersonCheckOPt", "1", PelvaVel.MySetting.SettingType.Normal, Nothing))
                Case 0

                    DispalyMember = "AccountSysCode"
                Case 1

                    DispalyMember = "Title"
                Case 2

                    DispalyMember = "Code"
            End Select
            SellerCmb.Properties.DataSource = PersonAccount.AccountsList(False)
            ' DisplayMember and ValueMember are fixed whatever the setting says, so the stored
            ' value is always AccountSysCode.
            SellerCmb.Properties.DisplayMember = "Title"
            SellerCmb.Properties.ValueMember = "AccountSysCode"
            PersonLC = New GridLookUpEditCustomizer(SellerCmb, DispalyMember, False)
            ' The saved grid layout is loaded before the default settings are applied.
            PersonLC.LoadLayout("FactorAccountCMBLoockupGrid")
            PersonLC.SetDefaultSettings()
            ' A SellerId of 0 or less leaves the seller unselected.
            If CurrentGood.SellerId > 0 Then AccountCode = CurrentGood.SellerId
        Catch ex As Exception
            ' Any failure is reported in a message box, and the form goes on without a working
            ' seller lookup.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub FillSizeAndColor()
        ColorAU.SelectCMd = ColorAU.MakeCommand("STPListGoodColor", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        ColorGrid.DataSource = ColorAU.FilledDT
        ColorAU.AutoUpdate = True
        ColorAU.ContinueWithError = True

        SizeAU.SelectCMd = SizeAU.MakeCommand("STPListGoodSize", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        SizeGrid.DataSource = SizeAU.FilledDT
        SizeAU.AutoUpdate = True
        SizeAU.ContinueWithError = True

        VisitorAU.SelectCMd = VisitorAU.MakeCommand("STPListGoodVisitor", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        VisitorGrid.DataSource = VisitorAU.FilledDT
        VisitorAU.AutoUpdate = True
        VisitorAU.ContinueWithError = True


        ' Loads the goods consumed by this good, keyed on its SysCode like the other tables.
        GoodsAU.SelectCMd = GoodsAU.MakeCommand("STPListConsumedGoods", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))

        GoodsGrid.DataSource = GoodsAU.FilledDT
        GoodsAU.AutoUpdate = True
        GoodsAU.ContinueWithError = True

        PromotionAU.SelectCMd = PromotionAU.MakeCommand("STPListPromotionGoods", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        PromotionGrid.DataSource = PromotionAU.FilledDT
        PromotionAU.AutoUpdate = True
        PromotionAU.ContinueWithError = True


        ' Holds the good's extra barcodes, separate from the main BarcodeBox value.
        MoreBarcodeU.SelectCMd = MoreBarcodeU.MakeCommand("STPListMoreBarcode", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        BarcodeGrid.DataSource = MoreBarcodeU.FilledDT
        MoreBarcodeU.AutoUpdate = True
        MoreBarcodeU.ContinueWithError = True

        ' The warehouse table is set up last; the tables are independent of each other, so their
        ' order does not matter.
        WareHouseAU.SelectCMd = WareHouseAU.MakeCommand("STPListGoodWareHouse", New SqlClient.SqlParameter("@GoodSysCode", CurrentGood.SysCode))
        WareHouseGrid.DataSource = WareHouseAU.FilledDT
        WareHouseAU.AutoUpdate = True
        WareHouseAU.ContinueWithError = True
    End Sub

End Class
