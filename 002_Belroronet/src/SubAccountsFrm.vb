' Shows and edits, in one grid, the sub-accounts that belong to one top-level account code, and
' saves them back. CustomShow checks permissions for that code and decides whether the grid is
' editable and offers a new-row line. It stores the AccountUpCls in Account0 before calling Show.
' That order is required because the Load handler reads Account0.AccountCode to build the @Code0
' select command. Save stamps the parent code on every live row, hands the grid's DataTable to AU
' through the Beforeupdate event, then turns any row errors into readable messages. Closing with
' unsaved changes routes through the same Save.
Imports Belroro.net.UsermanagerCls
Imports PelvaVel
Imports BelroroSetting
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Public Class SubAccountsFrm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    Private WithEvents AU As New AutoUpdateTable
    Private Account0 As AccountUpCls
    Public Shared Sub CustomShow(ByVal Code0 As Integer)
        Dim newform As New SubAccountsFrm
        Try
            Select Case Code0
                Case AccountCls.CSTAcountCode0.Person
                    CheckPolicy(PolicyEnum.Account_Person)
                    ' The second argument makes CheckPolicy return a flag, which is used here as
                    ' the grid's Editable setting. The check, cash-in/out and invoice cases never
                    ' set Editable, so the grid keeps its designer value for them.
                    newform.GridView.OptionsBehavior.Editable = CheckPolicy(PolicyEnum.Account_Person_Edit, True)
                Case AccountCls.CSTAcountCode0.Cost
                    CheckPolicy(PolicyEnum.Account_Cost)
                    newform.GridView.OptionsBehavior.Editable = CheckPolicy(PolicyEnum.Account_Cost_Add_Edit, True)
                Case AccountCls.CSTAcountCode0.Cash
                    CheckPolicy(PolicyEnum.Account_Cash)
                    newform.GridView.OptionsBehavior.Editable = CheckPolicy(PolicyEnum.Account_Cash_MultiCash, True)
                Case AccountCls.CSTAcountCode0.ChekIn
                    CheckPolicy(PolicyEnum.Account_CheckIn)
                Case AccountCls.CSTAcountCode0.CheckOut
                    CheckPolicy(PolicyEnum.Account_CheckOut)
                Case AccountCls.CSTAcountCode0.GhestIn
                    CheckPolicy(PolicyEnum.Account_GhestIn)
                Case AccountCls.CSTAcountCode0.Bank
                    CheckPolicy(PolicyEnum.Account_Bank)
                    newform.GridView.OptionsBehavior.Editable = CheckPolicy(PolicyEnum.Account_Bank_Add_Edit, True)
                Case AccountCls.CSTAcountCode0.InvoiceSell, AccountCls.CSTAcountCode0.FromSell, AccountCls.CSTAcountCode0.InvoiceBuy, AccountCls.CSTAcountCode0.Frombuy
                    CheckPolicy(PolicyEnum.Account_Factors)
                Case Else
                    CheckPolicy(PolicyEnum.Account_Motefarreghe)
                    newform.GridView.OptionsBehavior.Editable = CheckPolicy(PolicyEnum.Account_Motefarreghe_Add_Edit, True)
            End Select
            Dim ac0 As New AccountUpCls(Code0)
            newform.Text = ac0.ToString
            ' A private account gets no new-item row, and GridView_KeyUp also blocks deleting its
            ' rows, so its sub-accounts cannot be added or deleted here.
            If ac0.IsPrivate Then
                newform.GridView.OptionsView.NewItemRowPosition = NewItemRowPosition.None
            Else
                newform.GridView.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
            End If
            newform.Account0 = ac0
            newform.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(newform.Grid)
            newform.Show()
            newform.LoadFormSetting()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
            newform.Dispose()
        End Try
    End Sub

    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AU.HasChange(DataRowState.Modified) OrElse AU.HasChange(DataRowState.Added) OrElse AU.HasChange(DataRowState.Deleted) Then
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is YesNoCancel, and
            ' DefaultButton3 makes Cancel the default. No closes without saving, Yes closes only
            ' if Save succeeds, and anything else keeps the form open.
            Dim dr As MsgBoxResult = MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, , Me.Text)
            Select Case dr
                Case MsgBoxResult.No
                Case MsgBoxResult.Yes
                    If Save() = False Then
                        e.Cancel = True
                    End If
                Case Else
                    e.Cancel = True
            End Select
        End If
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            'Bound
            Dim sBaseName As String = Me.Name
            PublicTools.SetFormBounds(Me, sBaseName)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            'Bound
            Dim sBaseName As String = Me.Name
            ' Bounds are stored only in the Normal window state, so a maximized or minimized size
            ' is never written under the "Interface.<Name>Bound" key.
            If WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & sBaseName & "Bound", MySetting.ConvertBoundToSrting(Bounds))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FillCode0()
        Dim dt As DataTable = Grid.DataSource
        For Each dr As DataRow In dt.Rows
            ' Deleted rows are skipped because reading or writing fields of a deleted DataRow
            ' throws.
            If dr.RowState <> DataRowState.Deleted Then dr.Item("FK_AccountSysCode0") = Account0.AccountCode
        Next
    End Sub
    Private Function Save() As Boolean
        Try
            ' Select Case takes the first matching branch, so Person, Cost and Bank are tested
            ' before the "> 100" branch. Any other code at 100 or below saves without a policy
            ' check here.
            Select Case Account0.AccountCode
                Case AccountCls.CSTAcountCode0.Person
                    CheckPolicy(PolicyEnum.Account_Person_Edit)
                Case AccountCls.CSTAcountCode0.Cost
                    CheckPolicy(PolicyEnum.Account_Cost_Add_Edit)
                Case AccountCls.CSTAcountCode0.Bank
                    CheckPolicy(PolicyEnum.Account_Bank_Add_Edit)
                Case Is > 100
                    CheckPolicy(PolicyEnum.Account_Motefarreghe_Add_Edit)
            End Select
            ' The open cell editor is committed and the focused row ended first, so a value still
            ' being typed reaches the DataTable before it is saved.
            GridView.CloseEditor()
            GridView.UpdateCurrentRow()
            FillCode0()
            AU.Save()
            If CType(Grid.DataSource, DataTable).HasErrors Then
                Dim myerror As New Collection
                For Each dr As DataRow In CType(Grid.DataSource, DataTable).GetErrors
                    ' Raw SQL Server messages for NULL inserts and reference-constraint deletes
                    ' are replaced with resource text. Other errors are shown as they are.
                    If dr.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        dr.RowError = My.Resources.CanNotAddNullRows
                    ElseIf dr.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        dr.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If

                    myerror.Add(dr.RowError)
                Next
                ' After the info box, the function reaches End Function and returns the default
                ' False, so OK and closing both stay on the form.
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, myerror, )

            Else
                Return True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
            Return False
        End Try
    End Function
    Private Sub OkBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkBtn.Click
        If Save() = False Then Exit Sub
        Me.Close()
    End Sub


    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

    Private Sub AccountsFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The stored procedure receives the top-level code as @Code0, so only that account's
        ' children are loaded.
        AU.SelectCMd = AU.MakeCommand("[STPListDownAccount]", New SqlClient.SqlParameter("@Code0", Account0.AccountCode))
        Flexcont.Grid = Grid
        AU.ContinueWithError = True
        AU.AutoUpdate = True
        'LevelCombo
        SeclevelCmb.DataSource = AccountCls.SecurityLevelList()
        Dim DTT As DataTable = AU.FilledDT()
        ' A zero default means grid rows added through the new-item line start with CreditLimit
        ' and SecurLevel already set to 0.
        DTT.Columns("CreditLimit").DefaultValue = 0
        DTT.Columns("SecurLevel").DefaultValue = 0
        Grid.DataSource = DTT
    End Sub
    Private WithEvents Flexcont As New FlexibleDetailContextMenu
    Private Sub GridView_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            If Account0.IsPrivate Then
                MyErrorMsgBox(My.Resources.InternalAccountMustDeleteFromItsForm)
            Else
                GridView.DeleteSelectedRows()
            End If
        End If
    End Sub

    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        ' DT is ByRef, so assigning the grid's table here is how AU receives the rows to update.
        DT = Grid.DataSource
    End Sub

    Private Sub Flexcont_GetAccountCode(ByRef Code As Integer) Handles Flexcont.GetAccountCode
        Try
            ' If no row is focused or the value cannot be converted, the exception is swallowed
            ' and Code keeps its incoming value.
            Code = GridView.GetFocusedRowCellValue("AccountSysCode")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc 13 is the Enter key, so Shift+Enter triggers the OK button exactly as a click would,
        ' including its Save.
        If (Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown) Then InvokeOnClick(OkBtn, New EventArgs)
    End Sub
End Class
