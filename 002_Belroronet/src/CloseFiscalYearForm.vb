' Runs the closing of a fiscal year and the opening of the next one from a single MDI form. A
' FiscalYearCls object is built from the chosen close kind, benefit kind and end date. It supplies
' the stock remain, the profit or loss and the error list. The user then splits that profit or
' loss between a retained-earnings account and the partners, and the split becomes
' PartnerBenefitList rows. Closing checks those rows against the loaded object, takes a database
' backup, calls CloseFiscalYear and then switches AppVar.YearId to the new year. Option Compare
' Text makes string comparisons here, such as the end-date check, ignore case.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MySqlServer
Imports System.IO

Public Class CloseFiscalYearForm
    Public mainform As MainForm
    ''' <summary>
    ''' Signed result of the loaded year, copied from fiscalYearObj.BenefitAmount: positive for a
    ''' profit, negative for a loss.
    ''' </summary>
    Dim benefit As Decimal = 0
    Private IsBenefit As Decimal = -1
    ''' <summary>
    ''' Selected index of BenfitRadioBtn, passed to the FiscalYearCls constructor on each reload.
    ''' </summary>
    Private benefitKind As Integer = 1
    ''' <summary>
    ''' Set by CloseKindRadioBtn but only takes effect on the next FiscalYearObjLoad, since it is
    ''' read only by the constructor.
    ''' </summary>
    Private CloseKind As Integer = 0
    Private MoeinPartnerCode As Integer = 0
    Private fiscalInforSelected As FiscalYearInfoViewModel
    Private fiscalYearObj As FiscalYearCls
    Dim IsLastDateKind As Boolean = True
    ''' <summary>
    ''' "9999/99/99" is used as the "close at the last date" marker; Validation compares this field
    ''' with the end date the object was loaded with.
    ''' </summary>
    Private EndDate As String = "9999/99/99"
    Dim IsLastFiscalYearFlag As Boolean = False


    ''' <summary>
    ''' Partner rows with StockPer, AccountSysCode and a computed Amount column; an empty table
    ''' until PartnerSetting first loads it.
    ''' </summary>
    Dim partnerList As New DataTable
    ''' <summary>
    ''' Keeps a single instance: if one is already open it is only focused. If setup throws, the
    ''' half-built form is disposed.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal parentForm As MainForm)
        Dim newForm As CloseFiscalYearForm = Nothing
        Try
            For Each frm As Form In My.Application.OpenForms
                If TypeOf frm Is CloseFiscalYearForm Then
                    frm.Focus()
                    Exit Sub
                End If
            Next
            newForm = New CloseFiscalYearForm With {
                .MdiParent = AppVar.MainMIDIForm
            }
            newForm.mainform = parentForm
            newForm.Show()
            newForm.LoadFormSetting()
            newForm.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            If newForm IsNot Nothing Then newForm.Dispose()
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Setting BenfitRadioBtn fires its handler, which builds fiscalYearObj. The
    ''' partner-ledger handler calls SetBenefitRow, which needs that object to exist.
    ''' </summary>
    Sub LoadFormSetting()
        Try
            LoadFiscalYearList()
            CloseEndDateBox.ShamsiDate = AppVar.TodayDate
            NewYearInfoLaySetting()
            BenfitRadioBtn.SelectedIndex = 1
            CloseKindRadioBtn.SelectedIndex = 0
            MoeinPartnerRadioBtn.SelectedIndex = 0
            DateKindRadioBtn.SelectedIndex = 0
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole close model from the current settings. Anything changed on the form since
    ''' then (close kind, close date) counts only after this runs again. The splash screen is closed
    ''' in Finally, even on error.
    ''' </summary>
    Sub FiscalYearObjLoad()
        Dim splash = Loading.Show(Me)
        Try
            SetCloseEndDate()
            fiscalYearObj = New FiscalYearCls(CloseKind, benefitKind, EndDate, AppVar.YearId, -1)
            StockRemainBox.EditValue = fiscalYearObj.StockRemainAmount
            benefit = fiscalYearObj.BenefitAmount
            BenefitConfig()
            LoadError()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

        Finally
            Loading.Close(splash)
        End Try
    End Sub


    Sub LoadFiscalYearList()
        FiscalYearGrid.DataSource = FiscalYearCls.FiscalYearList()
    End Sub

    ''' <summary>
    ''' Shows in red each problem that the FiscalYearCls constructor reported.
    ''' </summary>
    Sub LoadError()
        ErrorListBox.Items.Clear()
        ErrorListBox.Appearance.ForeColor = Color.Red
        If fiscalYearObj.ErrorList.Any Then
            For Each ex In fiscalYearObj.ErrorList
                ErrorListBox.Items.Add(ex)
            Next
        End If


    End Sub

#Region "سال مالی جدید"
    Sub NewYearInfoLaySetting()
        ' Only the latest fiscal year gets freshly computed dates. For an older year, the next
        ' year already exists, so its stored dates and title are shown and the date controls are
        ' locked.
        If FiscalYearCls.GetLastFiscalId() = AppVar.YearId Then
            ' The new year starts the day after the current year ends and runs one Shamsi year.
            ' For example, a start of 1393/01/01 (2014-03-21) gives an end of 1393/12/29
            ' (2015-03-20).
            NewYearStartDate.MiladiDate = AppVar.EndYearDateMiladi.AddDays(1)
            NewYearStartDate.ShamsiDate = PelvaVel.LocalSets.MYDate.MiladiToShamsi(NewYearStartDate.MiladiDate)
            NewYearEndDate.MiladiDate = New Globalization.PersianCalendar().AddYears(NewYearStartDate.MiladiDate, 1).AddDays(-1)
            NewYearEndDate.ShamsiDate = PelvaVel.LocalSets.MYDate.MiladiToShamsi(NewYearEndDate.MiladiDate)
            ' The title is the first four characters of the Shamsi start date, which is its year
            ' part in YYYY/MM/DD form.
            NewYearTitleBox.EditValue = NewYearStartDate.ShamsiDate.Substring(0, 4)
            IsLastFiscalYearFlag = True
        Else
            IsLastFiscalYearFlag = False
            Dim obj = FiscalYearCls.GetFiscalYearById(AppVar.YearId, Nothing)
            NewYearStartDate.MiladiDate = obj.StartDateMiladi
            NewYearStartDate.ShamsiDate = obj.StartDateShamsi
            NewYearStartDate.Enabled = False
            NewYearEndDate.MiladiDate = obj.EndDateMiladi
            NewYearEndDate.ShamsiDate = obj.EndDateShamsi
            NewYearEndDate.Enabled = False
            NewYearTitleBox.EditValue = obj.Title
            NewYearTitleBox.Enabled = False
            CloseKindRadioBtn.Enabled = False
            DateKindRadioBtn.Enabled = False
            CloseEndDateBox.Enabled = False
            CloseEndDateBox.ShamsiDate = obj.EndDateShamsi
            CloseEndDateBox.MiladiDate = obj.EndDateMiladi
        End If

    End Sub
#End Region
#Region "نمایش اطلاعات مالی واسط"
    Private Sub FiscalYearView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles FiscalYearView.FocusedRowChanged
        Try
            ' A missing Id becomes 0 through NullFilter and is ignored. Any exception is
            ' swallowed, so the edit fields keep their previous values.
            Dim id As Integer = NullFilter(FiscalYearView.GetDataRow(FiscalYearView.FocusedRowHandle)("Id"), 0)
            If id > 0 Then
                fiscalInforSelected = FiscalYearCls.GetFiscalYearById(id, Nothing)
                SetField()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub SetField()
        Me.TitleBox.EditValue = Me.fiscalInforSelected.Title
        Me.StartDateBox.ShamsiDate = Me.fiscalInforSelected.StartDateShamsi
        Me.EndDateBox.ShamsiDate = Me.fiscalInforSelected.EndDateShamsi
        Me.IsActiveChk.Checked = Me.fiscalInforSelected.Active
    End Sub
    ''' <summary>
    ''' Copies the edit fields back into fiscalInforSelected. With no row ever selected that object
    ''' is Nothing, and the caller's error box shows the exception.
    ''' </summary>
    Sub GetField()
        Me.fiscalInforSelected.Title = Me.TitleBox.EditValue
        Me.fiscalInforSelected.Active = Me.IsActiveChk.Checked
        Me.fiscalInforSelected.StartDateShamsi = Me.StartDateBox.ShamsiDate
        Me.fiscalInforSelected.StartDateMiladi = Me.StartDateBox.MiladiDate
        Me.fiscalInforSelected.EndDateShamsi = Me.EndDateBox.ShamsiDate
        Me.fiscalInforSelected.EndDateMiladi = Me.EndDateBox.MiladiDate
    End Sub
    Private Sub EditFiscalYearBtn_Click(sender As Object, e As EventArgs) Handles EditFiscalYearBtn.Click
        Try
            GetField()
            ' If IsValidDate or UpdateFiscalInfo returns False, nothing more happens here and the
            ' grid is not reloaded.
            If FiscalYearCls.IsValidDate(Me.fiscalInforSelected) Then
                If FiscalYearCls.UpdateFiscalInfo(Me.fiscalInforSelected) Then
                    LoadFiscalYearList()
                    MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
#End Region
    Private Sub BenfitRadioBtn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BenfitRadioBtn.SelectedIndexChanged
        benefitKind = sender.SelectedIndex
        FiscalYearObjLoad()
    End Sub
    ''' <summary>
    ''' Resets the split so that 100% of the result goes to the retained account. For example, a
    ''' benefit of 2000 gives a percent of 1, an amount of 2000 and nothing for the partners.
    ''' </summary>
    Sub BenefitConfig()
        If benefit > 0 Then
            BenefitLbl.Text = String.Format(My.Resources.FinancialYear_BenefitText, AppVar.YearName, benefit.ToString("c"))
            BenefitLbl.BackColor = Color.FromArgb(146, 208, 80)
            IsBenefit = True
        Else
            BenefitLbl.Text = String.Format(My.Resources.FinancialYear_LossTest, AppVar.YearName, (benefit * -1).ToString("c"))
            BenefitLbl.BackColor = Color.FromArgb(250, 74, 74)
            IsBenefit = False
        End If

        ' SaveBenefitPerBox holds a fraction from 0 to 1, not a whole percentage.
        SaveBenefitPerBox.EditValue = 1
        SaveBenefitAmountBox.EditValue = IIf(benefit > 0, benefit, -benefit)

        SetBenefitRow()
        PartnerSetting()
    End Sub

    ''' <summary>
    ''' Partner fields and the split boxes are only usable when at least one partner exists.
    ''' </summary>
    Sub PartnerSetting()

        partnerList = PartnersCls.PartnersList()
        PartnersGrid.DataSource = partnerList
        If partnerList.Rows.Count > 0 Then
            PartnerGridLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            SaveBenefitPerBox.Enabled = True
            SaveBenefitAmountBox.Enabled = True
        Else
            PartnerGridLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            SaveBenefitPerBox.Enabled = False
            SaveBenefitAmountBox.Enabled = False
        End If
    End Sub

    Private Sub SaveBenefitPerBox_KeyUp(sender As Object, e As KeyEventArgs) Handles SaveBenefitPerBox.KeyUp
        If e.KeyData = Keys.Enter Then
            ' Values outside 0 to 1 are reported and reset to 1.
            If SaveBenefitPerBox.EditValue > 1 Or SaveBenefitPerBox.EditValue < 0 Then
                MyErrorMsgBox(My.Resources.FinancialYear_NotValidPercentBenefit, Nothing, "")
                SaveBenefitPerBox.EditValue = 1
            End If
            ' For example, a loss of 2000 with a fraction of 0.25 keeps 500 in the retained
            ' account and leaves 1500 to be shared among the partners.
            SaveBenefitAmountBox.EditValue = Math.Abs(benefit) * SaveBenefitPerBox.EditValue
            CalculatePartenrBenefit(Math.Abs(benefit) - SaveBenefitAmountBox.EditValue)
        End If

    End Sub

    ''' <summary>
    ''' Each partner gets its StockPer share of the amount, so 0.4 of 1500 gives 600. AcceptChanges
    ''' commits the edits so the rows no longer show as modified.
    ''' </summary>
    Sub CalculatePartenrBenefit(ByVal amount As Decimal)
        If partnerList.Rows.Count > 0 Then
            For Each dr As DataRow In partnerList.Rows
                dr("Amount") = dr("StockPer") * amount
            Next
            partnerList.AcceptChanges()
        End If
        SetBenefitRow()
    End Sub
    ''' <summary>
    ''' Rebuilds the posting list from scratch each time. A profit is posted as negative remains and
    ''' a loss as positive ones: first the retained account, then one row per partner under the
    ''' selected partner ledger.
    ''' </summary>
    Sub SetBenefitRow()
        fiscalYearObj.PartnerBenefitList.Clear()
        If IsBenefit Then
            fiscalYearObj.PartnerBenefitList.Add(New AccountRemain With {.accountId = AppVar.ProfitAndLossSaveMoeinCode111, .accountSysCode = AppVar.ProfitAndLossSaveAccountCode, .remain = -SaveBenefitAmountBox.EditValue})

            If partnerList.Rows.Count > 0 Then
                For Each dr As DataRow In partnerList.Rows
                    fiscalYearObj.PartnerBenefitList.Add(New AccountRemain With {.accountId = MoeinPartnerCode, .accountSysCode = dr("AccountSysCode"), .remain = -dr("Amount")})


                Next
            End If
        Else

            fiscalYearObj.PartnerBenefitList.Add(New AccountRemain With {.accountId = AppVar.ProfitAndLossSaveMoeinCode111, .accountSysCode = AppVar.ProfitAndLossSaveAccountCode, .remain = SaveBenefitAmountBox.EditValue})

            If partnerList.Rows.Count > 0 Then
                For Each dr As DataRow In partnerList.Rows
                    fiscalYearObj.PartnerBenefitList.Add(New AccountRemain With {.accountId = MoeinPartnerCode, .accountSysCode = dr("AccountSysCode"), .remain = dr("Amount")})
                Next
            End If
        End If
    End Sub
    Private Sub SaveBenefitAmountBox_KeyUp(sender As Object, e As KeyEventArgs) Handles SaveBenefitAmountBox.KeyUp
        If e.KeyData = Keys.Enter Then
            ' The amount is kept between 0 and the absolute benefit.
            If SaveBenefitAmountBox.EditValue > Math.Abs(benefit) Or SaveBenefitAmountBox.EditValue < 0 Then
                MyErrorMsgBox(My.Resources.FinancialYear_NotValidAmountBenefit, Nothing, "")
                SaveBenefitAmountBox.EditValue = Math.Abs(benefit)
            End If
            ' The fraction is derived back from the amount, and skipped when the benefit is zero
            ' to avoid dividing by zero. For example, 500 of 2000 gives 0.25.
            If benefit <> 0 Then SaveBenefitPerBox.EditValue = SaveBenefitAmountBox.EditValue / Math.Abs(benefit)
            CalculatePartenrBenefit(Math.Abs(benefit) - SaveBenefitAmountBox.EditValue)
        End If
    End Sub

    Sub SetNewYearInfo()
        ' The new year's Id is always the current YearId plus one.
        fiscalYearObj.newYearInfo.Id = AppVar.YearId + 1
        fiscalYearObj.newYearInfo.Title = NewYearTitleBox.EditValue
        fiscalYearObj.newYearInfo.StartDateShamsi = NewYearStartDate.ShamsiDate
        fiscalYearObj.newYearInfo.StartDateMiladi = NewYearStartDate.MiladiDate
        fiscalYearObj.newYearInfo.EndDateShamsi = NewYearEndDate.ShamsiDate
        fiscalYearObj.newYearInfo.EndDateMiladi = NewYearEndDate.MiladiDate
        fiscalYearObj.newYearInfo.Active = True
    End Sub


    Private Sub CloseFiscalYearBtn_Click(sender As Object, e As EventArgs) Handles CloseFiscalYearBtn.Click
        Dim splash = Loading.Show(Me)
        Try
            ' Exit Sub still runs the Finally block, so the splash screen closes after a failed
            ' validation.
            If Validation() = False Then Exit Sub

            SetNewYearInfo()
            fiscalYearObj.docDate = CloseEndDateBox.ShamsiDate
            fiscalYearObj.ConsolidationPersonRemain = Me.ConsolidationPersonChk.Checked
            ' Closing only goes ahead once a backup has been written. A failed backup shows an
            ' error and leaves the data untouched.
            If (BackUp("_beforeCloseFiscalYear")) Then

                If fiscalYearObj.CloseFiscalYear Then
                    MyMsg.Dev_Info(My.Resources.FinancialYear_SuccessfulCloseFiscalYear, "")
                    LoadFiscalYearList()
                    ' After a successful close the application switches to the new year, and the
                    ' main form reloads its list of years.
                    AppVar.YearId = fiscalYearObj.newYearInfo.Id
                    mainform.GetFiscalYearList()
                End If
            Else
                MyMsg.Dev_Error(My.Resources.FinancialYear_CreateBackUpError, "")
            End If
        Catch ex As Exception
            ' On failure, the old year's information is fetched again before the error is shown.
            FiscalYearCls.GetFinancialYearInfo(fiscalYearObj.OldYearId, Nothing)
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(splash)
        End Try

    End Sub

    Function Validation() As Boolean
        If AppVar.ISClient() Then
            MyErrorMsgBox(My.Resources.FinancialYear_IsClientError, Nothing, "")
            Return False
        End If
        ' A mismatch means the date kind changed after the last load. DateKindRadioBtn index 0
        ' rewrites EndDate directly, so the user must press Refresh first.
        If EndDate <> fiscalYearObj.endDate Then
            MyErrorMsgBox(My.Resources.FinancialYear_EndDateNotSetError, Nothing, "")

            Return False
        End If

        ' The DeleteDoc close kind requires a zero document remain.
        If fiscalYearObj.GetRemain <> 0 And fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then

            MyErrorMsgBox(My.Resources.DocRemainNotZeroException, Nothing, "")

            Return False
        End If

        ' The split must add up to the whole result. For a profit of 2000, the remains sum to
        ' -2000, and negating that must equal BenefitAmount. This only holds when the partners'
        ' StockPer values add up to 1.
        Dim totalBenefitPartners = fiscalYearObj.PartnerBenefitList.Sum(Function(x) x.remain)
        If -totalBenefitPartners <> fiscalYearObj.BenefitAmount Then
            MyErrorMsgBox(My.Resources.FinancialYear_BenefitError, Nothing, "")
            Return False
        End If
        Return True


    End Function

    Private Sub CloseKindRadioBtn_EditValueChanged(sender As Object, e As EventArgs) Handles CloseKindRadioBtn.EditValueChanged
        CloseKind = sender.SelectedIndex

    End Sub

    Private Sub MoeinPartnerRadioBtn_EditValueChanged(sender As Object, e As EventArgs) Handles MoeinPartnerRadioBtn.EditValueChanged
        ' Index 0 posts partner shares to the profit-and-loss share ledger; index 1 posts them to
        ' the payable ledger. The posting rows are rebuilt at once.
        If sender.SelectedIndex = 0 Then
            MoeinPartnerCode = AppVar.ProfitAndLossShareMoeinCode110
        ElseIf sender.SelectedIndex = 1 Then
            MoeinPartnerCode = AppVar.PayableAccountMoeinCode
        End If
        SetBenefitRow()
    End Sub

    Private Sub DateKindRadioBtn_EditValueChanged(sender As Object, e As EventArgs) Handles DateKindRadioBtn.EditValueChanged
        ' Index 0 closes at the last date using the marker value and locks the close-date box.
        ' Index 1 resets that box to today, which fires its ValueChanged handler and disables
        ' closing until Refresh.
        If sender.SelectedIndex = 0 Then
            IsLastDateKind = True
            EndDate = "9999/99/99"
            CloseEndDateLay.Enabled = False
            NewYearStartDate.Enabled = True
        Else
            IsLastDateKind = False
            CloseEndDateBox.ShamsiDate = AppVar.TodayDate
            CloseEndDateLay.Enabled = True
            NewYearStartDate.Enabled = False
        End If
    End Sub
    Sub SetCloseEndDate()
        If IsLastDateKind Then
            EndDate = "9999/99/99"
        Else
            EndDate = CloseEndDateBox.ShamsiDate
        End If
    End Sub

    ''' <summary>
    ''' Refresh is the only path shown that re-enables the close button after a close-date change
    ''' disabled it.
    ''' </summary>
    Private Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        FiscalYearObjLoad()
        CloseFiscalYearBtn.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the backup into a Backup folder under the startup path, creating the folder if
    ''' needed. The file name joins a timestamp, the comment and ".MBK.Bak". Returns AutoBackup's
    ''' result.
    ''' </summary>
    Function BackUp(comment As String) As Boolean
        Dim obj As New PelvaVel.BelroroBackup(AppVar.DefaultConnection)
        Dim backupFolder As String = Application.StartupPath & "\Backup"
        If Not Directory.Exists(backupFolder) Then Directory.CreateDirectory(backupFolder)

        Dim path As String = backupFolder & "\" & DateTime.Now.ToString("yyyy-MM-dd_HH-m-ss") & comment & ".MBK.Bak"
        obj.Log_Path = path
        obj.Log_UserID = AppVar.CurrentUser.UID
        obj.Log_UserName = AppVar.CurrentUser.UName
        Return obj.AutoBackup(path)
    End Function

    Private Sub CloseDocBtn_Click(sender As Object, e As EventArgs) Handles CloseDocBtn.Click
        Dim splash = Loading.Show(Me)
        ' Raises the shared connection timeout before the long document build, then runs the build
        ' in one transaction.
        CustomCommand.R_DefaultConnection.ConnectionTimeOut = 500
        Dim txn As New CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 1000)

        Try
            Dim doc = New CreateEndDocument
            ' The closing document is dated at the year end from AppVar, not at the date in the
            ' close-date box.
            fiscalYearObj.docDate = AppVar.EndYearDate

            txn.BeginTrans()

            doc.Execute(fiscalYearObj, txn)
            txn.Commit()


        Catch ex As Exception
            ' Any failure inside Execute rolls back the whole document. The command is disposed in
            ' Finally either way.
            txn.RollBack("")
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

        Finally
            txn.Dispose()
            Loading.Close(splash)
        End Try

    End Sub

    ''' <summary>
    ''' Changing the close date makes the loaded object stale, so closing stays disabled until
    ''' Refresh. The new year is set to start on the chosen close date, and any error doing so is
    ''' ignored.
    ''' </summary>
    Private Sub CloseEndDateBox_ValueChanged() Handles CloseEndDateBox.ValueChanged
        CloseFiscalYearBtn.Enabled = False
        Try
            NewYearStartDate.ShamsiDate = CloseEndDateBox.ShamsiDate
        Catch ex As Exception
        End Try

    End Sub
End Class
