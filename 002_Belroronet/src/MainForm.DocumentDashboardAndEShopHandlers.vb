' Handles ribbon and backstage clicks of the main MDI window. Most handlers forward to a form's
' CustomShow or to routines such as CashToPerson, passing zeros, Nothing and False as defaults.
' The code-entry handlers read a number from an input box and use its sign to choose between two
' lookups, then open an edit form with the key that lookup returns. The dashboard tabs share
' RemoveOldCharts, so each press replaces the tab's chart instead of adding another. Font settings
' pass from FontDialog1 into ProgramSetting.Appearance and the General settings store. Fiscal-year
' switching depends on the isFrist flag and on closeOpenForm.
Imports Belroro.net.PelvaVel.MySetting
Imports Belroro.net.PelvaVel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports Belroro.net.POS_Classes
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars
Imports Newtonsoft

Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub DocLockBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles DocLockBTN.ItemClick
        LockDocumentForm.CustomShow()
    End Sub

    Private Sub EditGoodBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditGoodBTN.ItemClick
        Try
            ' MyInputBox gets the format "f0" and a default of 0, and CInt converts its result. A
            ' non-numeric or out-of-range entry throws and is caught below.
            Dim EnteredCode As Integer = CInt(MyInputBox(My.Resources.GoodCodeInputMsg, 0, 0, "f0", Nothing))
            ' An entry of 0, which is also the default passed in, ends the handler before any
            ' lookup is made.
            If EnteredCode = 0 Then Return
            Dim good As GoodCls
            ' The sign picks the lookup. A negative entry is negated and passed as text with an
            ' empty second argument, and a positive one goes to the Integer constructor. For
            ' example, -125 builds GoodCls("125", "") and 125 builds GoodCls(125). Either way the
            ' form opens with the resulting SysCode, not with the typed number.
            If EnteredCode < 0 Then
                good = New GoodCls(CStr(-EnteredCode), "")
            Else
                good = New GoodCls(EnteredCode)
            End If
            AddKalaForm.CustomShow(good.SysCode)
        Catch ex As Exception
            ' Any failure, whether from conversion, lookup or opening the form, goes to
            ' MyErrorMsgBox. EmailErrMsg builds the message from the exception and this method's
            ' MethodBase.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub EditPersonBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditPersonBTN.ItemClick

        Try
            Dim EnteredCode As Integer = CInt(MyInputBox(My.Resources.PersonCodeInputMsg, 0, 0, "f0", Nothing))
            If EnteredCode = 0 Then Return
            Dim person As PersonAccount
            ' This uses the same sign rule as EditGoodBTN. An entry of -40 becomes
            ' PersonAccount(0, 40L, False), which puts the value in the second, Long argument. An
            ' entry of 40 becomes PersonAccount(40, 0L, False). AddPersonForm receives the
            ' AccountCode of whichever object was built.
            If EnteredCode < 0 Then
                person = New PersonAccount(0, CLng(-EnteredCode), False)
            Else
                person = New PersonAccount(EnteredCode, 0L, False)
            End If
            AddPersonForm.CustomShow(person.AccountCode)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub AboutBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AboutBTN.ItemClick
        AboutFrm.CustomShow()
    End Sub

    Private Sub CloseWindowsBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CloseWindowsBTN.ItemClick
        Try
            ' Only the active MDI child is closed. With no active child nothing happens, and any
            ' exception raised by the close is swallowed silently.
            If ActiveMdiChild IsNot Nothing Then ActiveMdiChild.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MaximumWindowsBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles MaximumWindowsBTN.ItemClick
        ' Errors from MaximizeChild are swallowed in the same way as in CloseWindowsBTN.
        Try
            If ActiveMdiChild IsNot Nothing Then
                MaximizeChild(ActiveMdiChild)
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub WebSiteBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles WebSiteBTN.ItemClick
        ' Both credentials are read as per-user settings, with an empty string as the default when
        ' nothing is stored.
        Dim Username As String = CStr(SqlGetSetting("Program.WebSiteUser", "", MySetting.SettingType.User, Nothing))
        Dim Password As String = CStr(SqlGetSetting("Program.WebSitePass", "", MySetting.SettingType.User, Nothing))
        Dim URL As String
        Dim sha As New SHA1CLS()
        ' The user name goes into the path escaped, so a space, slash or # in it stays part of the
        ' name. The password is sent only as the output of passwordEncryptSHA, never in plain form.
        URL = String.Format("http://www.vendor-portal.example/customer/login/customer_login/{0}/{1}", Uri.EscapeDataString(Username), sha.passwordEncryptSHA(Password))
        ' Process.Start with a URL hands it to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start(URL)
    End Sub

    Private Sub OtherDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles OtherDocBTN.ItemClick
        DocumentForm.CustomShow(Nothing, False, True, False)
    End Sub

    Private Sub GhestDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GhestDocBTN.ItemClick

        AddGhest.CustomShow()
    End Sub

    Private Sub MergDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles MergDocBTN.ItemClick
        CombineDocumentForm.CustomShow()
    End Sub

    Private Sub CashToPersonBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CashToPersonBTN.ItemClick
        ' CashToPerson serves both directions. Only the AmountStatusEnum value separates this
        ' button from PersonToCashBTN, which passes AmountOut.
        CashToPerson(0, DocRowCls.AmountStatusEnum.AmountIn, False)
    End Sub

    Private Sub PersonToCashBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonToCashBTN.ItemClick
        CashToPerson(0, DocRowCls.AmountStatusEnum.AmountOut, False)
    End Sub

    Private Sub PayChequsBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PayChequsBTN.ItemClick
        ' PayChequsBTN and PayChequesBTN make the identical CheckOutToPerson(0, 0, False) call.
        ' ReceiveChequsBTN and ReceiveChequesBTN likewise share CheckInFromPerson(0, False).
        CheckOutToPerson(0, 0, False)
    End Sub

    Private Sub ReceiveChequsBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReceiveChequsBTN.ItemClick
        CheckInFromPerson(0, False)
    End Sub

    Private Sub PersonToBankBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonToBankBTN.ItemClick
        ' PersonToBankBTN and PersonToBankDocBTN both end in PersonHavalehToBank(0, 0, False).
        PersonHavalehToBank(0, 0, False)
    End Sub

    Private Sub BankToPersonBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BankToPersonBTN.ItemClick
        BaskHavalehToPerson(0, 0, False)
    End Sub

    Private Sub PersonToPersonBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonToPersonBTN.ItemClick
        PersonToPerson(0, False)
    End Sub

    Private Sub ReceiveChequesToPersonBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReceiveChequesToPersonBtn.ItemClick
        ' New Integer(0) {} is a one-element array holding 0, not an empty array, because the VB
        ' bound is the upper index. KharjCheckBTN passes the same argument.
        CheckInOutToPerson(0, False, New Integer(0) {})
    End Sub

    Private Sub PersonGroupVoucher_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonGroupVoucher.ItemClick
        DocForPersonGroup(False)
    End Sub

    Private Sub CashToBankBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CashToBankBTN.ItemClick
        CashToBank(0, False)
    End Sub

    Private Sub BankToCostDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BankToCostDocBTN.ItemClick
        ' BankToCostDocBTN and BankToCostBTN share this CostToBank(0, 0, False) call.
        CostToBank(0, 0, False)
    End Sub

    Private Sub PersonToBankDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonToBankDocBTN.ItemClick
        PersonHavalehToBank(0, 0, False)
    End Sub

    Private Sub BankToCashDocBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BankToCashDocBTN.ItemClick
        BankToCash(0, False)
    End Sub

    Private Sub ReceiveChequesBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReceiveChequesBTN.ItemClick
        CheckInFromPerson(0, False)
    End Sub

    Private Sub KharjCheckBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles KharjCheckBTN.ItemClick
        CheckInOutToPerson(0, False, New Integer(0) {})
    End Sub

    Private Sub PayChequesBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PayChequesBTN.ItemClick
        CheckOutToPerson(0, 0, False)
    End Sub

    Private Sub CashToCostBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CashToCostBTN.ItemClick
        CashToCost(0, False)
    End Sub

    Private Sub PayChequeToCostBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PayChequeToCostBTN.ItemClick
        CheckOutToCost(0, 0, False)
    End Sub

    Private Sub BankToCostBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BankToCostBTN.ItemClick
        CostToBank(0, 0, False)

    End Sub

    Private Sub KharjCheckToCostBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles KharjCheckToCostBTN.ItemClick
        CheckInOutToCost(0, 0, False)
    End Sub

    Private Sub PersonToCostBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PersonToCostBTN.ItemClick
        PersonToCost(0, 0, False)
    End Sub

    Private Sub XtraTabbedMdiManager1_SelectedPageChanged(sender As Object, e As EventArgs) Handles XtraTabbedMdiManager1.SelectedPageChanged
        ' Any exception here is swallowed, so a tab switch never reports an error to the user.
        Try

            ' TryCast yields Nothing for children that don't implement
            ' IMDIChildWithDefaultRibbonPageWhenMerged, and the ribbon then keeps its current
            ' page. Children that do implement it decide which ribbon page is selected when their
            ' tab becomes active.
            Dim child As IMDIChildWithDefaultRibbonPageWhenMerged = TryCast(XtraTabbedMdiManager1.SelectedPage.MdiChild, IMDIChildWithDefaultRibbonPageWhenMerged)
            If child IsNot Nothing Then
                MainRibbon.SelectPage(child.DefaultRibbonPage())
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UserDocSubItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles UserDocSubItem.ItemClick

        ' The manager opens only when Ctrl is held at click time, and a plain click does nothing
        ' here. FillUserDefinedDoc is called right after CustomShow returns.
        If My.Computer.Keyboard.CtrlKeyDown Then 'میشه در هر زمان خواست یکی اضافه کرد
            UserDefineDocManagerFrm.CustomShow()
            FillUserDefinedDoc()
        End If

    End Sub

    Private Sub ShowInfoBox_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ShowInfoBox.CheckedChanged
        ' The info box's visibility follows the check state in both directions.
        Infobox.Visible = ShowInfoBox.Checked
    End Sub

    Private Sub InventoryOutBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles InventoryOutBTN.ItemClick
        ' The same InventoryForm serves outgoing and incoming transfers, and the InventoryTypeCST
        ' constant passed picks which one.
        InventoryForm.CustomShow(InventoryCls.InventoryTypeCST.TransferOut, Nothing)
    End Sub

    Private Sub InventoryInBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles InventoryInBTN.ItemClick

        InventoryForm.CustomShow(InventoryCls.InventoryTypeCST.TransferIn, Nothing)
    End Sub

    Private Sub ShortCutBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ShortCutBTN.ItemClick
        ' This calls the ribbon's Image_Click handler directly with Nothing for both arguments, so
        ' the button does the same as clicking that image.
        MainRibbon.Image_Click(Nothing, Nothing)
    End Sub

    Private Sub VisitScaduleBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles VisitScaduleBTN.ItemClick

        VisitScaduleForm.CustomShow()

    End Sub

    Private Sub FResidBBI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles FResidBBI.ItemClick
        ' FactorForm likewise serves both directions, chosen by the InvoiveTypeCST constant.
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.TransferIn, Nothing)
    End Sub
    Private Sub FHavalehBBI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles FHavalehBBI.ItemClick
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.TransferOut, Nothing)
    End Sub

    Private Sub CheckOutAlarmBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CheckOutAlarmBTN.ItemClick
        ' The detail form receives CheckOutDT, and then the alarm button is hidden with
        ' BarItemVisibility.Never. It stays hidden until other code sets its visibility again. The
        ' check-receive and Ghest alarm handlers below follow the same show-then-hide order.
        CheckOutDetailForm.CustomShow(CheckOutDT, Nothing)
        CheckOutAlarmBTN.Visibility = BarItemVisibility.Never
    End Sub

    Private Sub CheckResiveAlaramBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CheckResiveAlaramBTN.ItemClick
        CheckInDetailForm.CustomShow(CheckInDT, Nothing)
        CheckResiveAlaramBTN.Visibility = BarItemVisibility.Never
    End Sub

    Private Sub GhestAlarmBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GhestAlarmBTN.ItemClick
        GhestInDetailForm.CustomShow(GhestDT, Nothing)
        GhestAlarmBTN.Visibility = BarItemVisibility.Never
    End Sub

    Private Sub NewTaskBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewTaskBTN.ItemClick
        ' NewTaskBTN is hidden after the schedule detail form is shown, in the same way as the
        ' alarm buttons.
        ScaduleDetailForm.CustomShow()
        NewTaskBTN.Visibility = BarItemVisibility.Never
    End Sub

    Private Sub ChangeFontBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ChangeFontBTN.ItemClick
        ' The dialog starts from the saved main font, so the user begins from the current choice.
        FontDialog1.Font = New Drawing.Font(ProgramSetting.Appearance.MainFont, ProgramSetting.Appearance.MainFontSize, ProgramSetting.Appearance.MainFontStyle)
        FontDialog1.ShowDialog()
        ' Whatever font the dialog holds once it closes becomes the default font for editors and
        ' menus. It is then copied into ProgramSetting.Appearance and written to the General
        ' settings store.
        DevExpress.XtraEditors.WindowsFormsSettings.DefaultFont = New Drawing.Font(FontDialog1.Font.Name, FontDialog1.Font.Size, FontDialog1.Font.Style)
        DevExpress.XtraEditors.WindowsFormsSettings.DefaultMenuFont = New Drawing.Font(FontDialog1.Font.Name, FontDialog1.Font.Size, FontDialog1.Font.Style)
        ProgramSetting.Appearance.MainFont = FontDialog1.Font.Name
        ProgramSetting.Appearance.MainFontSize = FontDialog1.Font.Size
        ProgramSetting.Appearance.MainFontStyle = FontDialog1.Font.Style
        MySetting.SqlSaveSetting("Interface.Appearance.MainFont", ProgramSetting.Appearance.MainFont, MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Interface.Appearance.MainFontSize", CStr(ProgramSetting.Appearance.MainFontSize), MySetting.SettingType.General)
        ' The style is stored as the integer value of its FontStyle flags. For example, Bold plus
        ' Italic is 1 + 2 and is saved as "3".
        MySetting.SqlSaveSetting("Interface.Appearance.MainFontStyle", CStr(CInt(ProgramSetting.Appearance.MainFontStyle)), MySetting.SettingType.General)
    End Sub

    Private Sub GridFontsBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GridFontsBTN.ItemClick
        FontDialog1.Font = New Drawing.Font(ProgramSetting.Appearance.GridFont, ProgramSetting.Appearance.GridFontSize, ProgramSetting.Appearance.GridFontStyle)
        ' Unlike ChangeFontBTN, this handler only records the grid font in
        ' ProgramSetting.Appearance and the General settings and changes no control's font. The
        ' style is saved the same way, so Underline alone is written as "4".
        FontDialog1.ShowDialog()
        ProgramSetting.Appearance.GridFont = FontDialog1.Font.Name
        ProgramSetting.Appearance.GridFontSize = FontDialog1.Font.Size
        ProgramSetting.Appearance.GridFontStyle = FontDialog1.Font.Style
        MySetting.SqlSaveSetting("Interface.Appearance.GridFont", ProgramSetting.Appearance.GridFont, MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Interface.Appearance.GridFontSize", CStr(ProgramSetting.Appearance.GridFontSize), MySetting.SettingType.General)
        MySetting.SqlSaveSetting("Interface.Appearance.GridFontStyle", CStr(CInt(ProgramSetting.Appearance.GridFontStyle)), MySetting.SettingType.General)


    End Sub
    Private Sub NewPricingBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewPricingBTN.ItemClick
        PricingForm.CustomShow()
    End Sub

    Private Sub ValsaZoBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ValsaZoBTN.ItemClick
        ' This opens a fixed address in the default browser through the shell, as WebSiteBTN does.
        Dim Url As String = "https://product-site.example/"
        System.Diagnostics.Process.Start(Url)
    End Sub

    Private Sub GoodsQuotaBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GoodsQuotaBTN.ItemClick
        GoodsQuotaForm.CustomShow()
    End Sub

    Private Sub AddCarBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AddCarBTN.ItemClick
        AddCarForm.CustomShow()
    End Sub

    Private Sub NewDistributionListBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewDistributionListBTN.ItemClick
        DistributionForm.CustomShow()
    End Sub

    Private Sub RemoveOldCharts(Content As Control, ChartType As Type)
        ' The loop runs from the last index down because disposing a control removes it from
        ' Content.Controls and shifts later items left. A forward loop would skip the control that
        ' follows each one removed. IsInstanceOfType also matches subclasses of ChartType, while
        ' controls of other types stay in place.
        For i As Integer = Content.Controls.Count - 1 To 0 Step -1
            If ChartType.IsInstanceOfType(Content.Controls(i)) Then Content.Controls(i).Dispose()
        Next
    End Sub
    ''' <summary>
    ''' This handles ItemPressed despite its name. Each call disposes the tab's old chart and adds
    ''' a new one to the tab's content controls.
    ''' </summary>
    Private Sub CostBST_SelectedChanged(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles CostBST.ItemPressed
        RemoveOldCharts(CostBST.ContentControl, GetType(CostChart))
        ' The new chart fills the tab, and it is linked to its backstage view control through the
        ' BackstageView property before it is added.
        Dim CostCTRL As New CostChart
        CostCTRL.Dock = DockStyle.Fill
        CostCTRL.BackstageView = CostBackStageVC
        CostBST.ContentControl.Controls.Add(CostCTRL)
    End Sub

    Private Sub ManagerDashboardBSV_Enter(sender As Object, e As EventArgs) Handles ManagerDashboardBSV.Enter
        ' Entering the dashboard resets the Cost tab caption from resources and builds its chart
        ' by calling the ItemPressed handler directly. Passing Nothing works because that handler
        ' reads neither argument.
        CostBST.Caption = My.Resources.CostAccountTitle
        CostBST_SelectedChanged(Nothing, Nothing)
    End Sub

    Private Sub BankAndCashBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles BankAndCashBST.ItemPressed
        ' This uses the same replace pattern as the Cost tab: RemoveOldCharts runs first, so
        ' repeated presses leave a single BankCashChart in the content control. Each tab handler
        ' below repeats the pattern with its own chart type and backstage view control.
        RemoveOldCharts(BankAndCashBST.ContentControl, GetType(BankCashChart))
        Dim chart As New BankCashChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = BankCashBackStageVC
        BankAndCashBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub SalesBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles SalesBST.ItemPressed
        RemoveOldCharts(SalesBST.ContentControl, GetType(SalesChart))
        Dim chart As New SalesChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = SaleBackStageVC
        SalesBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub ChecksBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles ChecksBST.ItemPressed
        RemoveOldCharts(ChecksBST.ContentControl, GetType(ChecksChart))
        Dim chart As New ChecksChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = ChecksBackStageVC
        ChecksBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub BenefitBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles BenefitBST.ItemPressed
        RemoveOldCharts(BenefitBST.ContentControl, GetType(BenefitChart))
        Dim chart As New BenefitChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = BankCashBackStageVC
        BenefitBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub VisitorBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles VisitorBST.ItemPressed
        RemoveOldCharts(VisitorBST.ContentControl, GetType(VisitorsChart))
        Dim chart As New VisitorsChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = VisitorBackstageVC
        VisitorBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub GoodsBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles GoodsBST.ItemPressed
        RemoveOldCharts(GoodsBST.ContentControl, GetType(GoodsChart))
        Dim chart As New GoodsChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = GoodsBackstageVC
        GoodsBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub PersonBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles PersonBST.ItemPressed
        RemoveOldCharts(PersonBST.ContentControl, GetType(PersonChart))
        Dim chart As New PersonChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = PersonBackstageVC
        PersonBST.ContentControl.Controls.Add(chart)
    End Sub

    Private Sub StateCityZoneBST_ItemPressed(sender As Object, e As Ribbon.BackstageViewItemEventArgs) Handles StateCityZoneBST.ItemPressed
        RemoveOldCharts(StateCityZoneBST.ContentControl, GetType(StateCityZoneChart))
        Dim chart As New StateCityZoneChart
        chart.Dock = DockStyle.Fill
        chart.BackstageView = SateCityZoneBackstageVC
        StateCityZoneBST.ContentControl.Controls.Add(chart)
    End Sub
    Private Sub DashboardDesignBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles DashboardDesignBTN.ItemClick
        DashboardDesigner.CustomShow()

    End Sub

    Private Sub GoodsCategoryBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GoodsCategoryBTN.ItemClick
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly after ShowDialog returns.
        Dim frm As New CategoryGoodsForm
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    Private Sub MainDashboardBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles MainDashboardBTN.ItemClick
        MainPageDashbord.CustomShow()
    End Sub

    Private Sub AccountsTreeBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AccountsTreeBTN.ItemClick
        LeadAccountsTree.CustomShow()
    End Sub


    Private Sub btnProject_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnProject.ItemClick
        ProjectFrm.CustomShow()
    End Sub
    Private Sub btnPartners_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPartners.ItemClick
        PartnersFrm.CustomShow()
    End Sub
    Private Sub btnTarazReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTarazReport.ItemClick
        TrialBalanceFrm.CustomShow()
    End Sub
    Private Sub btnBrowseAccount_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBrowseAccount.ItemClick
        BrowsAccountsFrm.CustomShow()
    End Sub
    Private Sub BtnOpeningBalance_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnOpeningBalance.ItemClick
        OpeningBalanceFrm.CustomShow()
    End Sub
    Private Sub PrintInfoBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintInfoBTN.ItemClick

        PrintInfo.CustomShow()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        WarehouseCountingFrm.CustomShow(0)
    End Sub
    Private Sub MovadianSettingBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles MovadianSettingBtn.ItemClick
        MovadianSettingForm.CustomShow()
    End Sub
    Private Sub TaxInvoiceBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TaxInvoiceBtn.ItemClick
        MovadianInvoiceForm.CustomShow()
    End Sub
    Private Sub eShopSettingBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopSettingBtn.ItemClick
        eShopSettingForm.CustomShow()
    End Sub
    Private Sub LogsReportBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles LogsReportBtn.ItemClick
        LogsReportForm.CustomShow()
    End Sub
    Private Sub EshopNotSendListBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EshopNotSendListBtn.ItemClick
        ' Only the key given to GridInfosManager differs between this handler and
        ' eShopSentDataBtn. The resulting DefaultGridInfo is what GeneralReportForm receives.
        Dim gridManager As New GridInfosManager("eShopNotSendDat", Nothing)
        GeneralReportForm.CustomShow(gridManager.DefaultGridInfo(), Nothing)
    End Sub
    Private Sub eShopSentDataBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopSentDataBtn.ItemClick
        Dim gridManager As New GridInfosManager("eShopSentData", Nothing)
        GeneralReportForm.CustomShow(gridManager.DefaultGridInfo(), Nothing)
    End Sub
    Private Sub eShopInvoiceNoDownloadBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopInvoiceNoDownloadBtn.ItemClick
        eShopInviceListForm.CustomShow()
    End Sub
    Private Sub eShopNewUsersListBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopNewUsersListBtn.ItemClick
        eShopNewUserListForm.CustomShow()
    End Sub

    Private Sub PersonListBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopPersonListBtn.ItemClick
        eShopPersonListForm.CustomShow()
    End Sub
    Private Sub eShopInvoiceListBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopInvoiceListBtn.ItemClick

        Dim gridManager As New GridInfosManager("eShopInvoiceListSaved", Nothing)
        ' Here the DefaultGridInfo goes to FactorListForm instead of GeneralReportForm.
        FactorListForm.CustomShow(gridManager.DefaultGridInfo())
    End Sub

    Private Sub MovadianHelpBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles MovadianHelpBtn.ItemClick
        WebHelp.ShowById(35)
    End Sub
    Private Sub eShopHelpBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles eShopHelpBtn.ItemClick
        WebHelp.ShowById(27)
    End Sub
    Public Sub GetFiscalYearList()
        ' The combo is bound to the fiscal year list and then set to AppVar.YearId. Setting
        ' EditValue can raise FiscalListCMB_EditValueChanged, which is where the isFrist flag
        ' matters.
        FiscalYearRepoCMB.DataSource = FiscalYearCls.FiscalYearList()
        FiscalListCMB.EditValue = AppVar.YearId
    End Sub

    Private Sub FiscalListCMB_EditValueChanged(sender As Object, e As EventArgs) Handles FiscalListCMB.EditValueChanged
        ' While isFrist is True the change is ignored, and the flag is cleared after every change,
        ' so only the first change after it was set gets skipped. sender is typed as Object, so
        ' EditValue is read late-bound and converted with CInt. Later changes load the chosen year
        ' through GetFinancialYearInfo and then close the child forms, so none of them still shows
        ' data loaded under the previous year.
        If isFrist = False Then
            FiscalYearCls.GetFinancialYearInfo(CInt(sender.EditValue), Nothing)
            closeOpenForm()
        End If
        isFrist = False
    End Sub
    Public Sub closeOpenForm()
        ' MdiChildren returns an array built at the moment of the call, so closing forms inside
        ' the loop doesn't disturb the iteration. HomePageForm children stay open and every other
        ' child is closed, though a child can still cancel its own close in FormClosing.
        For Each frm As Form In Me.MdiChildren
            If TypeOf frm Is HomePageForm Or TypeOf frm Is MainForm Then
            Else
                frm.Close()
            End If
        Next
    End Sub
    Private Sub CloseFiscalYearBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles CloseFiscalYearBtn.ItemClick
        ' CloseFiscalYearForm receives this main form as its argument.
        CloseFiscalYearForm.CustomShow(Me)
    End Sub

    Private Sub ClearCacheBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ClearCacheBtn.ItemClick
        ' The three caches are emptied together. GC.Collect then asks the runtime for a full
        ' collection, so memory released by the cleared entries is reclaimed immediately instead
        ' of at the next automatic collection.
        Cache.Clear()
        CacheLays.Clear()
        CacheSetting.Clear()
        GC.Collect()
    End Sub

    Private Sub DefaultAccSettingBtn_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles DefaultAccSettingBtn.ItemClick
        DefaultAccountsSettingForm.CustomShow()
    End Sub


End Class
