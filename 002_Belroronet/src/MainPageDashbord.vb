' Builds a manager dashboard as a child window of the main MDI form, filling summary tiles, an
' animated info tile, two monthly charts, a visitor grid and a list of saved dashboards.
' CustomShow creates and shows the form; its Load event restores the saved layout and then starts
' LoadData, and its Closing event saves the layout back under the same form name. LoadData fetches
' tile totals on a worker thread and fills charts and lists on the UI thread, showing each item
' only when the matching user policy allows it. Double-clicking a dashboard entry opens it in
' DashboardViewer by its ID.
Imports PelvaVel
Imports PelvaVel.LocalSets

Public Class MainPageDashbord
    Public Shared Sub CustomShow()
        Dim frm As MainPageDashbord = Nothing

        Try

            frm = New MainPageDashbord

            ' Attaching to AppVar.MainMIDIForm before Show makes the dashboard open inside the
            ' main window rather than as a separate top-level form.
            frm.MdiParent = AppVar.MainMIDIForm

            frm.Show()

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally

        End Try

    End Sub

    Private Sub MainPageDashbord_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Layout is keyed by the form's Name, so this restore and the save on Closing read and
        ' write the same record.
        FormLayout.RestoreFormLayoutFromDataBase(LayoutControl1, Name)
        LoadData()

    End Sub

    Private Sub DashboardList_DoubleClick(sender As Object, e As EventArgs) Handles DashboardList.DoubleClick
        Try
            ' If no row is focused or the ID is not an integer, the exception is caught here and
            ' nothing opens.
            Dim Dr As DataRow = DashboardTileView.GetFocusedDataRow
            Dim DashboardID As Integer = Dr("ID")
            DashboardViewer.CustomShow(DashboardID)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LayoutControl1_Changed(sender As Object, e As EventArgs) Handles Me.Closing
        FormLayout.AddFormLayoutToDataBase(LayoutControl1, Name)
    End Sub

    ''' <summary>
    ''' As an Async Sub nothing awaits it, so Load finishes before the data arrives; errors inside
    ''' are reported only by this method's own Catch.
    ''' </summary>
    Private Async Sub LoadData()
        Try
            CType(ProductTileControl, DevExpress.XtraEditors.ITileControl).Properties.LargeItemWidth = 200
            ' Only this query runs off the UI thread; after Await, execution resumes on the UI
            ' thread, so the tile and chart updates below may touch controls directly.
            Dim dt = Await Task.Run(Function() ChartsProvider.GetDashbordTileValue)
            ' Rows are read by position, with column 1 holding the value: row 0 bank, 1 credit, 2
            ' debtor, 3 stock, 4 cost, 5 sales. IIf evaluates both branches, so the row is read
            ' even when the policy is denied, and "0" is shown then. "#,###" turns 1234567 into
            ' "1,234,567".
            TotlalProductTileItem.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_StockRemain, True), Format(dt.Rows(3).Item(1), "#,###"), 0)
            TotlalProductTileItem.Elements(1).Text = My.Resources.DshStockRemainTXT

            CreaditTotalTl.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_CreditPerson, True), Format(dt.Rows(1).Item(1), "#,###"), 0)
            CreaditTotalTl.Elements(1).Text = My.Resources.DshCreditPersonTXT
            DebtorTotalTl.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_DebtorPerson, True), Format(dt.Rows(2).Item(1), "#,###"), 0)
            DebtorTotalTl.Elements(1).Text = My.Resources.DshBebtorPersonTXT

            SaleTotalTL.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_SalseCurrentMonth, True), Format(dt.Rows(5).Item(1), "#,###"), 0)
            SaleTotalTL.Elements(1).Text = My.Resources.DshSaleMonthTXT
            CostTotalTL.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_CostCurrentMonth, True), Format(dt.Rows(4).Item(1), "#,###"), 0)
            CostTotalTL.Elements(1).Text = My.Resources.DshCostMonthTXT
            'BanksRemain
            BanksRemainTI.Elements(0).Text = IIf(CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_Chart_CashAndBank, True), Format(dt.Rows(0).Item(1), "#,###"), 0)
            BanksRemainTI.Elements(1).Text = My.Resources.DshBankRemainTXT
            ' Frame 2 shows the lock HID, frame 0 the date from MYDate in long form, and frame 1
            ' the system long date.
            AnimationTile.Frames(2).Elements(0).Text = AppVar.LockInfo.HID.ToString
            AnimationTile.Frames(2).Elements(1).Text = My.Resources.DshLockHIDTXT
            AnimationTile.Frames(0).Elements(0).Text = MYDate.DateString(AppVar.TodayMiladiDate, MYDate.DateStringType.LongDate)
            AnimationTile.Frames(1).Elements(0).Text = AppVar.TodayMiladiDate.ToLongDateString

            If CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_SalesChart, True) Then
                SalesCurrentMonthChart.DataSource = ChartsProvider.SalesDailyCurrentMonth
                SalesCurrentMonthChart.Titles(0).Text = String.Format(My.Resources.DshChartSaleMonthTXT, MYDate.GetMountString(AppVar.TodayDate, AppVar.TodayMiladiDate, AppVar.DateType))
            End If


            If CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_SalesReturnChart, True) Then
                SalesReturnCurrentMonthChart.DataSource = ChartsProvider.SalesReturnDailyCurrentMonth
                SalesReturnCurrentMonthChart.Titles(0).Text = String.Format(My.Resources.DshChartReturnSaleMonthTXT, MYDate.GetMountString(AppVar.TodayDate, AppVar.TodayMiladiDate, AppVar.DateType))
            End If

            If CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_VisitorList, True) Then
                gcEmployee.DataSource = ChartsProvider.GetSalesVisitormonthly
            End If

            ' The dashboard list is shown under the same VisitorList policy as the visitor grid
            ' above.
            If CheckPolicy(UsermanagerCls.PolicyEnum.ManagerDashboard_MainPage_VisitorList, True) Then
                DashboardList.DataSource = DashboardDesignerCLS.List
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
#Region "Custom Settings"

#End Region
End Class
