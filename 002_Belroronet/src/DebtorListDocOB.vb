' Edits an opening-balance document that records receivable amounts per account and splits their
' total among partners. SetData builds a DocumentCls for the project and, when it already has a
' code, loads its receivable-Moein rows into MainTable and its FirstFundMoeinCode106 rows into
' PartnerTable, tying each DocRowCls to its grid DataRow through DocRowCTRL. On save the grids are
' written back: linked rows are refilled, rows with Handled False become new document rows,
' deleted grid rows are removed or marked for delete, and the partner rows are rebuilt from the
' receivable total by each partner's StockPer. After a successful save the document is created and
' loaded again, so the grids match what is stored.
Option Compare Text
Imports Belroro.net.Customizer
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.LocalSets

Public Class DebtorListDocOB
    ''' <summary>
    ''' Bound to MainGrid. A Handled value of True means the row is already tied to a DocRowCls, so
    ''' saving refills that row instead of adding it a second time.
    ''' </summary>
    Private MainTable As DataTable
    Private PartnerTable As DataTable
    ''' <summary>
    ''' Feeds the partner lookup and the amount split. SetPartnerAmount reads its AccountSysCode and
    ''' StockPer columns, and its row count decides whether one partner takes the whole total.
    ''' </summary>
    Public PartnerList As DataTable
    Private Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public MainList As DataTable
    ''' <summary>
    ''' Passed as the Moein code each time Document is created, both in SetData and after a save.
    ''' </summary>
    Private OpeningMoeinCode As Integer = AppVar.ReceivableAccountMoeinCode
    ''' <summary>
    ''' Set in SetData from resource text plus the project name. It becomes the comment of every
    ''' receivable row written on save and of every generated partner row.
    ''' </summary>
    Private Comment As String = ""
    Private ProjectId As Integer
    Sub New()
        ' This call is required by the designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        ' Both tables are built before binding, so each grid has its columns from the start.
        MakePartnerTable()
        MainGrid.DataSource = MainTable
        PartnerGrid.DataSource = PartnerTable
    End Sub
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable

        Dim dc As DataColumn
        dc = New DataColumn("Comment", GetType(String))
        dc.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(dc)

        dc = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(dc)
        dc = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(dc)
        dc = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(dc)
        dc = New DataColumn("Handled", GetType(Boolean))
        dc.DefaultValue = False
        PartnerTable.Columns.Add(dc)
    End Sub
    Private Sub MakeMainTable()
        MainTable = New DataTable

        Dim dc As DataColumn
        dc = New DataColumn("Comment", GetType(String))
        dc.DefaultValue = DBNull.Value
        MainTable.Columns.Add(dc)
        dc = New DataColumn("Ammount", GetType(Decimal))
        MainTable.Columns.Add(dc)
        dc = New DataColumn("AccountSysCode", GetType(Integer))
        MainTable.Columns.Add(dc)
        dc = New DataColumn("Handled", GetType(Boolean))
        dc.DefaultValue = False
        MainTable.Columns.Add(dc)
    End Sub
    Private Sub SetACCDataSources()
        Me.AccountCMB.DataSource = Me.MainList
        Me.AccountCMB.DisplayMember = "Title"
        Me.AccountCMB.ValueMember = "AccountSysCode"
        Dim TitleColKey As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim AccountCMBCustomizer As New GridLookUpEditRepositoryCustomizer(Me.AccountCMB, TitleColKey)
        AccountCMBCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
        AccountCMBCustomizer.SetDefaultSettings()
    End Sub
    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        Me.PartnerCMB.DataSource = PartnerList
        Me.PartnerCMB.DisplayMember = "Title"
        Me.PartnerCMB.ValueMember = "AccountSysCode"


        Dim TitleColKey As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")

        With New GridLookUpEditRepositoryCustomizer(Me.PartnerCMB, TitleColKey)
            .LoadLayout("DocFormAccountCMBLookupGrid")
        End With
    End Sub
    Private Sub LoadMoeinPartnersAccount()
        Me.MoeinPartnerCMB.DataSource = MoeinPartnerList
        Me.MoeinPartnerCMB.DisplayMember = "Title"
        Me.MoeinPartnerCMB.ValueMember = "AccountId"


        Dim TitleColKey As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")

        With New GridLookUpEditRepositoryCustomizer(Me.MoeinPartnerCMB, TitleColKey)
            .LoadLayout("DocFormAccountCMBLookupGrid")
        End With
    End Sub
    ''' <summary>
    ''' Must run before any save, since Document is created here. A project id of -1 is kept as 0.
    ''' The function always returns 1.
    ''' </summary>
    Public Function SetData(ByVal projectId As Integer, ByVal projectName As String,
                            partnerList As DataTable, moeinPartnerList As DataTable, mainList As DataTable)
        Me.MainList = mainList
        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList
        If projectId = -1 Then
            projectId = 0
        End If
        SetACCDataSources()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        Me.ProjectId = projectId
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")

        Comment = My.Resources.ObDebtorComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Document.Lock = True
        ' Clears both grids so rows from an earlier document do not stay in the tables.
        DeleteRowsOfTables()
        ' Rows are loaded only for a document with a positive DocCode. Otherwise the grids stay
        ' empty for a new document.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Each pass deletes the row at index 0 through the view, so the bound DataTables shrink until
    ''' nothing is left.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim rowcount As Integer = Me.PartnerView.RowCount
        For index As Integer = 0 To rowcount
            Me.PartnerView.DeleteRow(0)
        Next
        Dim rowcount2 As Integer = Me.MainView.RowCount
        For index As Integer = 0 To rowcount2
            Me.MainView.DeleteRow(0)
        Next
    End Sub
    ''' <summary>
    ''' Each document row gets a new DataRow stored in DocRowCTRL. CheckTableValues and
    ''' FillCheckFromItsCtrl later rely on that link to find the grid row that belongs to a document
    ''' row.
    ''' </summary>
    Private Sub PrepareTable()
        Dim InitializeRows As New Collection()
        Dim PartnerRows As New Collection()
        Document.GetSpecialDocRowWithMoeinCode(AppVar.ReceivableAccountMoeinCode, InitializeRows)
        For Each DR As DocRowCls In InitializeRows
            Dim dataRow As DataRow = MainTable.NewRow
            DR.DocRowCTRL = dataRow
            FillRowFromCheckRow(DR)
            MainTable.Rows.Add(dataRow)
        Next

        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, PartnerRows)
        For Each DR As DocRowCls In PartnerRows
            Dim dataRow As DataRow = PartnerTable.NewRow
            DR.DocRowCTRL = dataRow
            FillRowFromPartnerRow(DR)
            PartnerTable.Rows.Add(dataRow)
        Next
    End Sub

    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not MYDate.MiladiDate Then
                Dim checkDate As String = DataTools.NullFilter(DR("CheckDate"), "")
                MYDate.IsitShamsiDate(checkDate)
            End If
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Compares by reference, because equal values could belong to different rows. If no row
    ''' matches, the focus stays where it is.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)

        For i = 0 To Me.MainView.RowCount - 1
            If Object.ReferenceEquals(Me.MainView.GetDataRow(i), DR) Then
                Me.MainView.FocusedRowHandle = i

            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting Handled to True marks the row as already in the document, so SaveDocumentData will
    ''' not add it again.
    ''' </summary>
    Private Sub FillRowFromCheckRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CType(CR.DocRowCTRL, DataRow)
        DR.Item("Ammount") = CR.Amount
        DR.Item("Comment") = CR.Comment
        DR.Item("AccountSysCode") = CR.AccountCode
        DR.Item("Handled") = True


    End Sub
    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CType(CR.DocRowCTRL, DataRow)
        DR.Item("MoeinAccountID") = CR.MoeinAccountCode
        DR.Item("Ammount") = CR.Amount
        DR.Item("AccountSysCode") = CR.AccountCode
        DR.Item("Comment") = CR.Comment
        DR.Item("Handled") = True


    End Sub
#Region "Save"
    ''' <summary>
    ''' The order matters. Grid data is first moved into Document and then saved. Only if the save
    ''' succeeds is a fresh document loaded. A failed save leaves the current document and grids as
    ''' they are, so the user can correct them.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim LoadingControl = Loading.Show(Me)
        Try
            SaveDocumentData()
            If Not SaveDocument() Then Return
            ' These steps repeat the loading part of SetData. Both places must change together.
            Document = New DocumentCls(ProjectId, OpeningMoeinCode, "")
            Document.Comment = Comment
            Document.DocDate = AppVar.StartYearDate
            Document.Lock = True
            DeleteRowsOfTables()
            If Document.DocCode > 0 Then
                Document.Convert()
                PrepareTable()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(LoadingControl)
        End Try
    End Sub
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Lock is turned off only for the merge and turned on again in Finally. When either catch
    ''' runs, the function falls off its end and returns False, which stops the reload in
    ''' btnSave_Click.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try


            ' SetLock(True) runs whether or not SaveMerge throws.
            Document.SetLock(False)
            Try
                Document.SaveMerge(True)
            Finally
                Document.SetLock(True)
            End Try
            MyMsgBox(My.Resources.DataSavedSuccessfully)
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim DR As DocRowCls = ex.DocRow
            If Document.ExistRow(DR) Then
                If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DR.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(DR.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString & vbNewLine & ex.Message)
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved)
        End Try

    End Function

    ''' <summary>
    ''' Ctrl+Delete removes the focused row. A non-negative handle keeps this to real data rows. On
    ''' the next save, CheckTableValues turns the deleted row into a removal or a delete mark.
    ''' </summary>
    Private Sub GridControl1_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGrid.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And Me.MainView.FocusedRowHandle >= 0 Then
            Me.MainView.DeleteRow(Me.MainView.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' CheckTableValues has to run first. It drops deleted grid rows and accepts the changes, so
    ''' the loops below never read values from a deleted DataRow.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
        Dim FirstRows As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.ReceivableAccountMoeinCode, FirstRows)
        Dim AbTbl As DataTable = AccountCls.List
        Dim MoienTbl As DataTable = LeadAccountsCls.MoeinList
        For Each DR As DocRowCls In FirstRows
            FillCheckFromItsCtrl(DR, AbTbl, MoienTbl)

        Next
        ' Rows added in the grid or by Excel import still have Handled False. Each one gets a new
        ' DocRowCls that is filled from the row and added to the document.
        For Each DR As DataRow In MainTable.Rows
            If DR("Handled") <> True Then
                Dim DocRowCls As New DocRowCls
                DocRowCls.DocRowCTRL = DR
                FillCheckFromItsCtrl(DocRowCls, AbTbl, MoienTbl)
                Document.AddRow(DocRowCls)
            End If
        Next
        AbTbl.Dispose()
        MoienTbl.Dispose()
        ' The partner grid is rebuilt from the current receivable total, so partner amounts always
        ' follow MainTable, whatever was shown before.
        SetPartnerAmount()

        Dim PartnerRows As New Collection()
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, PartnerRows)
        Dim Account As Integer = 0
        Dim FindData As Boolean = False
        ' A partner row whose AccountSysCode matches an existing partner document row updates that
        ' row in place. Otherwise a new credit row is added. Partner rows are written as
        ' AmountOut, against the AmountIn receivable rows.
        For Each DR As DataRow In PartnerTable.Rows
            Account = DR("AccountSysCode")
            FindData = False
            For Each DRR As DocRowCls In PartnerRows
                If Account = DRR.AccountCode Then
                    FindData = True
                    DRR.AmountOut = DR("Ammount")
                    DRR.Comment = DR("Comment")
                    DRR.MoeinAccountCode = DR("MoeinAccountID")
                    DRR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If Not FindData Then
                Dim newRow As New DocRowCls()
                newRow.MoeinAccountCode = DR("MoeinAccountID")
                newRow.AccountCode = DR("AccountSysCode")
                newRow.AmountOut = DR("Ammount")
                newRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                newRow.Comment = DR("Comment")
                Document.AddRow(newRow)
            End If
        Next
        DeleteOldPartner()

    End Sub

    ''' <summary>
    ''' A partner document row whose account is no longer in PartnerTable is marked for delete
    ''' instead of being removed, so the merge can remove the stored row.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim PartnerRows As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, PartnerRows)
        Dim FindData As Boolean = False
        For Each docRow As DocRowCls In PartnerRows
            FindData = False
            For Each DR As DataRow In PartnerTable.Rows
                If docRow.AccountCode = DR("AccountSysCode") Then
                    FindData = True
                End If
            Next
            If Not FindData Then
                docRow.MarkForDelete = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Looks up the account and its Moein code from the row's AccountSysCode. A null amount becomes
    ''' 0. The grid comment is replaced by the form's Comment. Handled is set so the row is not
    ''' added again.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As DocRowCls, AccountDT As DataTable, MoienDT As DataTable)
        Dim DR As DataRow = CType(CR.DocRowCTRL, DataRow)
        Dim MoienCode As Integer = LeadAccountsCls.GetMoeinCodeByAccountSysCode(MoienDT, DR("AccountSysCode"))
        Dim RowOfAccounting = AccountCls.GetRowOfAccount(AccountDT, DR("AccountSysCode"))
        CR.Amount = DataTools.NullFilter(DR("Ammount"), 0)
        CR.Comment = Comment
        CR.Account = New AccountCls(RowOfAccounting, MoienCode, True)
        CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
        DR.Item("Handled") = True
    End Sub
    ''' <summary>
    ''' A deleted or detached CheckIn row that is already stored (DetailCode not 0) is marked for
    ''' delete. One never saved is dropped from the document. The drops happen in a second loop,
    ''' because removing items from DocRows while looping over it would break the loop.
    ''' </summary>
    Private Sub CheckTableValues()
        Dim remove As New Collection
        For Each DR As DocRowCls In Document.DocRows
            If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                If DR.DocRowCTRL IsNot Nothing Then
                    If CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If DR.DetailCode <> 0 Then
                            DR.MarkForDelete = True
                        Else
                            remove.Add(DR)
                        End If
                    End If
                End If
            End If
        Next
        'removing new created rows and not saved doc rows from document.docrows collection
        For Each row As DocRowCls In remove
            Document.RemoveRow(row)
        Next
        ' AcceptChanges takes deleted rows out of MainTable.Rows, so later loops and totals skip
        ' them.
        MainTable.AcceptChanges()
    End Sub

#End Region
#Region "Calculations"
    ''' <summary>
    ''' Null amounts count as 0, and an empty table gives 0.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        TotalAmountMainTable = 0
        If MainTable.Rows.Count > 0 Then
            For Each DR As DataRow In MainTable.Rows
                TotalAmountMainTable += NullFilter(DR("Ammount"), 0)
            Next
        End If
    End Function
    ''' <summary>
    ''' No partner rows are made when the total is 0 or less. With a single partner, that partner
    ''' gets the whole total. Example: shares 0.6 and 0.4 with a total of 1000 give 600 to the first
    ''' partner and the remaining 400 to the second.
    ''' </summary>
    Private Sub SetPartnerAmount()
        For i = 0 To Me.PartnerView.RowCount
            Me.PartnerView.DeleteRow(0)
        Next
        Dim TotalAmount As Decimal = TotalAmountMainTable()
        Dim FinialAmount As Decimal = TotalAmount
        Dim PartnerAmount As Decimal = 0
        If TotalAmount > 0 Then
            Dim count As Integer = PartnerList.Rows.Count
            Dim counter As Integer = 1
            If count = counter Then
                Dim newRow As DataRow = PartnerTable.NewRow
                newRow.Item("Ammount") = TotalAmount
                newRow.Item("AccountSysCode") = PartnerList.Rows(0).Item("AccountSysCode")
                newRow.Item("Comment") = Me.Comment
                newRow.Item("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(newRow)
            Else
                For Each DR As DataRow In PartnerList.Rows
                    Dim newRow As DataRow = PartnerTable.NewRow

                    PartnerAmount = DR.Item("StockPer") * TotalAmount
                    ' The last partner gets what is left (FinialAmount) instead of its own share,
                    ' so rounding remainders fall there and the partner rows always add up to the
                    ' total.
                    newRow.Item("Ammount") = IIf(count = counter, FinialAmount, PartnerAmount)
                    FinialAmount -= PartnerAmount
                    newRow.Item("AccountSysCode") = DR.Item("AccountSysCode")
                    newRow.Item("Comment") = Me.Comment
                    newRow.Item("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(newRow)
                    counter += 1
                Next
            End If

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rows are imported only when the import dialog reports success. They are written to the
    ''' document on the next save.
    ''' </summary>
    Private Sub ImportExelBtn_Click(sender As Object, e As EventArgs) Handles ImportExelBtn.Click
        Dim personRemainExel As New PersonRemainExel
        If ExelImportForm.CustomShow(personRemainExel) Then
            Dim LoadingControl = Loading.Show(Me)
            Try
                ' Imported rows are appended to MainTable with Handled at its default of False. An
                ' exception here is caught and shown.
                personRemainExel.AddRowMainDataTable(MainTable)
            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Finally
                Loading.Close(LoadingControl)
            End Try
        End If
    End Sub
End Class
