Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' A price list (PricingCls) for one account: its header and its rows of goods with fee,
''' discounts and the five sale prices. CustomShow() starts a new list, CustomShow(SysCode)
''' opens a stored one.
''' </summary>
Public Class PricingForm
    Inherits XtraForm

    ''' <summary>
    ''' Set by Show before the form is shown, so PricingForm_Load and FillHeader find it ready.
    ''' </summary>
    Private Pricing As PricingCls
    Private ReadOnly AccountsCmb As New LookUpEdit With {.Dock = DockStyle.Fill}
    Private ReadOnly DateBox As New TextEdit With {.Dock = DockStyle.Fill}
    Private ReadOnly TasviehDayBox As New TextEdit With {.Dock = DockStyle.Fill}
    Private ReadOnly CommentBox As New TextEdit With {.Dock = DockStyle.Fill}
    Private ReadOnly MainGrid As New GridControl With {.Dock = DockStyle.Fill}
    Private ReadOnly MainGridView As New GridView
    Private ReadOnly GoodCmbEditor As New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Private ReadOnly SaveBTN As New SimpleButton With {.Text = "Save", .Dock = DockStyle.Right}
    Private ReadOnly DeleteBTN As New SimpleButton With {.Text = "Delete", .Dock = DockStyle.Left}

    ''' <summary>
    ''' A new list opens without the Pricing_Edit check that the stored-list overload runs first.
    ''' </summary>
    Public Shared Sub CustomShow()
        Show(New PricingCls())
    End Sub

    Public Shared Sub CustomShow(ByVal SysCode As Integer)
        Try
            ' Runs inside the Try, so an exception from the policy check or from loading the list
            ' ends in the error box and no form opens.
            PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Pricing_Edit, False)
            Show(New PricingCls(SysCode))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Overloads Shared Sub Show(ByVal Pricing As PricingCls)
        Dim F As New PricingForm
        F.Pricing = Pricing
        F.MdiParent = AppVar.MainMIDIForm
        F.Show()
    End Sub

    Public Sub New()
        Text = "Pricing"
        RightToLeft = RightToLeft.Yes
        Size = New Size(760, 480)
        ' Row 0 holds the account, the date and the settlement days; the comment spans all four
        ' columns of row 1.
        Dim Header As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 56, .ColumnCount = 4, .RowCount = 2}
        Header.Controls.Add(AccountsCmb, 0, 0)
        Header.Controls.Add(DateBox, 1, 0)
        Header.Controls.Add(TasviehDayBox, 2, 0)
        Header.Controls.Add(CommentBox, 0, 1)
        Header.SetColumnSpan(CommentBox, 4)
        Dim Bottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        Bottom.Controls.Add(SaveBTN)
        Bottom.Controls.Add(DeleteBTN)
        MainGrid.MainView = MainGridView
        MainGridView.GridControl = MainGrid
        MainGrid.RepositoryItems.Add(GoodCmbEditor)
        ' The grid is added first, so the header and the bottom bar, added after it, dock to their
        ' edges first and the Fill grid takes the middle.
        Controls.Add(MainGrid)
        Controls.Add(Header)
        Controls.Add(Bottom)
        ' These fields are not WithEvents, so the handlers are attached here.
        AddHandler Load, AddressOf PricingForm_Load
        AddHandler SaveBTN.Click, AddressOf SaveBTN_Click
        AddHandler DeleteBTN.Click, AddressOf DeleteBTN_Click
    End Sub

    Private Sub PricingForm_Load(sender As Object, e As EventArgs)
        Try
            AccountsCmb.Properties.DataSource = PersonAccount.AccountsList()
            AccountsCmb.Properties.DisplayMember = "Title"
            ' The combo's value is the AccountSysCode, which SaveBTN_Click stores in the list.
            AccountsCmb.Properties.ValueMember = "AccountSysCode"
            GoodCmbEditor.DataSource = GoodCls.ListForSellInvoice()
            GoodCmbEditor.DisplayMember = "Title"
            GoodCmbEditor.ValueMember = "SysCode"
            FillHeader()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub FillHeader()
        ' A new list has no positive account, so the combo is left empty.
        If Pricing.AccountSysCode > 0 Then AccountsCmb.EditValue = Pricing.AccountSysCode
        DateBox.EditValue = Pricing.PricingDate
        TasviehDayBox.EditValue = Pricing.TasviehDay
        CommentBox.EditValue = Pricing.Comment
        MainGrid.DataSource = Pricing.PricingBody
        ' The grid creates its columns from the body when bound. The goods lookup is attached only
        ' if a GoodSysCode column exists.
        If MainGridView.Columns("GoodSysCode") IsNot Nothing Then MainGridView.Columns("GoodSysCode").ColumnEdit = GoodCmbEditor
        ' Only a stored list (serial above 0) can be deleted.
        DeleteBTN.Enabled = Pricing.PricingSerial > 0
        Text = If(Pricing.PricingSerial > 0, Pricing.ToString, "Pricing")
    End Sub

    Private Sub SaveBTN_Click(sender As Object, e As EventArgs)
        Try
            ' Commits a cell still being edited before the rows are read.
            MainGridView.CloseEditor()
            Pricing.AccountSysCode = NullFilter(AccountsCmb.EditValue, 0)
            ' A blank date defaults to today, and the Miladi date is always derived from the
            ' stored date.
            Pricing.PricingDate = NullFilter(DateBox.EditValue, AppVar.TodayDate)
            Pricing.PricingMiladiDate = LocalSets.MYDate.CCDate(Pricing.PricingDate)
            Pricing.TasviehDay = NullFilter(TasviehDayBox.EditValue, 0)
            Pricing.Comment = NullFilter(CommentBox.EditValue, "")
            Pricing.RemoveNullValues()
            ' The rows are numbered as the grid shows them.
            For Handle As Integer = 0 To MainGridView.RowCount - 1
                ' Numbers follow the grid's display order: three shown rows get 1, 2 and 3.
                ' Handles without a data row are skipped.
                If MainGridView.GetDataRow(Handle) IsNot Nothing Then MainGridView.GetDataRow(Handle)("RowNo") = Handle + 1
            Next
            ' Validation runs after numbering. On failure the form stays open and nothing is
            ' saved.
            If Not Pricing.IsPricingValidate() Then Exit Sub
            ' A new list gets its number only when first saved; a stored list keeps its number.
            If Pricing.PricingSerial = 0 Then Pricing.PricingNo = Pricing.NewPricingNo()
            Pricing.Save()
            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub DeleteBTN_Click(sender As Object, e As EventArgs)
        ' No is the default button; only Yes goes on to delete.
        If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") <> MsgBoxResult.Yes Then Exit Sub
        ' The form closes only when DeletePricing returns True.
        If PricingCls.DeletePricing(Pricing.PricingSerial) Then Close()
    End Sub

End Class
