Option Compare Text
Imports BelroroSetting
Imports PelvaVel

''' <summary>
''' A person's discount card (PersonAccountMenus: DiscountCardFrm): the card number, the holder's
''' birthday and the card's balance (the credit left on its account, which a document may spend:
''' DocumentCls). For a card holder (kind CardBox) and a user of group 1, as in AddPersonForm, a new
''' card is read by swiping it into the number box and gets a password; OK saves it on the person.
''' </summary>
Public Class DiscountCardForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private Person As PersonAccount
    ''' <summary>The card's two ID parts as the last swipe read them, hashed when saved.</summary>
    Private SwipedID1 As String = ""
    Private SwipedID2 As String = ""
    Friend WithEvents CardNoTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BirthDayTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PasTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepetPassTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BalanceBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        Dim y As Integer = 8
        Dim Boxes As New List(Of DevExpress.XtraEditors.TextEdit)
        For Each Caption As String In New String() {"Card no", "Birthday", "Password", "Repeat password", "Balance"}
            Controls.Add(New Label With {.Text = Caption, .Location = New Point(8, y + 3), .Size = New Size(120, 20)})
            Dim Box As New DevExpress.XtraEditors.TextEdit With {.Location = New Point(132, y), .Size = New Size(240, 22)}
            Controls.Add(Box)
            Boxes.Add(Box)
            y += 28
        Next
        CardNoTXT = Boxes(0) : BirthDayTXT = Boxes(1) : PasTXT = Boxes(2) : RepetPassTXT = Boxes(3) : BalanceBox = Boxes(4)
        PasTXT.Properties.PasswordChar = "*"c
        RepetPassTXT.Properties.PasswordChar = "*"c
        BalanceBox.Properties.ReadOnly = True
        BalanceBox.Properties.DisplayFormat.FormatString = "#,##0.##"
        BalanceBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        OkBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Ok, .Location = New Point(8, y + 4), .Size = New Size(100, 26)}
        CancelBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Cancel, .Location = New Point(116, y + 4), .Size = New Size(100, 26), .DialogResult = DialogResult.Cancel}
        Controls.Add(OkBtn)
        Controls.Add(CancelBtn)
        ClientSize = New Size(380, y + 40)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        RightToLeft = RightToLeft.Yes
        Name = "DiscountCardForm"
        AcceptButton = OkBtn
        CancelButton = CancelBtn
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Sub CustomShow(AccountCode As Integer)
        Using frm As New DiscountCardForm
            frm.Person = New PersonAccount(AccountCode)
            frm.FillForm()
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub FillForm()
        Text = Person.Title
        CardNoTXT.EditValue = Person.CardNo
        BirthDayTXT.EditValue = Person.BirthDay
        ' The card's account is in credit when its remain is below zero; that credit is what a
        ' document may spend from the card.
        BalanceBox.EditValue = -Person.Remain()
        Dim CanEdit As Boolean = AppVar.CurrentUser.UserGroupId = 1 And Person.PersonKind = ProgramEnums.TitleKind.CardBox
        CardNoTXT.Properties.ReadOnly = Not CanEdit
        BirthDayTXT.Properties.ReadOnly = Not CanEdit
        PasTXT.Enabled = CanEdit
        RepetPassTXT.Enabled = CanEdit
        OkBtn.Visible = CanEdit
    End Sub

    Private Sub CardNoTXT_KeyDown(sender As Object, e As KeyEventArgs) Handles CardNoTXT.KeyDown
        ' A swiped card types its track and ends with "?": character 0 starts it, and the next 28
        ' hold the card number and the two ID parts, "+"-separated.
        If e.KeyCode <> Keys.OemQuestion Then Exit Sub
        Try
            Dim ShaTool As New SHA1CLS
            Dim Parts() As String = CStr(CardNoTXT.EditValue).Substring(1, 28).Split("+"c)
            SwipedID1 = ShaTool.PersianNumToEnglishNum(Parts(1))
            SwipedID2 = ShaTool.PersianNumToEnglishNum(Parts(2))
            CardNoTXT.EditValue = ShaTool.PersianNumToEnglishNum(Parts(0))
            e.SuppressKeyPress = True
        Catch ex As Exception
            CardNoTXT.EditValue = String.Empty
            CardNoTXT.Focus()
            MyErrorMsgBox(My.Resources.CardReadError)
        End Try
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Try
            Dim ShaTool As New SHA1CLS
            Dim CardNo As String = CStr(DataTools.NullFilter(CardNoTXT.EditValue, "")).Trim
            Dim ID1 As String = Person.IDCard1
            Dim ID2 As String = Person.IDCard2
            If SwipedID1 <> "" Then
                ID1 = ShaTool.passwordEncryptSHA(SwipedID1)
                ID2 = ShaTool.passwordEncryptSHA(SwipedID2)
            End If
            ' The ID parts must be the ones the card number gives; a typed number keeps the old
            ' parts and fails here.
            If CardNo = "" OrElse Not Person.CheckCardNo(CardNo, ID1, ID2) Then
                MyMsg.MyMsgBox(My.Resources.CardTakhfifError, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading, Text, Nothing, "")
                Exit Sub
            End If
            If IsCardNoExist(CardNo) Then
                MyMsg.MyMsgBox(My.Resources.CardNoIsDuplicate, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading, Text, Nothing, "")
                Exit Sub
            End If
            ' An empty password keeps the card's password; a card without one needs it.
            If (PasTXT.Text.Trim = "" And Person.Pass = "") Or PasTXT.Text <> RepetPassTXT.Text Then
                MyMsg.MyMsgBox(My.Resources.CardTakhfifPassError, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading, Text, Nothing, "")
                Exit Sub
            End If
            Person.CardNo = CardNo
            Person.IDCard1 = ID1
            Person.IDCard2 = ID2
            Person.BirthDay = CStr(DataTools.NullFilter(BirthDayTXT.EditValue, ""))
            If PasTXT.Text.Trim <> "" Then Person.Pass = ShaTool.passwordEncryptSHA(ShaTool.PersianNumToEnglishNum(PasTXT.Text))
            Person.Edit()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Function IsCardNoExist(CardNo As String) As Boolean
        Dim comm As New MySqlServer.CustomCommand("STPIsCardTakhfifNoExist", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        comm.Parameters("CardNo", CardNo, "AccountCode", Person.AccountCode)
        comm.Parameter("Resault", 0, ParameterDirection.ReturnValue)
        comm.Execute(False)
        IsCardNoExist = (comm.Parameter("Resault") = 1)
        comm.Dispose()
    End Function
End Class
