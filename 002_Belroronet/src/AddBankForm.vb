Option Compare Text
Imports PelvaVel
Imports Belroro.net.UsermanagerCls

''' <summary>
''' Defines a bank account or edits one (BankAccountMenus, the main window's bank button): its title
''' and the bank record of BankAccount.
''' </summary>
Public Class AddBankForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Bank As BankAccount
    ''' <summary>
    ''' Text boxes are keyed by field name and filled in InitializeComponent. LoadValues and BoxText
    ''' look boxes up by the same strings, so a name changed in one place but not the others raises
    ''' KeyNotFoundException.
    ''' </summary>
    Private ReadOnly Boxes As New Dictionary(Of String, DevExpress.XtraEditors.TextEdit)
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        Dim y As Integer = 8
        For Each Field As String In New String() {"Title", "AccountNo", "CardNo", "Iban", "Manager", "PaySwitchNo", "ShoppingNo", "TerminalNo", "Comment"}
            Dim Lbl As New Label With {.Text = Field, .Location = New Point(8, y + 3), .Size = New Size(100, 20)}
            Dim Box As New DevExpress.XtraEditors.TextEdit With {.Name = Field & "Box", .Location = New Point(112, y), .Size = New Size(260, 22)}
            Controls.Add(Lbl)
            Controls.Add(Box)
            Boxes.Add(Field, Box)
            y += 28
        Next
        OkBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Ok, .Location = New Point(8, y + 4), .Size = New Size(100, 26)}
        CancelBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Cancel, .Location = New Point(116, y + 4), .Size = New Size(100, 26)}
        Controls.Add(OkBtn)
        Controls.Add(CancelBtn)
        ClientSize = New Size(384, y + 40)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Name = "AddBankForm"
        Text = My.Resources.AddBankFormCap
        AcceptButton = OkBtn
        CancelButton = CancelBtn
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Bank must already be set before this runs, as CustomShow does. It copies every field of the
    ''' record into its box.
    ''' </summary>
    Private Sub LoadValues()
        Boxes("Title").EditValue = Bank.Title
        Boxes("AccountNo").EditValue = Bank.AccountNo
        Boxes("CardNo").EditValue = Bank.CardNo
        Boxes("Iban").EditValue = Bank.Iban
        Boxes("Manager").EditValue = Bank.Manager
        Boxes("PaySwitchNo").EditValue = Bank.PaySwitchNo
        Boxes("ShoppingNo").EditValue = Bank.ShoppingNo
        Boxes("TerminalNo").EditValue = Bank.TerminalNo
        Boxes("Comment").EditValue = Bank.Comment
    End Sub

    Private Function BoxText(ByVal Field As String) As String
        ' Reads a box's value through NullFilter with "" as the fallback, then converts it to
        ' String. Every field saved by OkBtn_Click goes through here.
        Return CStr(myTools.DataTools.NullFilter(Boxes(Field).EditValue, ""))
    End Function

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Try
            ' A title of only spaces is rejected, but a valid title is stored as typed, without
            ' trimming.
            If BoxText("Title").Trim = "" Then
                MyErrorMsgBox(My.Resources.NotValidAccount)
                Boxes("Title").Focus()
                Exit Sub
            End If
            Bank.Title = BoxText("Title")
            Bank.AccountNo = BoxText("AccountNo")
            Bank.CardNo = BoxText("CardNo")
            Bank.Iban = BoxText("Iban")
            Bank.Manager = BoxText("Manager")
            Bank.PaySwitchNo = BoxText("PaySwitchNo")
            Bank.ShoppingNo = BoxText("ShoppingNo")
            Bank.TerminalNo = BoxText("TerminalNo")
            Bank.Comment = BoxText("Comment")
            ' AccountCode 0 marks a record made by New BankAccount, which is inserted; any other
            ' code updates the loaded account.
            If Bank.AccountCode = 0 Then
                Bank.Create()
            Else
                Bank.Edit()
            End If
            ' The OK result is set only after the save succeeds. On an exception the dialog stays
            ' open with its data, so the user can retry or cancel.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Edits the bank account AccountCode, or defines a new one for 0. True when it was saved.
    ''' </summary>
    Public Shared Function CustomShow(ByVal AccountCode As Integer) As Boolean
        Try
            ' The policy check runs before the form is built. If it throws, the catch reports it
            ' and the caller gets False.
            PublicTools.CheckPolicy(PolicyEnum.Account_Bank_Add_Edit)
            Using Frm As New AddBankForm
                Frm.Bank = If(AccountCode = 0, New BankAccount, New BankAccount(AccountCode))
                Frm.LoadValues()
                Return Frm.ShowDialog() = DialogResult.OK
            End Using
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function
End Class
