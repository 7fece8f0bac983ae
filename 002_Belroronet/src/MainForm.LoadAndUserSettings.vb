' Sets up the main ribbon MDI window when it loads and saves its per-user state when it closes.
' MainForm_Load applies the font and skin, subscribes to document changes, and enables ribbon
' items by license feature (AppVar.LockInfo.CheckFeature) and user policy (CheckPolicy). It then
' calls UserDependSetting, which builds menus, restores saved form settings and toolbar layout,
' and sets credit permissions. SaveFormSettings writes the same setting keys back on close. Other
' handlers turn document and account changes into toolbar messages, and build window-list and
' shortcut items whose Tag holds the target form or CustomMenu. Option Compare Text makes string
' comparisons here, such as SkinName = "The Bezier" and Item.Name = "_WindowList", ignore case.
Option Compare Text

Imports CommonTools
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Runtime
Imports System.Drawing
Imports DevExpress.XtraReports.Services
Imports DevExpress.XtraReports.Design
Imports CommonSqlServer
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports Belroro.PelvaVel
Imports Belroro.Json
Imports System.Reflection
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel
Imports System.ServiceModel
Imports PosInterface
Imports System.IO
Imports Elnotec.Net.PrinterCommand
Imports Newtonsoft.Json
Imports System.Media
Imports System.Xml.Serialization
Imports System.IO.Ports
Imports System.ServiceModel.Configuration
Imports System.Data.SqlTypes
Imports PcPos

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "System Event"
    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' The default font and the menu font are built from the same three appearance
            ' settings, so both always match.
            DevExpress.XtraEditors.WindowsFormsSettings.DefaultFont = New System.Drawing.Font(ProgramSetting.Appearance.MainFont, ProgramSetting.Appearance.MainFontSize, ProgramSetting.Appearance.MainFontStyle)
            DevExpress.XtraEditors.WindowsFormsSettings.DefaultMenuFont = New System.Drawing.Font(ProgramSetting.Appearance.MainFont, ProgramSetting.Appearance.MainFontSize, ProgramSetting.Appearance.MainFontStyle)
            ' The skin comes from a user setting that defaults to "Liquid Sky". Only "The Bezier"
            ' takes a second argument, an SVG palette name read from its own setting, which
            ' defaults to "Leaf Rustle".
            Dim SkinName As String = MySetting.SqlGetSetting("Interface.GridLookAndFeel", "Liquid Sky", MySetting.SettingType.UserSetting, "GridLookAndFeel")
            If SkinName = "The Bezier" Then
                DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(SkinName, MySetting.SqlGetSetting("Interface.SvgPaletteName", "Leaf Rustle", MySetting.SettingType.UserSetting, "SvgPaletteName"))
            Else
                DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(SkinName)
            End If

            ' The event is attached through the class name rather than an instance, so an add,
            ' edit or delete of any document reaches DocumentMonitor_DocModified.
            AddHandler DocumentCls.DocModified, AddressOf DocumentMonitor_DocModified

            ' IIf evaluates both branches and returns Object. The label is hidden only for the
            ' Successfull status; any other lock status, NotFound included, shows it.
            DemoVersionLbl.Visibility = IIf(AppVar.LockInfo.ConnectionStatus = LockCls.LockConnectionStatus.Successfull, BarItemVisibility.Never, BarItemVisibility.Always)

            ' Publishes this form through AppVar before the rest of loading runs.
            AppVar.MainMIDIForm = Me

            SetDateTime()
            SetManualGC()
            GetScd(Nothing, Nothing)

            ' Ties the info box's visibility to the ShowInfoBox check state. LoadFormSettings
            ' later sets that state from the saved setting, and this binding carries it over to
            ' the info box.
            Infobox.DataBindings.Add(New Binding("Visible", ShowInfoBox, "Checked"))

#Region "Restrict Form Setting"

            ' Feature-only gates. CostInvoiceAddBTN is assigned again in UserDependSetting from a
            ' policy alone, and that later assignment is the value that stays.
            CostInvoiceAddBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Hazine_Daramad_Factor)
            UserMenuSettingBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus)
            BarcodePrintBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.BarcodePrint)
            InventoryInBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Inventory)
            InventoryOutBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Inventory)
            NewPricingBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Pricing)
            NewDistributionListBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Distribution)
            btnProject.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)

            BtnOpeningBalance.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.DocUment_OpeningBalance, True)
            MapBTN.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Map)
            ' Only members of user group 1 get this button.
            DefaultAccSettingBtn.Enabled = AppVar.CurrentUser.UserGroupId = 1

            MovadianTabPolicySetting()
            eShopTabPolicySetting()

            ' And, not AndAlso, so both the feature check and the policy check always run. Each
            ' chart item below then also needs its own policy. The Else branch leaves the chart
            ' items' visibility as it was.
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.ManagerDashbord) And CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart, True) Then
                MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.True

                CostBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Cost, True)
                BankAndCashBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_CashAndBank, True)
                SalesBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Sales, True)
                ChecksBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Checks, True)
                BenefitBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Benefit, True)
                VisitorBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Visitors, True)
                GoodsBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Goods, True)
                PersonBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Person, True)
                StateCityZoneBST.Visible = CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_Zone, True)

                DashboardDesignBTN.Enabled = True
            Else
                MainRibbon.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.False
                DashboardDesignBTN.Enabled = False
            End If


#End Region
            ' Order matters: title and plugins first, then the user-dependent menus and policies,
            ' then ribbon activation, shortcuts and the home page.
            AppVar.SetProgramTitle()
            AddAllPrinterPlugins()
            AddAllPlugins_01()

            UserDependSetting()

            MainRibbon.Active()

            MainRibbon.LoadUserShortCuts()
            HomePageForm.CustomShow()

            XtraTabbedMdiManager1.UseFormIconAsPageImage = DevExpress.Utils.DefaultBoolean.False
            ' Same gate as the chart block but with the main-page policy. Even when the button is
            ' enabled, the dashboard opens by itself only if OpenMainDashboardOnEnter is set.
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.ManagerDashbord) And CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage, True) Then
                MainDashboardBTN.Enabled = True

                If ProgramSetting.Program.OpenMainDashboardOnEnter Then
                    MainPageDashbord.CustomShow()
                End If
            Else
                MainDashboardBTN.Enabled = False
            End If
            ' First-run setup runs last, after the home page and any dashboard are already shown.
            If AppVar.IsFirstTimeAppOpen Then
                FirstSetup()
            End If
        Catch ex As Exception
            ' Any failure during loading is reported and End then terminates the whole
            ' application, so the window is never left half configured.
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod()))
            End
        End Try
    End Sub
    ''' <summary>
    ''' Set only by FirstSetup's catch block. MainForm_FormClosing reads it to decide whether to
    ''' clear the first-run flag.
    ''' </summary>
    Private FirstSetupFailed As Boolean = False
    Public Sub FirstSetup()
        ' A failing step is reported and skips the steps after it, including the lock form; the
        ' first-run flag is then kept so the setup runs again on the next start.
        Try
            FiscalYearCls.SetupDatesForFirstTime()
            InitialSettings.SqlErrorMessageExecute()
            InitialSettings.EnableSqlClr()
            ' The lock form is offered only for NotFound; other unsuccessful statuses skip it.
            If AppVar.LockInfo.ConnectionStatus = LockCls.LockConnectionStatus.NotFound Then
                ShowLockInfoForm.CustomShow(True)
            End If
        Catch ex As Exception
            FirstSetupFailed = True
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub MovadianTabPolicySetting()
        ' Each Movadian button needs the feature and its own policy.
        MovadianSettingBtn.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Movadian) And CheckPolicy(UsermanagerCls.PolicyEnum.Movadian_Setting, True)
        TaxInvoiceBtn.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Movadian) And CheckPolicy(UsermanagerCls.PolicyEnum.Movadian_InvoiceList, True)
    End Sub
    Private Sub eShopTabPolicySetting()
        ' The first three eShop buttons need both the eShop feature and a policy. The last five
        ' depend on their policy alone.
        eShopSettingBtn.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.eShop) And CheckPolicy(UsermanagerCls.PolicyEnum.eShop_Setting, True)
        eShopInvoiceNoDownloadBtn.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.eShop) And CheckPolicy(UsermanagerCls.PolicyEnum.eShop_NewInvoiceList, True)
        eShopNewUsersListBtn.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.eShop) And CheckPolicy(UsermanagerCls.PolicyEnum.eShop_NewUserList, True)
        eShopInvoiceListBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.eShop_InvoiceList, True)
        eShopPersonListBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.eShop_PersonList, True)
        LogsReportBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.eShop_LogList, True)
        EshopNotSendListBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.eShop_SyncList, True)
        eShopSentDataBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.eShop_LogSyncedList, True)

    End Sub

    ''' <summary>
    ''' Menus are created and the new user is initialised before LoadFormSettings wires the toolbar
    ''' messages and restores the layout. The users' menus and the schedule are loaded after that.
    ''' </summary>
    Private Sub UserDependSetting()

        CreateMenus()
        NewUserInit()
        LoadFormSettings()

        LoadAllUsersMenu()
        SetTodayScadule()

        ' Nested IIf trace. If the policy passes and GozarAzSaghfEtebari is True, the result is
        ' AskPerMit. If the policy passes and the setting is False, it is AlwaysPermit. If the
        ' policy fails, it is NeverPermit. CreditPerson follows the same pattern with its own
        ' policy.
        AppVar.CreditPermition = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.Document_IgnorCredit, True), IIf(ProgramSetting.Doc.GozarAzSaghfEtebari, CreditPermitionCST.AskPerMit, CreditPermitionCST.AlwaysPermit), CreditPermitionCST.NeverPermit)
        AppVar.CreditPerson = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Credit, True), IIf(ProgramSetting.Doc.GozarAzSaghfEtebari, CreditPersonCST.AskPerMit, CreditPersonCST.AlwaysPermit), CreditPersonCST.NeverPermit)
        BackUpBBI.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Program_Backup, True)

        BankAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Bank_Add_Edit, True)
        GoodsAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Add, True)
        GoodsGroupAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Add, True)

        ' These two warehouse buttons are only ever switched on here, never off. When a check
        ' fails they keep whatever Enabled value they already had.
        If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Add, True) And AppVar.LockInfo.CheckFeature(LockCls.Feature.Multi_WareHouse) Then
            WarehouseAddBTN.Enabled = True
        End If
        If CheckPolicy(UsermanagerCls.PolicyEnum.TransferWareHouse, True) And AppVar.LockInfo.CheckFeature(LockCls.Feature.Multi_WareHouse) Then
            TransferWarehoseBBI.Enabled = True
        End If

        PersonAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Add, True)
        PersonGroupAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Add, True)

        CostAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Cost_Add_Edit, True)
        CostGroupBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Cost_Add_Edit, True)

        CostInvoiceAddBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Admin_InvoiceDaramad, True)
        CashRemainBtn.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Cash_ShowCashRemain, True)
        AccessSettingBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Setting_Users, True)

        FForoshBBI.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell_Add, True)
        FKharidBBI.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Add, True)
        FMarjoAzBBI.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Add, True)
        FMarjoBeBBI.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Add, True)
        ' Must follow the four assignments above: the invoice page is enabled if any one of its
        ' add buttons is.
        FactorRPG.Enabled = FForoshBBI.Enabled Or FKharidBBI.Enabled Or FMarjoAzBBI.Enabled Or FMarjoBeBBI.Enabled

        ' Viewing invoices needs any one of the four invoice policies.
        InvoiceViewBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell, True) Or CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy, True) Or CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy, True) Or CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell, True)
        DocViewBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Documnet, True)

        DocLockBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Document_HeadEdit, True)
        EditPersonBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Edit, True)
        EditGoodBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_Edit, True)
        ' Merging needs all three rights: head edit, row edit and delete.
        MergDocBTN.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.Document_HeadEdit, True) And CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_RowEdit, True) And CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete, True)

        GetFiscalYearList()

        FillUserDefinedDoc()
        TodayScadules()

        AdditionalSaleDevice.ShowBelroro()

    End Sub
    Private Sub LoginSetting()

        ProgramSetting.LoadUserSetting()

    End Sub
    Private Sub LoadFormSettings()
        ' The handlers are attached before the welcome note is posted through ToolBarMessage.
        AddHandler ToolBarMessage.ShowCustomMsg, AddressOf ShowToolBarMessage
        AddHandler ToolBarMessage.ShowPreMsg, AddressOf ShowToolBarPreDefinedMessage
        AddHandler ToolBarMessage.HideMsg, AddressOf HideToolBarMessage
        AddHandler ToolBarMessage.ShowInfoMsg, AddressOf ShowSideBarInfoMessage
        ToolBarMessage.ShowInfoMessage(My.Resources.WellComeNote)
        Me.WindowState = FormWindowState.Maximized

        ' The key is built from the form's Name. With a Name of MainForm it becomes
        ' "Style.MainFormShowSideBar", the same key SaveFormSettings writes. A missing value
        ' defaults to False.
        ShowInfoBox.Checked = CBool(MySetting.SqlGetSetting("Style." & Me.Name & "ShowSideBar", False, MySetting.SettingType.UserSetting, Me.Name & "ShowSideBar"))
        ' Restored under the "MainForm" key, the same key AddFormLayoutToDataBase uses on close.
        FormLayout.RestoreFormLayoutFromDataBase(MainRibbon.Toolbar, "MainForm")
    End Sub

    Public Sub SetBackGroundImage()
        ' Static locals are initialised once, on the first call, so the background and layout in
        ' effect then become the fallback for every later call.
        Static UserBackGroundBK As Image = Me.BackgroundImage
        Static UserBackGroundLayoutBK As Integer = Me.BackgroundImageLayout
        Try
            Dim ImagePath As String = MySetting.SqlGetSetting("Interface.BackGround", "", MySetting.SettingType.UserSetting, "BackGround")
            ' An empty path restores the saved fallback. A path to a file that does not exist
            ' leaves the current background untouched.
            If ImagePath = "" Then
                Me.BackgroundImage = UserBackGroundBK
                Me.BackgroundImageLayout = UserBackGroundLayoutBK
                Exit Sub
            End If
            If System.IO.File.Exists(ImagePath) Then
                Me.BackgroundImage = System.Drawing.Image.FromFile(ImagePath)
                ' The layout setting defaults to ImageLayout.Center and is converted implicitly to
                ' the layout property.
                Me.BackgroundImageLayout = MySetting.SqlGetSetting("Interface.BackGroundLayout", ImageLayout.Center, MySetting.SettingType.UserSetting, "BackGroundLayout")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod()))
            ' On an error only the image is reset; the layout keeps whatever value it had by then.
            Me.BackgroundImage = UserBackGroundBK
        End Try
    End Sub
    Private Sub SaveFormSettings()
        ' Errors are shown and swallowed, so a failed save does not stop the form from closing.
        Try
            MySetting.SqlSaveSetting("Style." & Me.Name & "ShowSideBar", ShowInfoBox.Checked, MySetting.SettingType.UserSetting)
            ToolBarMessage.HideToolBarMsg()
            SaveAllUsersMenu()

            FormLayout.AddFormLayoutToDataBase(MainRibbon.Toolbar, "MainForm")
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod()))
        End Try
    End Sub

#End Region

    Private Sub DocumentMonitor_DocModified(Sender As DocumentCls, Ststus As DocumentCls.DocStatus)
        Try
            Dim Msg As String = ""
            ' There is no Case Else, so an unlisted status yields an empty message, and only
            ' "<code>" is shown. Any exception is discarded so nothing propagates back into the
            ' code that raised the event.
            Select Case Ststus
                Case DocumentCls.DocStatus.Add
                    Msg = My.Resources.DocIsSaved
                Case DocumentCls.DocStatus.Delete
                    Msg = My.Resources.DocIsDeleted
                Case DocumentCls.DocStatus.Edit
                    Msg = My.Resources.DocIsEdited
            End Select
            ToolBarMessage.ShowInfoMessage(Msg & "<" & Sender.DocCode & ">", True)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the window list each time the menu opens. It finds the "_WindowList" separator and
    ''' deletes it and every item after it. It deletes from the end backward so the indices stay
    ''' valid; with 5 items and the marker at index 2 it removes 4, 3 and then 2. It leaves the loop
    ''' at once because the collection has changed.
    ''' </summary>
    Private Sub WindowsM_DropDownOpening(sender As System.Object, e As System.EventArgs)
        Dim WindowsMenu As ToolStripMenuItem
        WindowsMenu = CType(sender, ToolStripMenuItem)
        ' Item is typed as Object, so Item.Name is resolved late, at run time.
        For Each Item As Object In WindowsMenu.DropDownItems
            If Item.Name = "_WindowList" Then
                Dim i As Integer
                For i = WindowsMenu.DropDownItems.Count - 1 To WindowsMenu.DropDownItems.IndexOf(Item) Step -1
                    WindowsMenu.DropDownItems.RemoveAt(i)
                Next
                Exit For
            End If
        Next
        'Add the window list
        If Me.MdiChildren Is Nothing OrElse Me.MdiChildren.GetUpperBound(0) < 0 Then Exit Sub

        Dim separator As ToolStripSeparator
        separator = New ToolStripSeparator
        separator.Name = "_WindowList"
        WindowsMenu.DropDownItems.Add(separator)

        ' Each child gets an item whose Tag holds the form for WindowClick. Only the active child
        ' is checked.
        For Each frm As Form In MyBase.MdiChildren
            Dim menuItem As ToolStripMenuItem
            menuItem = New ToolStripMenuItem(frm.Text, Nothing, AddressOf Me.WindowClick)
            menuItem.Tag = frm
            If Object.ReferenceEquals(Me.ActiveMdiChild, frm) Then menuItem.Checked = True
            WindowsMenu.DropDownItems.Add(menuItem)
        Next

    End Sub


    Private Sub WindowClick(ByVal S As Object, ByVal E As System.EventArgs)
        ' A minimized window is restored first; otherwise focusing it would leave it minimized.
        If CType(S.tag, Form).WindowState = FormWindowState.Minimized Then CType(S.tag, Form).WindowState = FormWindowState.Normal
        CType(S.tag, Form).Focus()
    End Sub
    Private Sub MainForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved only when CheckExit allows the close.
        If CheckExit(e) Then
            SaveFormSettings()
        End If
        ' This runs whether or not CheckExit allowed the close, so first-time setup is not
        ' repeated on the next start either way, unless it failed in this session.
        If Not FirstSetupFailed Then
            AppVar.SetFirstTimeAppOpenConfig(False)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the document handler, but labels the message with Account.ToString instead of a
    ''' document code.
    ''' </summary>
    Private Sub AccountMonitor_AccountModified(Account As AccountCls, State As DocumentCls.DocStatus) Handles AccountMonitor.AccountModified
        Try
            Dim Msg As String = ""
            Select Case State
                Case DocumentCls.DocStatus.Add
                    Msg = My.Resources.AccountCreatedsuccesfully
                Case DocumentCls.DocStatus.Delete
                    Msg = My.Resources.AccountDeletedSuccesfuly
                Case DocumentCls.DocStatus.Edit
                    Msg = My.Resources.AccountModifiedSuccesfully
            End Select
            ToolBarMessage.ShowInfoMessage(Msg & "<" & Account.ToString & ">", True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DynamicIconClick(ByVal S As Object, ByVal E As System.EventArgs)
        ' The Tag holds the CustomMenu stored by CreateSideMenu or CreateToolMenu, so one handler
        ' serves every dynamic item.
        CType(S.tag, CustomMenu).OnClick()
    End Sub
    Private Sub IconDragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent("") Then
            ' A move is accepted only for a dragged menu without drop-down items. Anything else is
            ' refused.
            If CType(e.Data.GetData(""), CustomMenu).HasDropDownItems Then
                e.Effect = DragDropEffects.None
            Else
                e.Effect = DragDropEffects.Move
            End If
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Builds a fixed 111 by 17 raised label that runs its CustomMenu when clicked.
    ''' </summary>
    Private Function CreateSideMenu(Menu As CustomMenu) As ToolStripStatusLabel
        Dim ts As New ToolStripStatusLabel
        ts.BorderSides = ToolStripStatusLabelBorderSides.All
        ts.BorderStyle = Border3DStyle.Raised
        ts.Size = New Size(111, 17)
        ts.Text = Menu.Text
        ts.Tag = Menu
        AddHandler ts.Click, AddressOf DynamicIconClick
        Return ts
    End Function
    Private Function CreateToolMenu(Menu As CustomMenu) As ToolStripDropDownButton
        Dim Mnu As New ToolStripDropDownButton
        ' Magenta pixels in the icon are drawn as transparent.
        Mnu.Image = My.Resources.FormRunHS
        Mnu.ImageTransparentColor = Color.Magenta
        Mnu.Text = Menu.Text
        Mnu.Tag = Menu
        AddHandler Mnu.Click, AddressOf DynamicIconClick
        Return Mnu
    End Function

End Class
