' Builds and edits a project's opening-balance document from two grids: payable amounts in
' MainTable and the partners' shares of them in PartnerTable. SetData binds the lookup lists and
' creates a locked DocumentCls for the project, dated at the start of the year. When DocCode is
' positive, PrepareTable loads the document's rows into the tables, pairing each row with its
' document row through DocRowCTRL and the Handled flag. On save, SaveDocumentData pushes the main
' rows into the document as AmountOut rows and recomputes the partner shares as AmountIn rows.
' SaveDocument then writes the document while it is briefly unlocked, and the form rebuilds the
' document and reloads both grids.
Option Compare Text
Imports System.Reflection
Imports PelvaVel.LocalSets
Imports PublicTools
Imports PelvaVel.MyMsg
Imports BaseAccount
Imports PelvaVel.myTools
Imports PelvaVel
Imports BelroroSetting

Public Class CreatorListDocOB
    ''' <summary>
    ''' Bound to MainGrid. A row whose Handled is True is already paired with a document row, so the
    ''' save path updates that row instead of adding a new one.
    ''' </summary>
    Dim MainTable As DataTable
    ''' <summary>
    ''' Bound to PartnerGrid. SetPartnerAmount rebuilds this table on every save, so partner amounts
    ''' typed by hand do not survive a save.
    ''' </summary>
    Dim PartnerTable As DataTable
    Public PartnerList As DataTable
    Dim Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable
    Dim OpeningMoeinCode As Int32 = AppVar.PayableAccountMoeinCode
    ''' <summary>
    ''' Set once in SetData and written onto every main and partner document row the form creates or
    ''' fills, whatever the grid's Comment column holds.
    ''' </summary>
    Dim Comment As String = ""
    ''' <summary>
    ''' Holds 0 when SetData received -1. btnSave_Click uses it to rebuild the document for the same
    ''' project after a save.
    ''' </summary>
    Dim OpeningProjectId As Int32 = 0
    Public Sub New()
        InitializeComponent()
        ' The tables are built before binding, so each grid gets its full column set at the start.
        MakeMainTable()
        MakePartnerTable()
        MainGrid.DataSource = MainTable
        PartnerGrid.DataSource = PartnerTable
    End Sub
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim c = New DataColumn("Comment", GetType(String))
        c.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(c)
        PartnerTable.Columns.Add(New DataColumn("AccountSysCode", GetType(Int32)))
        PartnerTable.Columns.Add(New DataColumn("Ammount", GetType(Decimal)))
        PartnerTable.Columns.Add(New DataColumn("MoeinAccountID", GetType(Int32)))
        ' Rows the user types or imports start with Handled False, which is what makes
        ' SaveDocumentData add them to the document as new rows.
        c = New DataColumn("Handled", GetType(Boolean))
        c.DefaultValue = False
        PartnerTable.Columns.Add(c)
    End Sub
    Private Sub MakeMainTable()
        MainTable = New DataTable
        Dim c = New DataColumn("Comment", GetType(String))
        c.DefaultValue = DBNull.Value
        MainTable.Columns.Add(c)
        MainTable.Columns.Add(New DataColumn("Ammount", GetType(Decimal)))
        MainTable.Columns.Add(New DataColumn("AccountSysCode", GetType(Int32)))
        c = New DataColumn("Handled", GetType(Boolean))
        c.DefaultValue = False
        MainTable.Columns.Add(c)
    End Sub
    Private Sub SetACCDataSources()
        AccountCMB.DataSource = MainList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"
        ' Uses the "Title" column when the setting is missing. Of the three combo loaders, only
        ' this one also calls SetDefaultSettings.
        Dim focusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim c = New Customizer.GridLookUpEditRepositoryCustomizer(AccountCMB, focusField)
        c.LoadLayout("DocFormAccountCMBLookupGrid")
        c.SetDefaultSettings()
    End Sub
    Private Sub LoadPartnerCMB()
        ' Loads the partners itself only when SetData was given Nothing.
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners()
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim focusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim c = New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, focusField)
        c.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        ' Keys on "AccountId", whereas the other two combos use "AccountSysCode".
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim focusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim c = New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, focusField)
        c.LoadLayout("DocFormAccountCMBLookupGrid")

    End Sub
    ''' <summary>
    ''' Always returns 1. The lists must be stored before the three loaders run, because the loaders
    ''' bind to these fields. When the document has no positive DocCode, the grids are only cleared
    ''' and stay empty.
    ''' </summary>
    Public Function SetData(ByVal projectId As Int32, ByVal projectName As String, ByVal partnerList As DataTable, ByVal moeinPartnerList As DataTable, ByVal mainList As DataTable)
        Me.MainList = mainList
        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList
        If projectId = -1 Then projectId = 0
        OpeningProjectId = projectId

        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObCreatorComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
            Document.Lock = True
            ' Clears rows left from an earlier call, so a second SetData does not mix the two
            ' projects' rows.
            DeleteRowsOfTables()


        If Document.DocCode > 0 Then
            ' Show data in UI
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Always deletes the row at handle 0, because each deletion moves the remaining rows up. The
    ''' loop runs RowCount + 1 times. For example, three rows give four passes.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim c As Int32 = PartnerView.RowCount
        For i As Int32 = 0 To c
            PartnerView.DeleteRow(0)
        Next
        Dim c2 As Int32 = MainView.RowCount
        For i As Int32 = 0 To c2
            MainView.DeleteRow(0)
        Next
    End Sub
    Private Sub PrepareTable()
        Dim checks As Collection = New Collection
        Dim partners As Collection = New Collection

        ' Payable-moein rows fill the main grid, and FirstFundMoeinCode106 rows fill the partner
        ' grid. Each grid row is attached to its document row before filling, because the fill
        ' methods write through DocRowCTRL.
        Document.GetSpecialDocRowWithMoeinCode(AppVar.PayableAccountMoeinCode, checks)
        Dim rowCR As DocRowCls
        For Each rowCR In checks
            Dim newCheckDR As DataRow = MainTable.NewRow()
            rowCR.DocRowCTRL = newCheckDR
            FillRowFromCheckRow(rowCR)
            MainTable.Rows.Add(newCheckDR)
        Next

        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, partners)

        For Each rowCR In partners
            Dim newCheckDR As DataRow = PartnerTable.NewRow()
            rowCR.DocRowCTRL = newCheckDR
            FillRowFromPartnerRow(rowCR)
            PartnerTable.Rows.Add(newCheckDR)
        Next
    End Sub
    ''' <summary>
    ''' Either returns True or rethrows. The date is checked only when MiladiDate is False. A
    ''' failing row is focused in the main grid before the exception leaves the method.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If MYDate.MiladiDate = False Then MYDate.IsitShamsiDate(NullFilter(DR("CheckDate"), ""), True)
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Compares by reference. If no row matches, the focus stays where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Int32 = 0 To MainView.RowCount - 1
            If ReferenceEquals(MainView.GetDataRow(i), DR) Then
                MainView.FocusedRowHandle = i
            End If
        Next
    End Sub
    Private Sub FillRowFromCheckRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("Ammount") = CR.Amount
        DR("Comment") = CR.Comment
        DR("AccountSysCode") = CR.AccountCode
        ' Marks the grid row as paired, so SaveDocumentData will not add a second document row for
        ' it.
        CType(CR.DocRowCTRL, DataRow)("Handled") = True

    End Sub
    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        ' Partner rows also carry their own moein account, which is written back into the document
        ' row on save.
        DR("MoeinAccountID") = CR.MoeinAccountCode
        DR("Ammount") = CR.Amount
        DR("AccountSysCode") = CR.AccountCode
        DR("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' SaveDocumentData must run before SaveDocument so the document holds the grid's current
    ''' values. After a successful save, the document is rebuilt from the project and reloaded. That
    ''' way the grids and their Handled flags reflect freshly converted document rows, not the ones
    ''' just saved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
            Dim projectCode As Object = OpeningProjectId
            Dim res = Loading.Show(Me)
            Try
                SaveDocumentData()
                ' Exit Sub leaves from inside the Try block, but Finally still closes the loading
                ' window.
                If SaveDocument() = False Then Exit Sub
                Document = New DocumentCls(projectCode, OpeningMoeinCode, "")
                Document.Comment = Comment
                Document.DocDate = AppVar.StartYearDate
                Document.Lock = True
                DeleteRowsOfTables()
                If Document.DocCode > 0 Then
                    Document.Convert()
                    PrepareTable()
                End If
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))

            Finally
                Loading.Close(res)

            End Try
    End Sub

    ''' <summary>
    ''' Treats an empty document as valid only when the user answers Yes.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns True only after a successful save. Both Catch branches fall through to the end of
    ''' the function, so it returns False. The inner Finally puts the lock back even when SaveMerge
    ''' throws.
    ''' </summary>
    Private Function SaveDocument() As Boolean

        Try
            Document.SetLock(False)
            Try
                Document.SaveMerge(True)
            Finally
                Document.SetLock(True)
            End Try
            MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
            Return True
        Catch EXPError As DocRowCls.EXPErrorInDocRowException
            Dim RowInError As DocRowCls = EXPError.DocRow
            ' A row error is shown in the grid only for CheckIn rows that are still in the
            ' document. Every row error still gets the message box.
            If Document.ExistRow(RowInError) Then
                If RowInError.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    RowInError.DocRowCTRL.RowError = EXPError.Message
                    FocusDatarowInGrid(RowInError.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, RowInError.ToString & vbNewLine & EXPError.Message, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        End Try
    End Function

    Private Sub GridControl1_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGrid.KeyUp
        ' Ctrl+Delete removes only a focused row with a non-negative handle. CheckTableValues
        ' later sees the removed row's Deleted or Detached state and drops or marks its document
        ' row.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And MainView.FocusedRowHandle >= 0 Then
            MainView.DeleteRow(MainView.FocusedRowHandle)
        End If
    End Sub

    Private Sub SaveDocumentData()
        ' Deleted grid rows must be handled first. Their document rows get removed or marked, and
        ' AcceptChanges then takes them out of MainTable before the Handled loop and the total
        ' read their fields.
        CheckTableValues()

        Dim CheckCrs As New Collection
        ' These document rows already carry DocRowCTRL from PrepareTable, so each one is refreshed
        ' from its own grid row.
        Document.GetSpecialDocRowWithMoeinCode(AppVar.PayableAccountMoeinCode, CheckCrs)
        Dim listOfAccounts = AccountCls.List
        Dim listOfMoein = LeadAccountsCls.MoeinList
        For Each tempCR As DocRowCls In CheckCrs
            FillCheckFromItsCtrl(tempCR, listOfAccounts, listOfMoein)
        Next
        For Each ctrlDr As DataRow In MainTable.Rows
            If ctrlDr("Handled") <> True Then
                Dim newRow As New DocRowCls
                newRow.DocRowCTRL = ctrlDr
                FillCheckFromItsCtrl(newRow, listOfAccounts, listOfMoein)
                Document.AddRow(newRow)
            End If
        Next
        ' The lookup tables are only needed while main rows are being filled, so they are released
        ' before the partner step.
        listOfAccounts.Dispose()
        listOfMoein.Dispose()
        ' Partner rows are rebuilt from the new main total before being matched against the
        ' document's partner rows.
        SetPartnerAmount()
        Dim partnerDrs As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, partnerDrs)

        Dim finalAcountCode As Int32 = 0
        Dim partnerFound As Boolean = False
        ' move all changed data
        For Each tempDR As DataRow In PartnerTable.Rows
            finalAcountCode = CType(tempDR("AccountSysCode"), Int32)
            partnerFound = False
            ' Matches on AccountSysCode. If several document rows share one code, each of them
            ' receives the grid row's values.
            For Each tempCR As DocRowCls In partnerDrs
                If finalAcountCode = tempCR.AccountCode Then
                    partnerFound = True
                    tempCR.AmountIn = CType(tempDR("Ammount"), Decimal)
                    tempCR.Comment = tempDR("Comment")
                    tempCR.MoeinAccountCode = CType(tempDR("MoeinAccountID"), Int32)
                    tempCR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                End If
            Next
            ' A partner with no document row yet gets a new AmountIn row under the moein carried
            ' by the grid row.
            If partnerFound = False Then
                Dim newPartnerRow As New DocRowCls
                newPartnerRow.MoeinAccountCode = tempDR("MoeinAccountID")
                newPartnerRow.AccountCode = tempDR("AccountSysCode")
                newPartnerRow.AmountIn = CType(tempDR("Ammount"), Decimal)
                newPartnerRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                newPartnerRow.Comment = tempDR("Comment")
                Document.AddRow(newPartnerRow)
            End If

        Next
        'delete none exist partner
        DeleteOldPartner()
    End Sub
    ''' <summary>
    ''' Existing partner rows are only marked for deletion, not removed, so the save itself deals
    ''' with them. When the main total is not positive, PartnerTable is empty and every partner row
    ''' gets marked.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim partnerDrs As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, partnerDrs)
        Dim foundAtPResente As Boolean = False
        For Each tempCR As DocRowCls In partnerDrs

            foundAtPResente = False
            For Each DTR As DataRow In PartnerTable.Rows
                If tempCR.AccountCode = DTR("AccountSysCode") Then
                    foundAtPResente = True
                End If
            Next
            If foundAtPResente = False Then tempCR.MarkForDelete = True
        Next
    End Sub
    Private Sub FillCheckFromItsCtrl(ByVal CR As DocRowCls, ByVal AccountDT As DataTable, ByVal MoienDT As DataTable)

        Dim DR As DataRow = CR.DocRowCTRL
        ' The moein code comes from the chosen account, so each main row's account decides its own
        ' moein.
        Dim moeincode As Int32 = LeadAccountsCls.GetMoeinCodeByAccountSysCode(MoienDT, DR("AccountSysCode"))
        Dim account As Object = AccountCls.GetRowOfAccount(AccountDT, DR("AccountSysCode"))
        ' An empty amount becomes 0, and the row is always booked as AmountOut.
        CR.Amount = NullFilter(DR("Ammount"), 0)
        CR.Comment = Comment
        CR.Account = New AccountCls(CType(account, DataRow), moeincode, True, True)
        CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' Only CheckIn rows whose grid row was deleted or detached are affected. Rows with a nonzero
    ''' DetailCode are marked for deletion. Those with DetailCode 0 are removed outright, collected
    ''' first so DocRows is not changed while it is being iterated.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim oldRowColl As New Collection
        For Each DR As DocRowCls In Document.DocRows
            If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                If DR.DocRowCTRL IsNot Nothing AndAlso _
                (CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached) Then
                    If DR.DetailCode <> 0 Then
                        DR.MarkForDelete = True
                    Else
                        oldRowColl.Add(DR)
                    End If
                End If
            End If
        Next
        For Each oldRow As DocRowCls In oldRowColl
            Document.RemoveRow(oldRow)
        Next
        ' Accepting changes drops Deleted rows from MainTable.Rows. Reading a Deleted row's fields
        ' would throw in the later loops.
        MainTable.AcceptChanges()
    End Sub

    Private Function TotalAmountMainTable() As Decimal
        Dim amount As Decimal = 0
        If MainTable.Rows.Count > 0 Then
            For Each DR As DataRow In MainTable.Rows
                ' An empty amount counts as 0.
                amount += NullFilter(DR("Ammount"), 0)
            Next
        End If

        Return amount
    End Function

    Private Sub SetPartnerAmount()

        ' The partner grid is cleared first, so the table holds only shares of the current total.
        Dim c As Int32 = PartnerView.RowCount
        For i As Int32 = 0 To c
            PartnerView.DeleteRow(0)
        Next
        Dim totalAmount As Decimal = TotalAmountMainTable()
        Dim partAmount As Decimal = 0.0
        Dim remainForLastPartner As Decimal = totalAmount

        ' When the total is zero or negative, no partner rows are produced.
        If totalAmount > 0.0 Then
            ' With an empty PartnerList this count is 0, which takes the Else branch, whose loop
            ' then adds nothing.
            Dim lastPartner As Int32 = PartnerList.Rows.Count

            Dim counter As Int32 = 1
            ' A single partner gets the whole total. Otherwise each partner gets StockPer × total,
            ' and the last one gets whatever remains, so the shares add up to the total exactly.
            ' For example, with a total of 1000 and three StockPer values of 0.33, the shares are
            ' 330, 330 and 340.
            If lastPartner = counter Then
                Dim PartnerRowNewDR As DataRow = PartnerTable.NewRow()
                PartnerRowNewDR("Ammount") = totalAmount
                PartnerRowNewDR("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
                PartnerRowNewDR("Comment") = Comment
                PartnerRowNewDR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(PartnerRowNewDR)
            Else
                For Each DR As DataRow In PartnerList.Rows
                    Dim PartnerRowNewDR As DataRow = PartnerTable.NewRow()
                    partAmount = DR("StockPer") * totalAmount
                    PartnerRowNewDR("Ammount") = IIf(lastPartner = counter, remainForLastPartner, partAmount)
                    remainForLastPartner -= partAmount
                    PartnerRowNewDR("AccountSysCode") = DR("AccountSysCode")
                    PartnerRowNewDR("Comment") = Comment
                    PartnerRowNewDR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(PartnerRowNewDR)
                    counter += 1

                Next

            End If
        End If


    End Sub
    ''' <summary>
    ''' Rows the import adds to MainTable count as new at the next save, unless their Handled is
    ''' True.
    ''' </summary>
    Private Sub ImportFromExelBtn_Click(sender As Object, e As EventArgs) Handles ImportFromExelBtn.Click
        Dim Controller As New PersonRemainExel
        If ExelImportForm.CustomShow(Controller) Then
            Dim res = Loading.Show(Me)
            Try
                Controller.AddRowMainDataTable(MainTable)
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodInfo.GetCurrentMethod, ""))
            Finally
                Loading.Close(res)
            End Try
        End If
    End Sub
End Class
