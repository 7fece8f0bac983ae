' Edits an opening-balance bank document for one project: bank lines are entered in MainGrid, and
' the partner lines in PartnerGrid are derived from their total. SetData binds the lookup lists
' and creates a locked DocumentCls dated at the year start. When that document already has a code,
' SetData loads its Bank and Person rows into MainTable and PartnerTable. Each document row keeps
' its grid DataRow in DocRowCTRL, and the Handled column records which DataRows already have a
' document row. On save, deleted grid rows are dropped or marked, bank rows are copied back and
' partner rows are recomputed; the document is then saved unlocked and locked again.
Option Compare Text
Imports Belroro.net.PublicTools
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Belroro.net.DocRowCls
Imports Belroro.net.Customizer
Imports PelvaVel
Imports System.Data.SqlClient
Imports DevExpress.XtraSplashScreen
Imports PelvaVel.myTools.DataTools

Public Class BankListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''' <summary>
    ''' Bank lines shown in MainGrid; a row's Handled flag becomes True once a BankDocRow points at
    ''' it.
    ''' </summary>
    Dim MainTable As DataTable
    ''' <summary>
    ''' Partner lines shown in PartnerGrid; SetPartnerAmount rebuilds them from the bank total
    ''' instead of keeping them as entered.
    ''' </summary>
    Dim PartnerTable As DataTable
    Public PartnerList As DataTable
    ''' <summary>
    ''' Created anew by each SetData call; every save works on this instance, so SetData must run
    ''' before any save.
    ''' </summary>
    Dim Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable
    ''' <summary>
    ''' Passed to DocumentCls as its moein code when SetData creates the document.
    ''' </summary>
    Dim OpeningMoeinCode As Integer = AppVar.BankMoeinCode
    ''' <summary>
    ''' Built in SetData and written as the comment of every saved bank row and every generated
    ''' partner row.
    ''' </summary>
    Dim Comment As String = ""
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        MakePartnerTable()
        ' Both tables exist before binding, so each grid takes its columns from them.
        MainGrid.DataSource = MainTable
        PartnerGrid.DataSource = PartnerTable
    End Sub

    ''' <summary>
    ''' Other methods read these columns by name, so renaming one means changing the fill, save and
    ''' split code as well.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim MyCol As DataColumn
        MyCol = New DataColumn("Comment", GetType(String))
        MyCol.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(MyCol)
        MyCol = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(MyCol)
        MyCol = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(MyCol)
        MyCol = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(MyCol)
        MyCol = New DataColumn("Handled", GetType(Boolean))
        MyCol.DefaultValue = False
        PartnerTable.Columns.Add(MyCol)
    End Sub

    ''' <summary>
    ''' Handled defaults to False, so a row typed into MainGrid becomes a new BankDocRow in
    ''' SaveDocumentData on the next save.
    ''' </summary>
    Private Sub MakeMainTable()
        MainTable = New DataTable
        Dim MyCol As DataColumn
        MyCol = New DataColumn("Comment", GetType(String))
        MyCol.DefaultValue = DBNull.Value
        MainTable.Columns.Add(MyCol)
        MyCol = New DataColumn("Ammount", GetType(Decimal))
        MainTable.Columns.Add(MyCol)
        MyCol = New DataColumn("AccountSysCode", GetType(Integer))
        MainTable.Columns.Add(MyCol)
        MyCol = New DataColumn("Handled", GetType(Boolean))
        MyCol.DefaultValue = False
        MainTable.Columns.Add(MyCol)
    End Sub

    ''' <summary>
    ''' Binds the bank account lookup to MainList and stores AccountSysCode in the cell; the search
    ''' field comes from a setting that falls back to Title, and a saved layout is loaded before the
    ''' default settings are applied.
    ''' </summary>
    Private Sub SetACCDataSources()

        'lookup edit settings
        AccountCMB.DataSource = MainList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim CMBCst As New GridLookUpEditRepositoryCustomizer(Me.AccountCMB, FocusField)
        CMBCst.LoadLayout("DocFormAccountCMBLookupGrid")
        CMBCst.SetDefaultSettings()
    End Sub
    ''' <summary>
    ''' Unlike the account lookup, this one loads the saved layout without applying default
    ''' settings.
    ''' </summary>
    Private Sub LoadPartnerCMB()
        ' The partner list passed to SetData is kept; the split in SetPartnerAmount uses this list.
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners()
        'lookup edit settings
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim CMBCst As New GridLookUpEditRepositoryCustomizer(Me.PartnerCMB, FocusField)
        CMBCst.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub
    ''' <summary>
    ''' The stored value here is AccountId, not AccountSysCode as in the other two lookups.
    ''' </summary>
    Private Sub LoadMoeinPartnersAccount()
        'lookup edit settings
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim CMBCst As New GridLookUpEditRepositoryCustomizer(Me.MoeinPartnerCMB, FocusField)
        CMBCst.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' The combos are bound first, then the grids are emptied and refilled only when the document
    ''' already exists (DocCode above 0). A projectId of -1 is stored as project 0, and the return
    ''' value is always 1.
    ''' </summary>
    Public Function SetData(projectId As Integer, projectName As String, partnerListTable As DataTable, moeinPartnerListTable As DataTable,
        mainListTable As DataTable)
        MainList = mainListTable
        PartnerList = partnerListTable
        MoeinPartnerList = moeinPartnerListTable
        If projectId = -1 Then
            projectId = 0
        End If
        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObBankComment & projectName
        Document.DocDate = AppVar.StartYearDate
        Document.Comment = Comment
        Document.Lock = True
        ' Clears rows left from an earlier SetData call so they are not shown against the new
        ' document.
        DeleteRowsOfTables()
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Deletes the first row again and again, so each pass removes whatever row is now on top until
    ''' the view is empty.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim partnerViewRowCount As Integer = PartnerView.RowCount
        For i = 0 To partnerViewRowCount
            PartnerView.DeleteRow(0)
        Next
        Dim maineGridViewRowCount As Integer = MainView.RowCount
        For i = 0 To maineGridViewRowCount
            MainView.DeleteRow(0)
        Next
    End Sub
    ''' <summary>
    ''' Each loaded document row gets a new DataRow as its DocRowCTRL, so later saves write grid
    ''' edits back to the same doc row and a deleted grid row can be traced to its doc row through
    ''' RowState.
    ''' </summary>
    Private Sub PrepareTable()
        Dim New_row As DataRow
        Dim rowEm As Collection = New Collection
        Dim personEm As Collection = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank, rowEm)
        For Each v As BankDocRow In rowEm
            New_row = MainTable.NewRow
            v.DocRowCTRL = New_row
            FillRowFromCheckRow(v)
            MainTable.Rows.Add(New_row)
        Next
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, personEm)
        For Each v As DocRowCls In personEm
            New_row = PartnerTable.NewRow
            v.DocRowCTRL = New_row
            FillRowFromPartnerRow(v)
            PartnerTable.Rows.Add(New_row)
        Next
    End Sub

    ''' <summary>
    ''' Checks the CheckDate cell only when the app is not using Miladi dates. If the check throws,
    ''' the row is focused in MainGrid and the exception is rethrown, so the method only ever
    ''' returns True.
    ''' </summary>
    Private Function IsDataRowValid(DR As DataRow) As Boolean
        Try
            If LocalSets.MYDate.MiladiDate = False Then
                LocalSets.MYDate.IsitShamsiDate(NullFilter(DR.Item("CheckDate"), ""), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Compares by reference against MainView rows only; with no match the focus is left unchanged.
    ''' </summary>
    Private Sub FocusDatarowInGrid(DR As DataRow)
        For rowhandle = 0 To MainView.RowCount - 1
            If ReferenceEquals(MainView.GetDataRow(rowhandle), DR) Then
                MainView.FocusedRowHandle = rowhandle
            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting Handled makes SaveDocumentData update this row's BankDocRow instead of adding a
    ''' second one.
    ''' </summary>
    Private Sub FillRowFromCheckRow(CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR.Item("Ammount") = CR.Amount
        DR.Item("Comment") = CR.Comment
        DR.Item("AccountSysCode") = CR.AccountCode
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    ''' <summary>
    ''' Copies a Person doc row into a PartnerTable row, including its moein account.
    ''' </summary>
    Private Sub FillRowFromPartnerRow(CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR.Item("MoeinAccountID") = CR.MoeinAccountCode
        DR.Item("Ammount") = CR.Amount
        DR.Item("AccountSysCode") = CR.AccountCode
        DR.Item("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    ''' <summary>
    ''' If SaveDocument fails, the click returns before the partner lines are rebuilt. An exception
    ''' from SaveDocumentData is reported instead, and the partner lines are still rebuilt from
    ''' MainTable afterwards.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim loadingHandle = Loading.Show(Me)
        Try
            SaveDocumentData()
            If SaveDocument() = False Then
                Return
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            Loading.Close(loadingHandle)
        End Try
        SetPartnerAmount()
    End Sub
    ''' <summary>
    ''' Asks for confirmation only when the document has no rows; returns False if the user answers
    ''' No and True otherwise.
    ''' </summary>
    Private Function IsValidate() As Boolean

        'Check Grid for NULL on required fields
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Returns True only after a successful save; both catch branches end without a Return, so the
    ''' result is False and btnSave_Click stops before SetPartnerAmount.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            ' The lock is lifted only for Save and restored in Finally, so the document stays
            ' locked even when Save throws.
            Document.SetLock(False)
            Try
                Document.Save(True)
            Finally
                Document.SetLock(True)
            End Try
            MyMsgBox(My.Resources.DataSavedSuccessfully)
            Return True
        Catch ex As EXPErrorInDocRowException
            ' A row no longer in the document gets no grid marking; the error message box is shown
            ' in every case.
            Dim Row As DocRowCls = ex.DocRow
            If Document.ExistRow(Row) Then
                ' Only Bank rows get a row error and focus in the grid.
                If Row.Type = DocRowCls.DocRowTypeCst.Bank Then
                    Row.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(Row.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, Row.ToString & vbCrLf & ex.Message)
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved)
        End Try
    End Function


    ''' <summary>
    ''' Ctrl+Delete removes the focused bank line, and negative handles (non-data rows) are ignored.
    ''' The matching document row is handled later by CheckTableValues, which sees the DataRow as
    ''' Deleted or Detached.
    ''' </summary>
    Private Sub GridControl1_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGrid.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete Then
            If MainView.FocusedRowHandle < 0 Then Exit Sub
            MainView.DeleteRow(MainView.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: CheckTableValues runs first so deleted rows are gone before MainTable is
    ''' read. SetPartnerAmount runs after the bank rows are in, because it rebuilds PartnerTable
    ''' from MainTable's total before that table is matched to the Person rows.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
        Dim CheckerRowEm As Collection = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank, CheckerRowEm)
        For Each row As BankDocRow In CheckerRowEm
            FillCheckFromItsCtrl(row)
        Next
        ' Rows still unhandled were added in the grid since the last load or save; each becomes a
        ' new BankDocRow linked to its DataRow.
        For Each DR As DataRow In MainTable.Rows
            If DR.Item("Handled") <> True Then
                Dim CR As BankDocRow = New BankDocRow
                CR.DocRowCTRL = DR
                FillCheckFromItsCtrl(CR)
                Document.AddRow(CR)
            End If
        Next
        SetPartnerAmount()
        Dim personEm As Collection = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, personEm)
        Dim selectedAccountId As Integer = 0
        Dim isRowFound As Boolean = False
        ' Partner rows are matched to Person doc rows by AccountSysCode. Every matching doc row is
        ' updated as an outgoing amount, and a partner row with no match is added as a new
        ' DocRowCls.
        For Each dr As DataRow In PartnerTable.Rows
            selectedAccountId = dr("AccountSysCode")
            isRowFound = False
            For Each docRow As DocRowCls In personEm
                If selectedAccountId = docRow.AccountCode Then
                    isRowFound = True
                    docRow.AmountOut = dr("Ammount")
                    docRow.Comment = dr("Comment")
                    docRow.MoeinAccountCode = dr("MoeinAccountID")
                    docRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If isRowFound = False Then
                Dim CR As New DocRowCls
                CR.MoeinAccountCode = dr("MoeinAccountID")
                CR.AccountCode = dr("AccountSysCode")
                CR.AmountOut = dr("Ammount")
                CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                CR.Comment = dr("Comment")
                Document.AddRow(CR)
            End If
        Next
        ' Runs last, so Person rows whose accounts are missing from the rebuilt PartnerTable are
        ' marked for deletion.
        DeleteOldPartner()
    End Sub

    ''' <summary>
    ''' With an empty PartnerTable, for example when the bank total is zero, every Person row is
    ''' marked for delete.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim personEm As Collection = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, personEm)
        Dim isRowFound As Boolean = False
        For Each docRow As DocRowCls In personEm
            isRowFound = False
            For Each dr As DataRow In PartnerTable.Rows
                If docRow.AccountCode = dr("AccountSysCode") Then
                    isRowFound = True
                End If
            Next
            If isRowFound = False Then
                docRow.MarkForDelete = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Used for both existing and new bank rows; a null amount or account becomes 0, and the
    ''' comment is always the form's Comment, not the grid cell.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.Amount = NullFilter(DR.Item("Ammount"), 0)
        CR.Comment = Comment
        CR.AccountCode = NullFilter(DR.Item("AccountSysCode"), 0)
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    ''' <summary>
    ''' A bank row whose DataRow was deleted or detached is marked for delete when its DetailCode is
    ''' non-zero and is otherwise removed from Document. Removals are collected first so DocRows is
    ''' not changed while it is being enumerated.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim RowsToBeRemoved As Collection = New Collection
        For Each Row As DocRowCls In Document.DocRows
            If Row.Type = DocRowCls.DocRowTypeCst.Bank Then
                If Row.DocRowCTRL IsNot Nothing Then
                    If CType(Row.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(Row.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If Row.DetailCode <> 0 Then
                            Row.MarkForDelete = True
                        Else
                            RowsToBeRemoved.Add(Row)
                        End If
                    End If
                End If
            End If
        Next
        For Each Row As DocRowCls In RowsToBeRemoved
            Document.RemoveRow(Row)
        Next
        ' AcceptChanges drops deleted rows from MainTable, so the later loop over MainTable.Rows
        ' never reads fields of a deleted row, which ADO.NET does not allow.
        MainTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Null amounts count as 0, and an empty table gives 0.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim totalAmount As Decimal = 0
        If MainTable.Rows.Count > 0 Then
            For Each DR As DataRow In MainTable.Rows
                totalAmount = totalAmount + NullFilter(DR.Item("Ammount"), 0)
            Next
        End If
        Return totalAmount
    End Function

    ''' <summary>
    ''' Splits the bank total among PartnerList by each partner's StockPer, and the last partner
    ''' takes what is left so the parts add up to the total. With a total of 100 and three partners
    ''' at 0.3333, the rows are 33.33, 33.33 and 100 - 66.66 = 33.34. A single partner takes the
    ''' whole total, and a total of 0 or less leaves PartnerTable empty.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim partnerViewRowCount As Integer = PartnerView.RowCount
        For i = 0 To partnerViewRowCount
            PartnerView.DeleteRow(0)
        Next
        Dim totalAmount As Decimal = TotalAmountMainTable()
        Dim partnerAmount As Decimal = 0
        Dim unusedMoney As Decimal = totalAmount
        If totalAmount > 0 Then
            ' With an empty PartnerList, the loop below runs zero times and no partner line is
            ' added.
            Dim partnerRowCount As Integer = PartnerList.Rows.Count
            Dim partnerCounter As Integer = 1
            Dim newrow As DataRow
            If partnerRowCount = partnerCounter Then
                newrow = PartnerTable.NewRow()
                newrow("Ammount") = totalAmount
                newrow("AccountSysCode") = PartnerList.Rows(0).Item("AccountSysCode")
                newrow("Comment") = Comment
                newrow("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(newrow)
            Else
                For Each partnerDR As DataRow In PartnerList.Rows
                    newrow = PartnerTable.NewRow()
                    partnerAmount = partnerDR("StockPer") * totalAmount
                    newrow("Ammount") = IIf(partnerRowCount = partnerCounter, unusedMoney, partnerAmount)
                    ' This also runs for the last partner after its amount was written, so it does
                    ' not change the result.
                    unusedMoney -= partnerAmount
                    newrow("AccountSysCode") = partnerDR("AccountSysCode")
                    newrow("Comment") = Comment
                    newrow("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(newrow)
                    partnerCounter += 1
                Next
            End If
        End If
    End Sub

End Class
