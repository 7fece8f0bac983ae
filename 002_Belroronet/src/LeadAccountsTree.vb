Option Compare Text
Imports PelvaVel

''' <summary>
''' The chart of accounts as a tree of main, moein and detail accounts (the main window's accounts
''' tree button): accounts are added and edited in AddLeadAccountFrm and deleted through
''' LeadAccountsCls.
''' </summary>
Public Class LeadAccountsTree
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rows are nested by the keys set in InitializeComponent: a row whose ParentAccountRef equals
    ''' another row's AccountId is shown under that row.
    ''' </summary>
    Friend WithEvents Tree As DevExpress.XtraTreeList.TreeList
    Friend WithEvents AddBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EditBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DeleteBtn As DevExpress.XtraEditors.SimpleButton

    Private Sub InitializeComponent()
        Tree = New DevExpress.XtraTreeList.TreeList With {.Location = New Point(8, 8), .Size = New Size(560, 380)}
        Tree.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Tree.KeyFieldName = "AccountId"
        Tree.ParentFieldName = "ParentAccountRef"
        AddBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.AddAccountCap, .Location = New Point(8, 396), .Size = New Size(80, 26)}
        EditBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = "...", .Location = New Point(96, 396), .Size = New Size(80, 26)}
        DeleteBtn = New DevExpress.XtraEditors.SimpleButton With {.Text = "-", .Location = New Point(184, 396), .Size = New Size(80, 26)}
        For Each B As Control In New Control() {AddBtn, EditBtn, DeleteBtn}
            B.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Next
        Controls.AddRange(New Control() {Tree, AddBtn, EditBtn, DeleteBtn})
        ClientSize = New Size(576, 430)
        Name = "LeadAccountsTree"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FillData()
        ' Each reload rebinds every account from GetAllAccounts and expands all nodes again, so
        ' any nodes the user collapsed open again.
        Tree.DataSource = LeadAccountsCls.GetAllAccounts()
        Tree.ExpandAll()
    End Sub

    ''' <summary>
    ''' Returns 0 when no node is focused or its AccountId is null, and the edit and delete handlers
    ''' treat 0 as nothing selected.
    ''' </summary>
    Private Function FocusedAccountId() As Integer
        If Tree.FocusedNode Is Nothing Then Return 0
        Return CInt(myTools.DataTools.NullFilter(Tree.FocusedNode.GetValue("AccountId"), 0))
    End Function

    Private Sub AddBtn_Click(sender As Object, e As EventArgs) Handles AddBtn.Click
        ' Add passes 0 where edit passes the focused id, and the tree reloads only when
        ' CustomeShow returns a nonzero value.
        If AddLeadAccountFrm.CustomeShow(0) <> 0 Then FillData()
    End Sub

    ''' <summary>
    ''' A double click on the tree runs this same handler.
    ''' </summary>
    Private Sub EditBtn_Click(sender As Object, e As EventArgs) Handles EditBtn.Click, Tree.DoubleClick
        If FocusedAccountId() = 0 Then Exit Sub
        AddLeadAccountFrm.CustomeShow(FocusedAccountId())
        ' Unlike add, the tree reloads here whatever CustomeShow returned.
        FillData()
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        If FocusedAccountId() = 0 Then Exit Sub
        Dim Acc As New LeadAccountsCls(FocusedAccountId())
        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MyMsgBox(Acc.ToString & vbCrLf & My.Resources.DeleteThisAccount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        ' The tree reloads only when Delete returns True.
        If Acc.Delete() Then FillData()
    End Sub

    ''' <summary>
    ''' Opens the tree in the main window, or brings forward the one already open.
    ''' </summary>
    Public Shared Sub CustomShow()
        ' The new instance is handed to FindForm to match against the open forms, and it is
        ' disposed if an open tree is found.
        Dim Frm As New LeadAccountsTree
        Try
            Dim TF As LeadAccountsTree = GDI.FindForm(My.Application.OpenForms, Frm, False)
            If TF IsNot Nothing Then
                TF.WindowState = FormWindowState.Normal
                TF.Show()
                TF.Focus()
                Frm.Dispose()
                Exit Sub
            End If
            ' The data is loaded before Show, so the tree is filled when it first appears.
            Frm.FillData()
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Frm.Dispose()
        End Try
    End Sub
End Class
