' Edits the other-debts opening-balance document of one project: MainTable rows become outgoing
' document rows against chosen accounts, and PartnerTable rows become incoming rows that split the
' same total among partners. Document is created only in SetData, which also loads the lookup
' lists, binds the combos and, when the document already exists, loads its rows into the two
' tables. Each DocRowCls keeps its grid DataRow in DocRowCTRL, and the "Handled" column marks grid
' rows that already have a DocRowCls. Saving runs SaveDocumentData to sync deletions, main rows
' and partner rows into Document, then SaveDocument unlocks it, saves it and locks it again.
' Choosing an account in a main row sets CurrentMoeinAccount, whose event refills the Tafsil
' lookup.
Option Compare Text
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Belroro.net.Customizer
Imports PelvaVel

Public Class OtherDebtsListDocOB
    Dim MainTable As DataTable
    Dim MoeinList As DataTable
    Dim PartnerTable As DataTable
    Public PartnerList As DataTable
    ''' <summary>
    ''' Created in SetData, so the save path depends on SetData having run first.
    ''' </summary>
    Dim Document As DocumentCls

    ''' <summary>
    ''' Fixed second argument of the DocumentCls constructor in SetData; every document this form
    ''' opens uses it.
    ''' </summary>
    Dim OpeningMoeinCode As Integer = -200
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable
    ''' <summary>
    ''' Built in SetData from a resource text plus the project name. On save it replaces the typed
    ''' comment of every main row and is written to each generated partner row.
    ''' </summary>
    Dim Comment As String = ""
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        MakePartnerTable()
        ' The grids are bound once here and the tables are only cleared and refilled later, so
        ' these bindings stay valid.
        MainGrid.DataSource = MainTable
        PartnerGrid.DataSource = PartnerTable
    End Sub
    ''' <summary>
    ''' One row per partner share. AccountSysCode is the key that SaveDocumentData and
    ''' DeleteOldPartner use to match these rows to the document's partner rows.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim Col As New DataColumn("Comment", GetType(String))
        Col.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(Col)
        Col = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(Col)
        Col = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(Col)
        Col = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(Col)
        Col = New DataColumn("Handled", GetType(Boolean))
        Col.DefaultValue = False
        PartnerTable.Columns.Add(Col)
    End Sub
    ''' <summary>
    ''' Two-column list for the Tafsil lookup, used when the selected account has no Tafsil accounts
    ''' and only its own account can be offered.
    ''' </summary>
    Private Function MakeComboAccountTable() As DataTable
        Dim TMPTable As New DataTable
        Dim Col As New DataColumn("Title", GetType(String))
        Col.DefaultValue = DBNull.Value
        TMPTable.Columns.Add(Col)
        Col = New DataColumn("AccountSysCode", GetType(Integer))
        TMPTable.Columns.Add(Col)
        Return TMPTable
    End Function
    ''' <summary>
    ''' Tafsil holds the chosen account code and AccountId the Moein account. Handled stays False
    ''' until a DocRowCls is linked to the row.
    ''' </summary>
    Private Sub MakeMainTable()

        MainTable = New DataTable
        Dim Col As New DataColumn("Comment", GetType(String))
        Col.DefaultValue = DBNull.Value
        MainTable.Columns.Add(Col)
        Col = New DataColumn("Ammount", GetType(Decimal))
        MainTable.Columns.Add(Col)
        Col = New DataColumn("AccountSysCode", GetType(Integer))
        MainTable.Columns.Add(Col)
        Col = New DataColumn("AccountId", GetType(Integer))
        MainTable.Columns.Add(Col)
        Col = New DataColumn("Tafsil", GetType(Integer))
        MainTable.Columns.Add(Col)
        Col = New DataColumn("TafsilName", GetType(String))
        MainTable.Columns.Add(Col)
        Col = New DataColumn("Handled", GetType(Boolean))
        Col.DefaultValue = False
        MainTable.Columns.Add(Col)
    End Sub
    ''' <summary>
    ''' Both combos read the same setting key with "Title" as default. Only the account combo also
    ''' gets SetDefaultSettings.
    ''' </summary>
    Private Sub SetACCDataSources()

        AccountCMB.DataSource = MainList
        AccountCMB.DisplayMember = "Title"
        AccountCMB.ValueMember = "AccountSysCode"

        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim CMBCustomizer = New GridLookUpEditRepositoryCustomizer(AccountCMB, FocusField)
        CMBCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
        CMBCustomizer.SetDefaultSettings()

        'setup Moeinaccount CMB
        MoeinAccountCmb.DataSource = MoeinList
        MoeinAccountCmb.DisplayMember = "Title"
        MoeinAccountCmb.ValueMember = "AccountId"

        Dim MoeinFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim MoeinCMBCustomizer = New GridLookUpEditRepositoryCustomizer(MoeinAccountCmb, MoeinFocusField)
        MoeinCMBCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")


    End Sub
    Private Sub LoadPartnerCMB()
        ' Partners are fetched here only when SetData was given Nothing for the list.
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim CMBCustomizer = New GridLookUpEditRepositoryCustomizer(PartnerCMB, FocusField)
        CMBCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", MySetting.SettingType.General, Nothing)
        Dim CMBCustomizer = New GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, FocusField)
        CMBCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' The lists are assigned before the binding methods because those methods read the fields. The
    ''' function has no declared return type and returns 1 on every path.
    ''' </summary>
    Public Function SetData(projectId As Integer, projectName As String, partnerList As DataTable, moeinPartnerList As DataTable)
        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList
        MoeinList = LeadAccountsCls.MoeinAccountsListByLevel0NotLock(2)
        MainList = AccountCls.AllAccountList()
        ' A project id of -1 is turned into 0 before the document is created.
        If projectId = -1 Then projectId = 0
        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        GridSetting()

        TafsilCMB.Initialize("Tafsil", MainView)

        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.Resources.ObOtherDebtsComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        ' The document stays locked while the form is open; SaveDocument unlocks it only around
        ' Save.
        Document.Lock = True

        ' Clears both grids before loading, so calling SetData again does not add to old rows.
        DeleteRowsOfTables()
        ' A DocCode above zero is taken to mean the document already has stored rows to load.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Each pass deletes the view's first row, so the remaining rows move up. The upper bound is
    ''' read once, before the loop starts.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim i As Integer
        For i = 0 To PartnerView.RowCount
            PartnerView.DeleteRow(0)
        Next
        For i = 0 To MainView.RowCount
            MainView.DeleteRow(0)
        Next
    End Sub
    ''' <summary>
    ''' Splits the document rows by AppVar.FirstFundMoeinCode106: rows with another Moein code go to
    ''' MainTable, rows with that code to PartnerTable. Each DocRowCls is linked to its new DataRow
    ''' before filling, because the fill methods write through DocRowCTRL.
    ''' </summary>
    Private Sub PrepareTable()
        Dim RowNotSameMoeinCode As New Collection
        Dim RowSameMoeinCode As New Collection
        Document.GetDocRowNotSameMoeinCode(AppVar.FirstFundMoeinCode106, RowNotSameMoeinCode)

        For Each chkCR As DocRowCls In RowNotSameMoeinCode

            Dim DR As DataRow = MainTable.NewRow
            chkCR.DocRowCTRL = DR
            FillRowFromCheckRow(chkCR)
            MainTable.Rows.Add(DR)
        Next

        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, RowSameMoeinCode)

        For Each chkCR As DocRowCls In RowSameMoeinCode

            Dim DR As DataRow = PartnerTable.NewRow
            chkCR.DocRowCTRL = DR
            FillRowFromPartnerRow(chkCR)
            PartnerTable.Rows.Add(DR)
        Next
    End Sub

    ''' <summary>
    ''' The date is checked as Shamsi only when the application is not in Miladi mode. On failure
    ''' the row is focused and the exception is rethrown to the caller.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If MYDate.MiladiDate = False Then
                MYDate.IsitShamsiDate(NullFilter(DR("CheckDate"), ""), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Matches by reference over the view's rows; when no row matches, the focus does not change.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Integer = 0 To MainView.RowCount - 1
            If ReferenceEquals(MainView.GetDataRow(i), DR) Then
                MainView.FocusedRowHandle = i
            End If
        Next
    End Sub
    ''' <summary>
    ''' The document row's AccountCode goes to Tafsil and its MoeinAccountCode goes to AccountId.
    ''' Handled is set so that SaveDocumentData does not add a second DocRowCls for this row.
    ''' </summary>
    Private Sub FillRowFromCheckRow(CR As DocRowCls)
        With DirectCast(CR.DocRowCTRL, DataRow)
            .Item("Ammount") = CR.Amount
            .Item("Comment") = CR.Comment
            .Item("Tafsil") = CR.AccountCode
            .Item("TafsilName") = CR.Account.Title
            .Item("AccountId") = CR.MoeinAccountCode
        End With
        DirectCast(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub
    ''' <summary>
    ''' Keeps the document's own Moein code, not the fixed code that SetPartnerAmount assigns.
    ''' </summary>
    Private Sub FillRowFromPartnerRow(CR As DocRowCls)
        With DirectCast(CR.DocRowCTRL, DataRow)
            .Item("MoeinAccountID") = CR.MoeinAccountCode
            .Item("Ammount") = CR.Amount
            .Item("AccountSysCode") = CR.AccountCode
            .Item("Comment") = CR.Comment
        End With
        DirectCast(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim splash = Loading.Show(Me)
        Try
            SaveDocumentData()
            ' An Exit Sub inside Try still runs Finally, so the splash closes. SetPartnerAmount is
            ' then skipped after a reported save failure but does run after an exception caught
            ' here.
            If Not SaveDocument() Then Exit Sub
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(splash)
        End Try
        SetPartnerAmount()
    End Sub
    ''' <summary>
    ''' An empty document is allowed only if the user answers Yes.
    ''' </summary>
    Private Function IsValidate() As Boolean

        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then Return False
        End If

        Return True
    End Function
    Private Function SaveDocument() As Boolean
        Try
            Document.SetLock(False)
            ' The inner Finally locks the document again even when Save throws; the outer handlers
            ' then report the error.
            Try
                Document.Save(True)
            Finally
                Document.SetLock(True)
            End Try
            MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            MyErrorMsgBox(My.Resources.NotSaved, ex.Message, "")
            ' Exit Function returns the default False, which makes btnSave_Click stop.
            Exit Function
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
            Exit Function
        End Try
    End Function

    Private Sub GridControl1_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGrid.KeyUp
        ' A deleted row ends up Deleted or Detached, and CheckTableValues turns that state into a
        ' document change on the next save.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And MainView.FocusedRowHandle >= 0 Then
            MainView.DeleteRow(MainView.FocusedRowHandle)
        End If
    End Sub


    ''' <summary>
    ''' The order matters. Deleted grid rows are dropped first, then existing main rows are
    ''' refreshed and new ones are added. Partner amounts are then recomputed from the main total
    ''' before partner rows are matched, and finally partners no longer listed are marked for
    ''' delete.
    ''' </summary>
    Private Sub SaveDocumentData()

        CheckTableValues()
        Dim CheckRowsMustBeSavedBeforePartnerAccount As New Collection

        Document.GetDocRowNotSameMoeinCode(AppVar.FirstFundMoeinCode106, CheckRowsMustBeSavedBeforePartnerAccount)
        For Each chkCR As DocRowCls In CheckRowsMustBeSavedBeforePartnerAccount
            FillCheckFromItsCtrl(chkCR)
        Next

        Dim DR As DataRow
        For Each DR In MainTable.Rows
            ' False only for rows typed into the grid. FillCheckFromItsCtrl sets it to True, so a
            ' later save does not add the same row again.
            If DR("Handled") <> True Then
                Dim chkCR As New DocRowCls
                chkCR.DocRowCTRL = DR
                FillCheckFromItsCtrl(chkCR)
                Document.AddRow(chkCR)
            End If
        Next
        ' Rebuilds PartnerTable from the MainTable total, so any edits made in the partner grid
        ' are replaced before the rows are copied below.
        SetPartnerAmount()
        Dim PartnerCR As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, PartnerCR)
        Dim sysCode As Integer = 0
        Dim handled As Boolean = False
        For Each DR In PartnerTable.Rows
            sysCode = CInt(DR("AccountSysCode"))
            handled = False

            ' The loop does not stop at the first match, so every document partner row with this
            ' AccountSysCode gets the new values.
            For Each chkCR As DocRowCls In PartnerCR
                If sysCode = chkCR.AccountCode Then
                    handled = True
                    chkCR.AmountIn = DR("Ammount")
                    chkCR.Comment = DR("Comment")
                    chkCR.MoeinAccountCode = DR("MoeinAccountID")
                    chkCR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                End If
            Next
            ' A partner with no document row yet gets a new incoming row.
            If Not handled Then
                Dim chkCR As New DocRowCls
                chkCR.MoeinAccountCode = DR("MoeinAccountID")
                chkCR.AccountCode = DR("AccountSysCode")
                chkCR.AmountIn = DR("Ammount")
                chkCR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                chkCR.Comment = DR("Comment")
                Document.AddRow(chkCR)
            End If
        Next

        DeleteOldPartner()

    End Sub

    ''' <summary>
    ''' Rows are only marked, not removed, so Save can delete stored rows. For example, a partner
    ''' whose AccountSysCode is no longer in PartnerTable gets MarkForDelete.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim PartnerCR As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, PartnerCR)
        Dim handled As Boolean = False
        For Each chkCR As DocRowCls In PartnerCR
            handled = False
            For Each DR As DataRow In PartnerTable.Rows
                If chkCR.AccountCode = DR("AccountSysCode") Then
                    handled = True

                End If
            Next
            If Not handled Then
                chkCR.MarkForDelete = True
            End If
        Next

    End Sub
    ''' <summary>
    ''' Null amounts and codes become 0. The row's own comment is replaced by the form-level
    ''' Comment, and the row is always set as outgoing.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(CR As DocRowCls)
        With CType(CR.DocRowCTRL, DataRow)
            CR.AmountOut = NullFilter(.Item("Ammount"), 0)
            CR.Comment = Comment
            CR.AccountCode = NullFilter(.Item("Tafsil"), 0)
            CR.MoeinAccountCode = NullFilter(.Item("AccountId"), 0)
        End With
        CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
        DirectCast(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub
    ''' <summary>
    ''' Looks only at CheckType rows that have a linked DataRow. If that grid row was deleted, a
    ''' stored row (DetailCode not 0) is marked for delete and an unsaved one is removed. Removals
    ''' are collected first because DocRows is being enumerated.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim RowsToRemoveFromDoc As New Collection
        For Each CR As DocRowCls In Document.DocRows
            If CR.Type = DocRowCls.RowType.CheckType Then
                If CR.DocRowCTRL IsNot Nothing Then
                    If DirectCast(CR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or
                        DirectCast(CR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If CR.DetailCode <> 0 Then
                            CR.MarkForDelete = True
                        Else
                            RowsToRemoveFromDoc.Add(CR)
                        End If
                    End If
                End If
            End If
        Next
        For Each CR As DocRowCls In RowsToRemoveFromDoc
            Document.RemoveRow(CR)
        Next
        ' Makes the deleted rows leave MainTable, so their amounts no longer count in
        ' TotalAmountMainTable.
        MainTable.AcceptChanges()
    End Sub

    Private Function TotalAmountMainTable() As Decimal
        Dim Sum As Decimal = 0
        If MainTable.Rows.Count > 0 Then
            For Each DR As DataRow In MainTable.Rows
                ' Null amounts count as 0.
                Sum += NullFilter(DR("Ammount"), 0)
            Next
        End If
        Return Sum
    End Function

    ''' <summary>
    ''' A single partner takes the whole total. Otherwise each partner gets StockPer times the total
    ''' and the last gets what is left. For example, with a total of 1000 and three partners at
    ''' 0.333 each, the shares are 333, 333, and 1000-666 = 334.
    ''' </summary>
    Private Sub SetPartnerAmount()
        For i As Integer = 0 To PartnerView.RowCount
            PartnerView.DeleteRow(0)
        Next

        Dim Amount As Decimal = TotalAmountMainTable()
        Dim TMpAmount As Decimal = 0
        Dim subtractAmount As Decimal = Amount
        ' The check comes after the clearing, so a zero or negative total leaves PartnerTable
        ' empty.
        If Amount <= 0 Then Exit Sub
        Dim rwC As Integer = PartnerList.Rows.Count
        Dim IDX As Integer = 1
        If rwC = IDX Then
            Dim DR As DataRow = PartnerTable.NewRow
            DR("Ammount") = Amount
            DR("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
            DR("Comment") = Comment
            DR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(DR)
        Else
            For Each RW As DataRow In PartnerList.Rows
                Dim DR As DataRow = PartnerTable.NewRow
                TMpAmount = RW("StockPer") * Amount
                ' Giving the last partner the remainder keeps the sum of the shares equal to the
                ' total even when the StockPer values do not add up exactly.
                DR("Ammount") = IIf(rwC = IDX, subtractAmount, TMpAmount)
                subtractAmount -= TMpAmount

                DR("AccountSysCode") = RW("AccountSysCode")
                DR("Comment") = Comment
                DR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(DR)
                IDX += 1
            Next
        End If
    End Sub
    Private _CurrentMoeinAccount As LeadAccountsCls

    ''' <summary>
    ''' Setting Nothing only clears the field. A non-null value raises MoeinChangedNotNull, which
    ''' GridSetting routes to SetAccountCMB.
    ''' </summary>
    Public Property CurrentMoeinAccount() As LeadAccountsCls
        Set(ByVal MoeinAccount As LeadAccountsCls)
            _CurrentMoeinAccount = MoeinAccount
            If Not MoeinAccount Is Nothing Then
                RaiseEvent MoeinChangedNotNull()
            End If
        End Set
        Get
            Return _CurrentMoeinAccount
        End Get
    End Property

    ''' <summary>
    ''' Values of 0 or less are ignored and the previous account is kept. Each positive value builds
    ''' a new LeadAccountsCls. The getter returns 0 when no account is set.
    ''' </summary>
    Public Property CurrentMoeinCode() As Integer
        Set(ByVal Value As Integer)
            If Value > 0 Then
                CurrentMoeinAccount = New LeadAccountsCls(Value)
            End If
        End Set
        Get
            If _CurrentMoeinAccount Is Nothing Then
                Return 0
            Else
                Return _CurrentMoeinAccount.AccountID
            End If
        End Get
    End Property

    ''' <summary>
    ''' Keeps CurrentMoeinAccount in step with the focused row. If reading the row throws, the focus
    ''' goes back to the previous row.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles MainView.FocusedRowChanged
        Dim RW As DataRowView = Nothing
        Try
            RW = DirectCast(MainView.GetRow(e.FocusedRowHandle), DataRowView)

            If RW Is Nothing Then
                Exit Sub
            End If
            CurrentMoeinCode = RowMoeinCode(RW)
        Catch ex As Exception
            MainView.FocusedRowHandle = e.PrevFocusedRowHandle
        End Try
    End Sub

    ''' <summary>
    ''' Any exception, such as a missing column, counts as not available.
    ''' </summary>
    Private Function IsColAvailable(ColName As String, Optional MustVisible As Boolean = False) As Boolean
        Try
            If MustVisible Then
                Return MainView.Columns(ColName).Visible
            Else
                Return MainView.Columns(ColName) IsNot Nothing
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' RW takes precedence over DR. The result is 0 when the AccountId column is absent or the cell
    ''' is null.
    ''' </summary>
    Private Function RowMoeinCode(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Integer
        If RW IsNot Nothing Then
            DR = RW.Row
        End If

        Dim RowMoeinAcc As Integer
        If IsColAvailable("AccountId") Then
            RowMoeinAcc = NullFilter(DR("AccountId"), 0)
        End If

        Return RowMoeinAcc
    End Function

    Private Sub MainView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles MainView.CellValueChanged

        If e.RowHandle < 0 Then Exit Sub
        Dim RW As DataRowView = Nothing
        Try
            RW = DirectCast(MainView.GetRow(e.RowHandle), DataRowView)
            If RW Is Nothing Then Exit Sub
            Dim ColName As String = LCase(e.Column.FieldName)

            ' Only an AccountId change matters. Setting the code fires the lookup refill, and
            ' FillRow then puts the lookup's default Tafsil into the row.
            If ColName = "accountid" Then
                Try
                    CurrentMoeinCode = e.Value
                    If CurrentMoeinCode > 0 Then
                        FillRow()
                    End If
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the Tafsil lookup from CurrentMoeinAccount, not from the value just picked in this
    ''' combo.
    ''' </summary>
    Public Sub AccountCMB_EditValueChanged() Handles AccountCMB.EditValueChanged
        SetAccountCMB()
    End Sub

    Private Event MoeinChangedNotNull()

    ''' <summary>
    ''' With Tafsil accounts, the list comes from AccountsList, filtered by AccountSysCode0 when
    ''' that is positive. Without them, only the account's own AccountSysCode is offered, or nothing
    ''' at all. Exceptions are swallowed, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub SetAccountCMB()
        MouseCursor.MouseWait(Nothing)
        Dim FinalTable As New DataTable
        Try
            If CurrentMoeinAccount.HasTafsilAccount Then
                AccountCMB.Enabled = True
                If CurrentMoeinAccount.AccountSysCode0 > 0 Then


                    FinalTable = AccountCls.AccountsList(NullFilter(CurrentMoeinAccount.AccountSysCode0, 0), 0)

                Else
                    FinalTable = AccountCls.AccountsList(0, 0)

                End If

                If CurrentMoeinAccount.AccountSysCode > 0 Then

                End If
            Else
                If CurrentMoeinAccount.AccountSysCode > 0 Then
                    FinalTable = MakeComboAccountTable()
                    Dim NewRow As DataRow = FinalTable.NewRow
                    Dim Acc As New AccountCls(CurrentMoeinAccount.AccountSysCode, 0, False)

                    NewRow("Title") = Acc.Title
                    NewRow("AccountSysCode") = Acc.AccountCode
                    FinalTable.Rows.Add(NewRow)
                End If
            End If
            TafsilCMB.Fill(FinalTable, "Title", "AccountSysCode")
            ' TafsilName can take focus only when there is a real choice, that is, more than one
            ' row.
            MainView.Columns("TafsilName").OptionsColumn.AllowFocus = FinalTable.Rows.Count > 1

        Catch ex As Exception
        Finally
            MouseCursor.MouseUnWait(Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' AcceptChanges leaves a new row with Handled still False, so SaveDocumentData will still add
    ''' it to the document.
    ''' </summary>
    Public Sub FillRow()
        Dim DR As DataRow = MainView.GetDataRow(MainView.FocusedRowHandle)
        DR.BeginEdit()
        DR("Tafsil") = TafsilCMB.DefaultValue.GridValue
        DR("TafsilName") = TafsilCMB.DefaultValue.EditValue
        DR.EndEdit()
        DR.AcceptChanges()

    End Sub

    Private Sub GridSetting()
        ' Each handler is removed before it is added, so calling SetData more than once does not
        ' attach SetAccountCMB or MaingridEnterPressed twice.
        RemoveHandler MoeinChangedNotNull, AddressOf SetAccountCMB
        For Each col As GridColumn In MainView.Columns
            Select Case LCase(col.FieldName)
                Case "tafsilname"
                    col.ColumnEdit = TafsilCMB
                    If col.Visible Then AddHandler MoeinChangedNotNull, AddressOf SetAccountCMB
            End Select

        Next
        RemoveHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed
        AddHandler MainGrid.KeyUp, AddressOf MaingridEnterPressed

    End Sub

    Private Sub MaingridEnterPressed(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            FocuseNextCol()
        End If
    End Sub

    ''' <summary>
    ''' Moves right over the visible columns, skipping those that cannot take focus or are
    ''' read-only. Past the end it wraps to column 0 of the next row, and it stops on the last row.
    ''' GetVisibleColumn returns Nothing for indexes beyond the visible columns, and those are
    ''' skipped until the bound on Columns.Count is passed.
    ''' </summary>
    Private Sub FocuseNextCol()
        Dim Colmn As GridColumn
        Dim colId = MainView.FocusedColumn.VisibleIndex
        Do While (1 = 1)
            colId += 1
            If colId > MainView.Columns.Count Then
                If MainView.FocusedRowHandle < MainView.RowCount - 1 Then
                    colId = 0
                    MainView.FocusedRowHandle += 1
                Else
                    Exit Do
                End If
            End If
            Colmn = MainView.GetVisibleColumn(colId)
            If Colmn IsNot Nothing Then
                If Colmn.OptionsColumn.AllowFocus And Not Colmn.OptionsColumn.ReadOnly Then
                    MainView.FocusedColumn = Colmn
                    Exit Do
                End If
            End If


        Loop
    End Sub

End Class
