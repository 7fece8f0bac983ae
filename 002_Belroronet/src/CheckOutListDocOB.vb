' Edits a document of outgoing checks in CheckGrid and derives Person rows in PartnerGrid that
' split the check total among partners. SetData must run first: it stores the lookup tables, binds
' the editors, creates a locked DocumentCls dated AppVar.StartYearDate and, when that document
' already has a code, loads its rows into the two tables. Each grid DataRow is tied to its
' document row through DocRowCTRL, and the Handled column tells which check rows already have a
' document row. Saving goes through SaveDocumentData, which validates and copies grid values into
' document rows, and then SaveDocument, which unlocks, saves and relocks the document.
Option Compare Text
Imports DevExpress.XtraEditors.Controls
Imports System.Text.RegularExpressions
Imports DevExpress
Imports PelvaVel

Public Class CheckOutListDocOB

    ''' <summary>
    ''' One row per check, bound to CheckGrid; rows that came from or went into the document have
    ''' Handled = True and are linked from a CheckOUTDocRow.DocRowCTRL.
    ''' </summary>
    Private CheckTable As DataTable
    ''' <summary>
    ''' Rebuilt from scratch by SetPartnerAmount, so manual edits in PartnerGrid are replaced before
    ''' each save.
    ''' </summary>
    Private PartnerTable As DataTable
    ''' <summary>
    ''' Share source for SetPartnerAmount; with more than one row each row needs a StockPer value,
    ''' and when Nothing it is loaded by LoadPartnerCMB.
    ''' </summary>
    Public PartnerList As DataTable
    Private Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public PersonList As DataTable
    Public BankList As DataTable
    ''' <summary>
    ''' Read once when the form is constructed and passed to the DocumentCls constructor in SetData.
    ''' </summary>
    Private OpeningMoeinCode As Integer = AppVar.CheckOutMoeinCode
    ''' <summary>
    ''' Built in SetData from a resource text plus the project name, and copied into every generated
    ''' partner row.
    ''' </summary>
    Private Comment As String = ""
    ''' <summary>
    ''' Both tables must exist before the grids are bound to them.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        MakeMainTable()
        MakePartnerTable()
        CheckGrid.DataSource = CheckTable
        PartnerGrid.DataSource = PartnerTable
    End Sub

    ''' <summary>
    ''' Partner rows are matched to document rows by AccountSysCode when saving; Handled defaults to
    ''' False like the check table.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim NewColumn As DataColumn
        NewColumn = New DataColumn("Comment", GetType(String))
        NewColumn.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(NewColumn)

        NewColumn = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(NewColumn)

        NewColumn = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(NewColumn)
        NewColumn = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(NewColumn)
        'اضافه
        NewColumn = New DataColumn("Handled", GetType(Boolean))
        NewColumn.DefaultValue = False
        PartnerTable.Columns.Add(NewColumn)
    End Sub
    ''' <summary>
    ''' CheckDate is a Date column when MiladiDate is set and a String column otherwise, whose text
    ''' is checked by IsDataRowValid before saving.
    ''' </summary>
    Private Sub MakeMainTable()
        CheckTable = New DataTable
        Dim NewColumn As DataColumn
        NewColumn = New DataColumn("Comment", GetType(String))
        NewColumn.DefaultValue = DBNull.Value
        CheckTable.Columns.Add(NewColumn)
        If LocalSets.MYDate.MiladiDate Then
            NewColumn = New DataColumn("CheckDate", GetType(Date))
            CheckTable.Columns.Add(NewColumn)
        Else
            NewColumn = New DataColumn("CheckDate", GetType(String))
            CheckTable.Columns.Add(NewColumn)
        End If
        NewColumn = New DataColumn("BankName", GetType(String))
        CheckTable.Columns.Add(NewColumn)
        NewColumn = New DataColumn("CheckSerial", GetType(String))
        CheckTable.Columns.Add(NewColumn)
        NewColumn = New DataColumn("Ammount", GetType(Decimal))
        CheckTable.Columns.Add(NewColumn)
        NewColumn = New DataColumn("Owner", GetType(Integer))
        CheckTable.Columns.Add(NewColumn)
        'اضافه
        NewColumn = New DataColumn("Handled", GetType(Boolean))
        NewColumn.DefaultValue = False
        CheckTable.Columns.Add(NewColumn)
    End Sub

    ''' <summary>
    ''' The combo returns AccountSysCode values; the search field comes from a setting, with "Title"
    ''' as its fallback.
    ''' </summary>
    Private Sub SetACCDataSources()
        BelongToCMB.DataSource = PersonList
        BelongToCMB.DisplayMember = "Title"
        BelongToCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))
        Dim GridCust = New Customizer.GridLookUpEditRepositoryCustomizer(BelongToCMB, FocusField)
        GridCust.LoadLayout("DocFormAccountCMBLookupGrid")
        GridCust.SetDefaultSettings()
    End Sub

    ''' <summary>
    ''' Only the non-Miladi case changes the date editor: it gets the RegEx mask that
    ''' DateBoxCustomize builds, and is attached to DateCol.
    ''' </summary>
    Private Sub SetFormatDate()
        PublicTools.CustomizeGridApearence(Me.CheckGrid)
        If LocalSets.MYDate.MiladiDate Then
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If
    End Sub

    Private Sub FillBankName()
        BankCMB.DataSource = BankList
        BankCMB.DisplayMember = "Title"
        BankCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))
        Dim GridCust = New Customizer.GridLookUpEditRepositoryCustomizer(BankCMB, FocusField)
        GridCust.LoadLayout("DocFormAccountCMBLookupGrid")
        GridCust.SetDefaultSettings()
    End Sub

    ''' <summary>
    ''' Falls back to OpeningBalanceCls.GetPartners when SetData received Nothing, so
    ''' SetPartnerAmount still has a list to split over.
    ''' </summary>
    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))
        Dim GridCust = New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, FocusField)
        GridCust.LoadLayout("DocFormAccountCMBLookupGrid")

    End Sub
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        ' This combo uses AccountId as its value, unlike the other lookups, which use
        ' AccountSysCode.
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))
        Dim GridCust = New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, FocusField)
        GridCust.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub


    ''' <summary>
    ''' Always returns 1. The lists are stored before the editors are bound, because the binding
    ''' methods read these fields.
    ''' </summary>
    Public Function SetData(ByVal projectId As Integer, ByVal projectName As String, ByVal personList As DataTable, ByVal partnerList As DataTable _
                            , moeinPartnerList As DataTable, bankList As DataTable)

        Me.PersonList = personList
        Me.PartnerList = partnerList
        Me.BankList = bankList
        Me.MoeinPartnerList = moeinPartnerList
        ' A projectId of -1 is passed to DocumentCls as 0.
        If projectId = -1 Then
            projectId = 0
        End If

        SetACCDataSources()
        FillBankName()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        SetFormatDate()
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObCheckOutComment + projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Document.Lock = True
        ' Clears both grids so that calling SetData again does not stack rows from the previous
        ' document.
        DeleteRowsOfTables()
        ' A positive DocCode means a stored document was found; only then are its rows converted
        ' and loaded into the grids.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If

        Return 1
    End Function

    ''' <summary>
    ''' Each loop runs RowCount + 1 times, each time deleting the top row, so the views are emptied
    ''' whatever their size.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim partnerCount As Integer = PartnerView.RowCount

        For i As Integer = 0 To partnerCount
            PartnerView.DeleteRow(0)
        Next

        Dim CheckCount As Integer = Me.CheckView.RowCount

        For i As Integer = 0 To CheckCount
            CheckView.DeleteRow(0)
        Next
    End Sub

    ''' <summary>
    ''' Links every CheckOut and Person document row to a new DataRow before filling it, so that
    ''' later saves write edits back into the same document row instead of adding a new one.
    ''' </summary>
    Private Sub PrepareTable()
        Dim dr As DataRow
        Dim crColl As New Collection
        Dim prColl As New Collection

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, crColl)

        For Each CR As CheckOUTDocRow In crColl
            dr = CheckTable.NewRow
            CR.DocRowCTRL = dr
            FillRowFromCheckRow(CR)
            CheckTable.Rows.Add(dr)
        Next

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, prColl)
        For Each CR As DocRowCls In prColl
            dr = PartnerTable.NewRow
            CR.DocRowCTRL = dr
            FillRowFromPartnerRow(CR)
            PartnerTable.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>
    ''' Either returns True or throws. Only non-Miladi text dates are checked; before the error is
    ''' rethrown, the bad row is focused so the user sees which check failed.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean

        Try
            If Not LocalSets.MYDate.MiladiDate Then
                LocalSets.MYDate.IsitShamsiDate(CStr(myTools.DataTools.NullFilter(DR("CheckDate"), "")), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Compares by reference against each visible row; if the row is filtered out or not found, the
    ''' focus stays where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)

        For i As Integer = 0 To Me.CheckView.RowCount - 1
            If (CheckView.GetDataRow(i) Is DR) Then
                CheckView.FocusedRowHandle = i
            End If
        Next

    End Sub

    ''' <summary>
    ''' Marks the row Handled so SaveDocumentData refreshes it instead of adding a duplicate
    ''' document row.
    ''' </summary>
    Private Sub FillRowFromCheckRow(ByVal CR As CheckOUTDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR.Item("Ammount") = CR.Amount
        DR.Item("CheckSerial") = CR.SerialNo
        DR.Item("Comment") = CR.CheckComment
        DR.Item("Owner") = CR.Belongto
        DR.Item("BankName") = CR.BankCode
        ' IIf evaluates both arguments, so CCDate is called even when the raw CheckDate is the
        ' value stored.
        DR.Item("CheckDate") = IIf(LocalSets.MYDate.MiladiDate, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR.Item("MoeinAccountID") = CR.MoeinAccountCode
        DR.Item("Ammount") = CR.Amount
        DR.Item("AccountSysCode") = CR.AccountCode
        DR.Item("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' If SaveDocument reports failure the handler exits (Finally still closes the splash) and the
    ''' partner grid is not rebuilt; after success or a caught exception, SetPartnerAmount refreshes
    ''' it.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim splash = Loading.Show(Me)
        Try
            SaveDocumentData()
            If Not SaveDocument() Then Exit Sub
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            Loading.Close(splash)
        End Try
        SetPartnerAmount()

    End Sub

    ''' <summary>
    ''' Lets the user decide whether a document with no rows may go on; a No answer gives False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsg.MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The document is unlocked only for the duration of Save and is relocked in Finally on every
    ''' path. Both catch branches fall through without Return, so the function yields False there.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            Document.SetLock(False)
            Document.Save(True)

            MyMsg.MyMsgBox(My.Resources.DataSavedSuccessfully)
            Return True
        Catch exp As DocRowCls.EXPErrorInDocRowException
            Dim dr As DocRowCls = exp.DocRow
            If Document.ExistRow(dr) Then
                ' Only check rows have a grid row to flag; the error text goes into RowError so
                ' the grid can show it on that row.
                If dr.Type = DocRowCls.DocRowTypeCst.CheckOut Then
                    dr.DocRowCTRL.RowError = exp.Message
                    FocusDatarowInGrid(dr.DocRowCTRL)
                End If
            End If
            MyMsg.MyErrorMsgBox(My.Resources.NotSaved, dr.ToString & vbNewLine + exp.Message)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, My.Resources.NotSaved)
        Finally
            Document.SetLock(True)
        End Try

    End Function

    ''' <summary>
    ''' Ctrl+Delete removes the focused data row; negative handles (new-item or group rows) are
    ''' ignored. CheckTableValues later turns the deleted row into a delete or a removal in the
    ''' document.
    ''' </summary>
    Private Sub GridControl1_KeyUp(sender As Object, e As KeyEventArgs) Handles CheckGrid.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete Then
            If CheckView.FocusedRowHandle >= 0 Then
                CheckView.DeleteRow(CheckView.FocusedRowHandle)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: deleted rows are resolved and purged first, then existing check rows are
    ''' refreshed, then new ones are added, and only after that is the partner table recomputed from
    ''' the final check total.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()

        Dim crcoll As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, crcoll)
        For Each CR As CheckOUTDocRow In crcoll
            FillCheckFromItsCtrl(CR)
        Next

        For Each dr As DataRow In CheckTable.Rows
            ' Rows typed into the grid keep the default False, so each gets a new CheckOUTDocRow;
            ' FillCheckFromItsCtrl then sets Handled so a second save does not add it again.
            If dr("Handled") <> True Then
                Dim cr As New CheckOUTDocRow
                cr.DocRowCTRL = dr
                FillCheckFromItsCtrl(cr)
                Document.AddRow(cr)
            End If
        Next

        ' Regenerates the partner rows from the current check total before they are written to the
        ' document.
        SetPartnerAmount()

        Dim prColl As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, prColl)
        Dim AccCode As Integer = 0
#Region "Save Partner Amount"

        Dim isExist As Boolean = False
        For Each dr As DataRow In PartnerTable.Rows
            AccCode = dr("AccountSysCode")
            isExist = False
            For Each p As DocRowCls In prColl
                ' Every Person document row with this account code is updated, so duplicates all
                ' get the same values.
                If AccCode = p.AccountCode Then
                    isExist = True
                    p.AmountIn = dr("Ammount")
                    p.Comment = dr("Comment")
                    p.MoeinAccountCode = dr("MoeinAccountID")
                    p.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                End If
            Next
            If isExist = False Then
                Dim OpeningPartner As DocRowCls = New DocRowCls
                OpeningPartner.MoeinAccountCode = dr("MoeinAccountID")
                OpeningPartner.AccountCode = dr("AccountSysCode")
                OpeningPartner.AmountIn = dr("Ammount")
                OpeningPartner.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                OpeningPartner.Comment = dr("Comment")
                Document.AddRow(OpeningPartner)
            End If

        Next
#End Region

        DeleteOldPartner()

    End Sub

    ''' <summary>
    ''' Person document rows whose account no longer appears in PartnerTable are flagged with
    ''' MarkForDelete rather than removed from the collection.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim prColl As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, prColl)
        Dim isExist As Boolean = False
        For Each p As DocRowCls In prColl
            isExist = False
            For Each dr As DataRow In PartnerTable.Rows
                If p.AccountCode = dr("AccountSysCode") Then
                    isExist = True
                End If
            Next
            If isExist = False Then
                p.MarkForDelete = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Null cells become 0 or "" through NullFilter; the date goes through ConvertToDBDate whatever
    ''' the calendar mode.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As CheckOUTDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.Amount = myTools.DataTools.NullFilter(DR("Ammount"), 0)
        CR.SerialNo = myTools.DataTools.NullFilter(DR("CheckSerial"), 0)
        CR.CheckComment = myTools.DataTools.NullFilter(DR("Comment"), "")
        CR.CheckDate = LocalSets.MYDate.ConvertToDBDate(DR("CheckDate"))
        CR.Belongto = myTools.DataTools.NullFilter(DR("Owner"), 0)
        CR.BankCode = myTools.DataTools.NullFilter(DR("BankName"), 0)
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' Validation runs first, so a bad date throws before any document row is changed.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim onlyDataRows As Collection

        For Each DR As DataRow In Me.CheckTable.Rows
            If DR.RowState <> DataRowState.Deleted Then
                IsDataRowValid(DR)
            End If
        Next

        onlyDataRows = New Collection
        For Each CR As DocRowCls In Document.DocRows
            If CR.Type = DocRowCls.DocRowTypeCst.CheckOut AndAlso CR.DocRowCTRL IsNot Nothing Then
                If (CType(CR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(CR.DocRowCTRL, DataRow).RowState = DataRowState.Detached) Then
                    ' Rows with a DetailCode are marked for deletion; rows without one are
                    ' collected and removed after the loop, because removing them while
                    ' enumerating Document.DocRows would change the collection being walked.
                    If CR.DetailCode <> Nothing Then
                        CR.MarkForDelete = True
                    Else
                        onlyDataRows.Add(CR)
                    End If
                End If

            End If
        Next
        For Each CR As DocRowCls In onlyDataRows
            Document.RemoveRow(CR)
        Next
        ' Drops rows in the Deleted state from CheckTable, so later loops over Rows do not read
        ' fields of deleted rows, which DataRow does not allow.
        CheckTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Deleted rows are skipped and null amounts count as 0; for example, amounts 100, null and 250
    ''' give 350.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim Sum As Decimal = 0
        If CheckTable.Rows.Count > 0 Then
            For Each dr As DataRow In CheckTable.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    Sum += myTools.DataTools.NullFilter(dr("Ammount"), 0)
                End If
            Next
        End If
        Return Sum
    End Function

    ''' <summary>
    ''' Nothing is produced when the total is zero or negative, or when PartnerList is empty. A
    ''' single partner receives the whole total; otherwise each partner gets StockPer × total, and
    ''' the last one gets whatever is left so the shares add up exactly.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim _totalAmountMainTable As Decimal
        Dim _amountPartner As Decimal
        Dim Remind As Decimal
        Dim newPartnerRow As DataRow
        Dim PartnerCount As Integer = PartnerView.RowCount
        For i As Integer = 0 To PartnerCount
            PartnerView.DeleteRow(0)
        Next
        _totalAmountMainTable = TotalAmountMainTable()

        _amountPartner = 0
        Remind = _totalAmountMainTable

        If _totalAmountMainTable > 0 Then
            ' row counts the partners already written, so count_PartnerList = row holds only for
            ' the last partner.
            Dim count_PartnerList = PartnerList.Rows.Count
            Dim row As Integer = 1

            If count_PartnerList = row Then
                newPartnerRow = PartnerTable.NewRow

                newPartnerRow("Ammount") = _totalAmountMainTable
                newPartnerRow("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
                newPartnerRow("Comment") = Comment
                ' Every generated partner row uses AppVar.FirstFundMoeinCode106 as its account,
                ' whatever is chosen in MoeinPartnerCMB.
                newPartnerRow("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(newPartnerRow)
            Else
                For Each dr As DataRow In PartnerList.Rows

                    newPartnerRow = PartnerTable.NewRow
                    _amountPartner = dr("StockPer") * _totalAmountMainTable
                    ' Example: a total of 100 and StockPer values 0.3333, 0.3333 and 0.3334 give
                    ' 33.33 and 33.33; Remind is then 33.34, and the last row takes that instead
                    ' of its computed share.
                    newPartnerRow("Ammount") = IIf(count_PartnerList = row, Remind, _amountPartner)
                    Remind = Remind - _amountPartner

                    newPartnerRow("AccountSysCode") = dr("AccountSysCode")
                    newPartnerRow("Comment") = Comment
                    newPartnerRow("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(newPartnerRow)
                    row = row + 1
                Next
            End If
        End If

    End Sub
End Class
