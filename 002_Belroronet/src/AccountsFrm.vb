' Shows an editable grid of accounts, loaded by a stored procedure and written back through an
' AutoUpdateTable whose insert, update and delete commands are built on load. CustomShow either
' brings an open copy forward or fills, configures and shows a new form. Save pushes pending grid
' edits into the DataTable, gives new rows codes from LastCode0 via FillCode0, then runs AU.Save,
' which gets the grid's table through the Beforeupdate handler. Failed rows are reported from the
' table's row errors, and closing the form prompts while any row is added, modified or deleted.
Option Compare Text
Imports DevExpress.XtraEditors
Imports PelvaVel.MySqlServer
Imports PelvaVel
Imports PelvaVel.GDI
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports PelvaVel.FormTools
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Public Class AccountsFrm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)

#Region "Building and Filling"
    ''' <summary>
    ''' Its commands are set in the Load handler. It never holds its own table and is handed the
    ''' grid's DataTable in AU_Beforeupdate before each save.
    ''' </summary>
    Private WithEvents AU As New AutoUpdateTable
#End Region

#Region "Delete Account"
    ''' <summary>
    ''' A row with no positive code is removed from the grid at once. Codes 1 to 99 are refused, and
    ''' so are codes of 100 or more that have children. DeleteRow only marks the row; the database
    ''' delete runs later through DeleteCMd on Save.
    ''' </summary>
    Private Sub delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteMenu.Click
        If SelectedCode() <= 0 Then
            GridView.DeleteRow(GridView.FocusedRowHandle)
            Exit Sub
        ElseIf SelectedCode() < 100 Then
            MyErrorMsgBox(My.Resources.InternalAccountCantbeDeleted, Nothing, "")
            Exit Sub
        End If

        If HasChild(SelectedCode) Then
            MyErrorMsgBox(My.Resources.AccountHasChildCantBeDeleted, Nothing, "")
            Exit Sub
        End If
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Returns the focused row's code, -1 for a focused data row whose code is null or zero (a new
    ''' unsaved row), and 0 when the focused handle is negative. For example, a freshly typed row
    ''' gives -1.
    ''' </summary>
    Private Function SelectedCode() As Integer
        If GridView.FocusedRowHandle >= 0 Then
            If myTools.DataTools.NullFilter(GridView.GetFocusedRowCellValue("AccountSysCode0"), 0) > 0 Then
                Return GridView.GetFocusedRowCellValue("AccountSysCode0")
            Else
                Return -1
            End If
        Else
            Return 0
        End If
    End Function
    Private Function HasChild(Code As Integer) As Boolean
        Dim Cmd As New CustomCommand("[STPHasUpAccountChild]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd.Parameters("@Code0", Code)
        Cmd.Parameter("RV", False, ParameterDirection.ReturnValue)
        Cmd.Execute(False)
        ' The procedure's return value 1 means children exist; any other value means none.
        Dim R As Boolean = Cmd.Parameter("RV") = 1
        Cmd.Dispose()
        Return R
    End Function
#End Region

#Region "Form Load"
    Private Sub AccountsFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each parameter takes its value from the named DataTable column. AccountCode is sent on
        ' insert too, so new codes must already be in the rows, which is why Save calls FillCode0
        ' first.
        AU.UpdateCMd = AU.MakeCommand("[STPEditUpAccount]", New SqlClient.SqlParameter() {
            New SqlClient.SqlParameter("@AccountCode", SqlDbType.Int, 0, "AccountSysCode0"),
            New SqlClient.SqlParameter("@Kind", SqlDbType.Int, 1000, "Kind"),
            New SqlClient.SqlParameter("@Title", SqlDbType.NVarChar, 1000, "Title")})
        AU.DeleteCMd = AU.MakeCommand("[STPDeleteUpAccount]", New SqlClient.SqlParameter() {
            New SqlClient.SqlParameter("@AccountCode", SqlDbType.Int, 0, "AccountSysCode0")})
        AU.InsertCMd = AU.MakeCommand("[STPCreateUpAccount]", New SqlClient.SqlParameter() {
            New SqlClient.SqlParameter("@AccountCode", SqlDbType.Int, 0, "AccountSysCode0"),
            New SqlClient.SqlParameter("@Kind", SqlDbType.Int, 1000, "Kind"),
            New SqlClient.SqlParameter("@Title", SqlDbType.NVarChar, 1000, "Title")})
        AU.ContinueWithError = True

        ' Loads the list of account kinds used as the Kind column's choices.
        Dim Cmd As New CustomCommand("stplistupaccountkind")
        KindCmb.DataSource = Cmd.Fill
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' The next free code is the last used plus one, raised to at least 100 so new accounts never
    ''' fall in the range that delete treats as internal. A return of 42 gives 100; a return of 150
    ''' gives 151.
    ''' </summary>
    Private Function LastCode0() As Integer
        Dim Cmd As New CustomCommand("[STPLastUsedCode0]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd.Parameter("RV", 0, ParameterDirection.ReturnValue)
        Cmd.Execute(False)
        Dim R As Integer = Cmd.Parameter("RV") + 1
        Cmd.Dispose()
        If R < 100 Then R = 100
        Return R
    End Function
    Private Sub FillData()
        Dim Cmd As New CustomCommand("Stplistupaccount", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Dim DT As DataTable = Cmd.Fill
        ' New grid rows start with Kind 1, so a row the user never sets still has a kind.
        DT.Columns("Kind").DefaultValue = 1
        Grid.DataSource = DT
        Cmd.Dispose()
    End Sub
    Public Shared Sub CustomShow()
        Dim frm As New AccountsFrm

        Try
            Try
                ' When the active child is not an AccountsFrm, open forms are searched; an already
                ' open copy is then brought forward and the new one closed.
                Dim TF As AccountsFrm = TryCast(AppVar.MainMIDIForm.ActiveMdiChild, AccountsFrm)
                ' This lookup runs inside a Try that ignores failures, so any error here just
                ' opens a new form.
                If TF Is Nothing Then TF = GDI.FindForm(My.Application.OpenForms, frm, False)
                If TF IsNot Nothing Then
                    TF.WindowState = FormWindowState.Normal
                    TF.Show()
                    TF.Focus()
                    frm.Close()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try

            ' Data is loaded before Show, and the saved bounds are applied only after Show.
            frm.FillData()
            frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(frm.Grid)
            ' Without the feature, the new-item row is hidden, so accounts cannot be added from
            ' the grid.
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.DefineSarfasl) = False Then frm.GridView.OptionsView.NewItemRowPosition = NewItemRowPosition.None
            frm.GridView.OptionsBehavior.Editable = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Motefarreghe_Add_Edit, True)
            frm.Show()
            frm.LoadFormSetting()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub
    Private Sub Form_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Added, deleted or modified rows trigger the prompt.
        If AU.HasChange(DataRowState.Modified) OrElse AU.HasChange(DataRowState.Added) OrElse AU.HasChange(DataRowState.Deleted) Then
            ' Yes saves and keeps the form open if the save fails. No closes and discards changes.
            ' Every other answer cancels the close.
            Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.Question, "", Me.Text, "")
                Case MsgBoxResult.Yes
                    If Save() = False Then
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                    'Do nothing
                Case Else
                    e.Cancel = True
            End Select
        End If
        ' This runs even when the close was cancelled above.
        If ProgramSetting.Program.SaveFormOnExit = True Then SaveFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            Dim FormName As String = Me.Name
            PublicTools.SetFormBounds(Me, FormName)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Me.Name

            ' Bounds are stored only in the normal state, so a maximized or minimized size is
            ' never saved.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & FormName & "Bound", PelvaVel.MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.User)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Numbers every live row with an empty code, one after another, from LastCode0. If the last
    ''' used code is 120, two new rows get 121 and 122. Deleted rows are skipped because their
    ''' current values cannot be read.
    ''' </summary>
    Private Sub FillCode0()
        Dim Code0 As Integer = LastCode0()
        Dim DT As DataTable = Grid.DataSource
        For Each DR As DataRow In DT.Rows
            If DR.RowState <> DataRowState.Deleted AndAlso myTools.DataTools.NullFilter(DR("AccountSysCode0"), 0) = 0 Then
                DR("AccountSysCode0") = Code0
                Code0 += 1
            End If
        Next

    End Sub
#End Region

#Region "Button Handeling"

    Private Function Save() As Boolean
        Try
            ' Commits the cell being edited and the current row into the DataTable; without this
            ' the last edit would not be saved.
            GridView.CloseEditor()
            GridView.UpdateCurrentRow()
            FillCode0()
            AU.Save()
            If CType(Grid.DataSource, DataTable).HasErrors Then
                Dim Ers As New Collection
                Dim Errs() As DataRow = CType(Grid.DataSource, DataTable).GetErrors
                For Each R As DataRow In Errs
                    ' Replaces known SQL Server messages with localized text. Any other error is
                    ' shown as it is.
                    If R.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        R.RowError = My.Resources.CanNotAddNullRows
                    ElseIf R.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        R.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    Ers.Add(R.RowError)
                Next R
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, Ers, Nothing)
                ' A failed save returns False, so callers keep the form open and do not reload.
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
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

    Private Sub AccountList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountListMenu.Click
        Try
            ' A saved account opens its sub-accounts. An unsaved row first asks to save, and a
            ' focus result of 0 does nothing.
            Select Case SelectedCode()
                Case Is > 0
                    SubAccountsFrm.CustomShow(SelectedCode)
                Case -1
                    If MyMsgBox(My.Resources.AccountHasNotSavedYet_SaveToContinue, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.Yes Then
                        ' Reloading after the save gives the row its stored code, so a second
                        ' click can open the sub-accounts.
                        If Save() Then FillData()
                    End If
            End Select
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        ' Hands the grid's own table back through the ByRef argument, so AU.Save writes exactly
        ' the rows shown in the grid.
        DT = CType(Grid.DataSource, DataTable)
    End Sub
    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            If Save() = False Then Exit Sub
            ' Reloads from the database so the grid shows the saved state with no pending row
            ' changes.
            FillData()
            MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
#End Region

#Region "Key board handeling"

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter acts like the OK button, saving and closing.
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then Me.InvokeOnClick(OkBtn, New EventArgs)
    End Sub

#End Region


End Class
