Option Compare Text
Imports System.Data.SqlClient
Imports PelvaVel

''' <summary>
''' A person's credit (PersonAccountMenus: PersonCreditManageFRM): the credit limit, the credit for
''' cheques, the credit used (the account's remain, with its cheques and instalments as the setting
''' AshkhasCreditCheckOPT counts them) and what is left, and the person's credits list (the grid of
''' AddPersonForm's credit tab). Opened from the menu by a user with the Account_Person_Credit
''' policy, the limits and the list can be edited; otherwise the form only shows them.
''' </summary>
Public Class PersonCreditForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set by CustomShow before FillForm. FillForm reads it, and OkBtn_Click writes its limits back
    ''' and saves it.
    ''' </summary>
    Private Person As PersonAccount
    ''' <summary>
    ''' True only when the form comes from the menu and the Account_Person_Credit policy check
    ''' passes; AndAlso skips the policy check otherwise.
    ''' </summary>
    Private CanEdit As Boolean
    ''' <summary>
    ''' Loads and saves the person's credit rows. Its Beforeupdate handler hands it the grid's
    ''' table.
    ''' </summary>
    Private WithEvents CreditAU As New AutoUpdateTable()
    Friend WithEvents SaghfBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CreditBOX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UsedBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FreeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CreditsGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CreditsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        Dim y As Integer = 8
        Dim Boxes As New List(Of DevExpress.XtraEditors.TextEdit)
        For Each Caption As String In New String() {My.Resources.colCreditLimit, "Cheque credit", "Used credit", "Free credit"}
            Controls.Add(New Label With {.Text = Caption, .Location = New Point(8, y + 3), .Size = New Size(120, 20)})
            Dim Box As New DevExpress.XtraEditors.TextEdit With {.Location = New Point(132, y), .Size = New Size(240, 22)}
            Box.Properties.DisplayFormat.FormatString = "#,##0.##"
            Box.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Controls.Add(Box)
            Boxes.Add(Box)
            y += 28
        Next
        SaghfBox = Boxes(0) : CreditBOX = Boxes(1) : UsedBox = Boxes(2) : FreeBox = Boxes(3)
        UsedBox.Properties.ReadOnly = True
        FreeBox.Properties.ReadOnly = True
        CreditsGrid = New DevExpress.XtraGrid.GridControl With {.Location = New Point(8, y + 4), .Size = New Size(364, 160)}
        CreditsView = New DevExpress.XtraGrid.Views.Grid.GridView(CreditsGrid)
        CreditsGrid.MainView = CreditsView
        CreditsView.Columns.AddVisible("Title").Caption = "Title"
        CreditsView.Columns.AddVisible("Comment").Caption = "Comment"
        CreditsView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        CreditsView.OptionsView.ShowGroupPanel = False
        Controls.Add(CreditsGrid)
        y += 172
        OkBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Ok, .Location = New Point(8, y + 4), .Size = New Size(100, 26)}
        CancelBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Cancel, .Location = New Point(116, y + 4), .Size = New Size(100, 26), .DialogResult = DialogResult.Cancel}
        Controls.Add(OkBtn)
        Controls.Add(CancelBtn)
        ClientSize = New Size(380, y + 40)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        RightToLeft = RightToLeft.Yes
        Name = "PersonCreditForm"
        AcceptButton = OkBtn
        CancelButton = CancelBtn
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Sub CustomShow(AccountCode As Integer, FromMenu As Boolean)
        Using frm As New PersonCreditForm
            frm.Person = New PersonAccount(AccountCode)
            frm.CanEdit = FromMenu AndAlso PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Credit, True)
            ' The boxes, the read-only state and the credit list must be filled before the modal
            ' dialog opens.
            frm.FillForm()
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub FillForm()
        Text = Person.Title
        SaghfBox.EditValue = Person.CreditLimit
        CreditBOX.EditValue = Person.Credit
        ' The credit used is the account's remain; the setting adds the person's cheques still in
        ' hand and then the instalments still due.
        Dim Used As Decimal = Person.Remain()
        ' Example: remain 1000, cheques 300, instalments 200. ManehHesabOnly gives 1000,
        ' MandehAndMandehCheckiAndMandehGhest gives 1500, and any other option gives 1300.
        If ProgramSetting.Doc.AshkhasCreditCheckOPT <> ProgramSetting.AshkhasCreditOPT.ManehHesabOnly Then Used += Person.CheckRemain()
        If ProgramSetting.Doc.AshkhasCreditCheckOPT = ProgramSetting.AshkhasCreditOPT.MandehAndMandehCheckiAndMandehGhest Then Used += Person.GhestRemain()
        UsedBox.EditValue = Used
        ' Free credit may be negative; with a limit of 1200 and 1300 used it shows -100.
        FreeBox.EditValue = Person.CreditLimit - Used

        ' Only the rows of this person's account are listed.
        CreditAU.SelectCMd = CreditAU.MakeCommand("STPListPersonCredit", New SqlParameter("@AccountSysCode", Person.AccountCode))
        CreditsGrid.DataSource = CreditAU.FilledDT
        CreditAU.AutoUpdate = True
        CreditAU.ContinueWithError = True

        ' A read-only form also hides OK, so nothing can be saved.
        SaghfBox.Properties.ReadOnly = Not CanEdit
        CreditBOX.Properties.ReadOnly = Not CanEdit
        CreditsView.OptionsBehavior.Editable = CanEdit
        OkBtn.Visible = CanEdit
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        ' Blank boxes count as 0.
        Dim Saghf As Decimal = DataTools.NullFilter(SaghfBox.EditValue, 0)
        Dim Credit As Decimal = DataTools.NullFilter(CreditBOX.EditValue, 0)
        ' The cheque credit may equal the limit but not exceed it; the form stays open on the
        ' cheque box.
        If Credit > Saghf Then
            MyMsg.MyMsgBox(My.Resources.PersonCreditIsBiggerSaghfERR, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading, Text, Nothing, "")
            CreditBOX.Focus()
            Exit Sub
        End If
        Try
            ' The person is saved before the credit list. If CreditAU.Save then fails, the new
            ' limits are already stored and the form stays open.
            Person.CreditLimit = Saghf
            Person.Credit = Credit
            Person.Edit()
            ' Commits a cell still being edited so its value is in the table before the loop.
            CreditsView.CloseEditor()
            CreditsView.UpdateCurrentRow()
            For Each dr As DataRow In DirectCast(CreditsGrid.DataSource, DataTable).Rows
                ' Rows from the grid's new-item row have no account key, so every row not deleted
                ' is stamped. Deleted rows are skipped because their fields cannot be written.
                If dr.RowState <> DataRowState.Deleted Then dr("FK_AccountsysCode") = Person.AccountCode
            Next
            CreditAU.Save()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub CreditAU_Beforeupdate(ByRef DT As DataTable) Handles CreditAU.Beforeupdate
        ' The save works on the table bound to the grid, including the rows added, edited or
        ' deleted there.
        DT = DirectCast(CreditsGrid.DataSource, DataTable)
    End Sub

    Private Sub CreditsView_KeyUp(sender As Object, e As KeyEventArgs) Handles CreditsView.KeyUp
        ' Delete removes the focused credit; the list is saved with OK.
        If CanEdit AndAlso e.KeyCode = Keys.Delete Then
            CreditsView.DeleteRow(CreditsView.FocusedRowHandle)
        End If
    End Sub
End Class
