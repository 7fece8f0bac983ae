Option Compare Text
Imports PelvaVel
Imports Belroro.net.UsermanagerCls

''' <summary>
''' Defines a cost (expense) account or edits one (the main window's cost button): its title, its
''' two cost groups and a comment, saved through CostAccount.
''' </summary>
Public Class AddHazinehForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' This is the account being edited. CustomShow sets it before LoadValues reads it: a new
    ''' CostAccount for code 0, or the loaded account otherwise.
    ''' </summary>
    Private Cost As CostAccount
    Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Group1Cmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Group2Cmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        TitleBox = New DevExpress.XtraEditors.TextEdit With {.Name = "TitleBox", .Location = New Point(112, 8), .Size = New Size(260, 22)}
        Group1Cmb = New DevExpress.XtraEditors.LookUpEdit With {.Name = "Group1Cmb", .Location = New Point(112, 36), .Size = New Size(260, 22)}
        Group2Cmb = New DevExpress.XtraEditors.LookUpEdit With {.Name = "Group2Cmb", .Location = New Point(112, 64), .Size = New Size(260, 22)}
        CommentBox = New DevExpress.XtraEditors.TextEdit With {.Name = "CommentBox", .Location = New Point(112, 92), .Size = New Size(260, 22)}
        Dim y As Integer = 8
        For Each Caption As String In New String() {My.Resources.AccountTitleTitle, "1", "2", ""}
            Controls.Add(New Label With {.Text = Caption, .Location = New Point(8, y + 3), .Size = New Size(100, 20)})
            y += 28
        Next
        OkBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Ok, .Location = New Point(8, 124), .Size = New Size(100, 26)}
        CancelBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.Cancel, .Location = New Point(116, 124), .Size = New Size(100, 26)}
        Controls.AddRange(New Control() {TitleBox, Group1Cmb, Group2Cmb, CommentBox, OkBtn, CancelBtn})
        ClientSize = New Size(384, 160)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Name = "AddHazinehForm"
        Text = My.Resources.AddHazinehCap
        AcceptButton = OkBtn
        CancelButton = CancelBtn
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Binds a lookup to a group table. The EditValue is the row's ID column and the text shown is
    ''' Title, so GroupId1 and GroupId2 hold IDs.
    ''' </summary>
    Private Shared Sub SetGroups(ByVal Cmb As DevExpress.XtraEditors.LookUpEdit, ByVal Groups As DataTable)
        Cmb.Properties.DataSource = Groups
        Cmb.Properties.ValueMember = "ID"
        Cmb.Properties.DisplayMember = "Title"
    End Sub

    Private Sub LoadValues()
        ' The group sources are bound before the values are set, so each stored ID is matched
        ' against rows that are already loaded.
        SetGroups(Group1Cmb, CostAccount.GroupList1())
        SetGroups(Group2Cmb, CostAccount.GroupList2())
        TitleBox.EditValue = Cost.Title
        Group1Cmb.EditValue = Cost.GroupId1
        Group2Cmb.EditValue = Cost.GroupId2
        CommentBox.EditValue = Cost.Comment
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click
        Try
            ' A title of only spaces is rejected, while a valid one is saved as typed.
            Dim Title As String = CStr(myTools.DataTools.NullFilter(TitleBox.EditValue, ""))
            If Title.Trim = "" Then
                MyErrorMsgBox(My.Resources.NotValidAccount)
                TitleBox.Focus()
                Exit Sub
            End If
            Cost.Title = Title
            ' When no group is chosen, NullFilter's fallback gives 0, and that is what is saved
            ' for that group.
            Cost.GroupId1 = CInt(myTools.DataTools.NullFilter(Group1Cmb.EditValue, 0))
            Cost.GroupId2 = CInt(myTools.DataTools.NullFilter(Group2Cmb.EditValue, 0))
            Cost.Comment = CStr(myTools.DataTools.NullFilter(CommentBox.EditValue, ""))
            ' Code 0 means a new account, which Create inserts; any other code is updated by Edit.
            If Cost.AccountCode = 0 Then
                Cost.Create()
            Else
                Cost.Edit()
            End If
            ' The result is set only after the save. If the save throws, the dialog stays open and
            ' the message uses My.Resources.NotSaved.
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
    ''' Edits the cost account AccountCode, or defines a new one for 0. True when it was saved.
    ''' </summary>
    Public Shared Function CustomShow(ByVal AccountCode As Integer) As Boolean
        Try
            ' If CheckPolicy throws, no form is built; the catch reports the error and returns
            ' False, as it does for any load failure.
            PublicTools.CheckPolicy(PolicyEnum.Account_Cost_Add_Edit)
            Using Frm As New AddHazinehForm
                Frm.Cost = If(AccountCode = 0, New CostAccount, New CostAccount(AccountCode))
                Frm.LoadValues()
                Return Frm.ShowDialog() = DialogResult.OK
            End Using
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function
End Class
