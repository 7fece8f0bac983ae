Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools.DataTools

''' <summary>
''' A new instalment sale (the main window's instalment voucher button): the person, the amount
''' owed, the profit, the number of instalments, the first instalment's date and the months between
''' instalments give the instalment rows, which open in DocSimpleGhestinForm to be checked and saved.
''' </summary>
Public Class AddGhest
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The caption array in InitializeComponent is matched to the control array by index, so the
    ''' two must be reordered together.
    ''' </summary>
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SoodAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MonthsBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        AccountsCMB = New DevExpress.XtraEditors.LookUpEdit
        AmountBox = New DevExpress.XtraEditors.TextEdit
        SoodAmountBox = New DevExpress.XtraEditors.TextEdit
        CountBox = New DevExpress.XtraEditors.TextEdit
        MonthsBox = New DevExpress.XtraEditors.TextEdit
        DateBox = New PelvaVel.DateBoxPro
        OkBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = "تایید", .DialogResult = DialogResult.None}
        CancelBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = "انصراف", .DialogResult = DialogResult.Cancel}
        Dim Captions() As String = {"طرف حساب", "مبلغ", "سود", "تعداد اقساط", "تاریخ اولین قسط", "فاصله اقساط (ماه)"}
        Dim Boxes() As Control = {AccountsCMB, AmountBox, SoodAmountBox, CountBox, DateBox, MonthsBox}
        For i As Integer = 0 To Boxes.Length - 1
            Controls.Add(New DevExpress.XtraEditors.LabelControl With {.Text = Captions(i), .Location = New Point(250, 14 + i * 32), .AutoSize = True})
            Boxes(i).Location = New Point(12, 10 + i * 32)
            Boxes(i).Size = New Size(230, 24)
            Controls.Add(Boxes(i))
        Next
        OkBtn.Location = New Point(12, 206) : OkBtn.Size = New Size(90, 26)
        CancelBtn.Location = New Point(110, 206) : CancelBtn.Size = New Size(90, 26)
        Controls.AddRange(New Control() {OkBtn, CancelBtn})
        AcceptButton = OkBtn
        CancelButton = CancelBtn
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(370, 244)
        Name = "AddGhest"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Sub CustomShow()
        Try
            Using Frm As New AddGhest
                ' The lookup lists person accounts, and its EditValue is the chosen account's
                ' AccountSysCode, which AccountCode reads.
                With Frm.AccountsCMB.Properties
                    .DataSource = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
                    .DisplayMember = "Title"
                    .ValueMember = "AccountSysCode"
                End With
                Frm.AmountBox.EditValue = 0
                Frm.SoodAmountBox.EditValue = 0
                Frm.CountBox.EditValue = 1
                Frm.MonthsBox.EditValue = 1
                Frm.DateBox.ShamsiDate = AppVar.TodayDate
                ' Only an OK result, set by OkBtn_Click after its checks, builds the document;
                ' Cancel or closing the dialog creates nothing.
                If Frm.ShowDialog(AppVar.MainMIDIForm) <> DialogResult.OK Then Exit Sub
                DocSimpleGhestinForm.CustomShow(Frm.MakeDocument(), False, False)
            End Using
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private ReadOnly Property AccountCode As Integer
        Get
            ' Returns 0 when no account is chosen, which OkBtn_Click rejects.
            Return NullFilter(AccountsCMB.EditValue, 0)
        End Get
    End Property

    ''' <summary>
    ''' OkBtn has DialogResult None, so the dialog closes only when this handler sets OK after all
    ''' three checks. Requiring a count of at least 1 also keeps the division in MakeDocument from
    ''' dividing by zero.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        If AccountCode <= 0 Then MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical) : AccountsCMB.Focus() : Exit Sub
        If Val(CountBox.EditValue) < 1 Then CountBox.Focus() : Exit Sub
        If Val(AmountBox.EditValue) + Val(SoodAmountBox.EditValue) <= 0 Then AmountBox.Focus() : Exit Sub
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The person row, the profit row and one instalment row a month step. The amount and the
    ''' profit are split evenly; the last instalment takes what the rounding leaves, so 1,000 in 3
    ''' gives 333, 333 and 334.
    ''' </summary>
    Public Function MakeDocument() As DocumentCls
        Dim Doc As New DocumentCls
        Doc.DocDate = AppVar.TodayDate
        Dim Count As Integer = CInt(Val(CountBox.EditValue))
        Dim Months As Integer = CInt(Val(MonthsBox.EditValue))
        Dim Total As Decimal = CDec(Val(AmountBox.EditValue)) + CDec(Val(SoodAmountBox.EditValue))
        ' Each instalment is a share of the amount plus the profit, and Fix drops the fraction.
        ' For example, 1,200 + 50 = 1,250 in 4 instalments gives Part 312 and a last instalment of
        ' 1,250 − 936 = 314.
        Dim Part As Decimal = Fix(Total / Count)
        Dim FirstDate As Date = MYDate.ShamsiToMiladi(DateBox.ShamsiDate)
        Dim Calendar As New Globalization.PersianCalendar
        For i As Integer = 0 To Count - 1
            Dim Gh As New GhestInDocRow
            Gh.Amount = If(i = Count - 1, Total - Part * (Count - 1), Part)
            ' Months are added in the Persian calendar, so instalment i falls i × Months Shamsi
            ' months after the first date. With Months 2, serials 1, 2 and 3 fall at 0, 2 and 4
            ' months.
            Gh.GhestDate = MYDate.MiladiToShamsi(Calendar.AddMonths(FirstDate, i * Months))
            Gh.SerialNo = i + 1
            Gh.Belongto = AccountCode
            Doc.AddRow(Gh)
        Next
        ' Against the instalments, the profit account (AppVar.GhestInBenefitAccoutCode) gets the
        ' profit and the person gets the amount, both as AmountOut. Together these two equal
        ' Total.
        Dim SoodRow As New DocRowCls(New AccountCls(AppVar.GhestInBenefitAccoutCode, 0, False))
        SoodRow.AmountOut = CDec(Val(SoodAmountBox.EditValue))
        Doc.AddRow(SoodRow)
        Dim PersonRow As New DocRowCls(New AccountCls(AccountCode, 0, False))
        PersonRow.AmountOut = CDec(Val(AmountBox.EditValue))
        Doc.AddRow(PersonRow)
        Return Doc
    End Function
End Class
