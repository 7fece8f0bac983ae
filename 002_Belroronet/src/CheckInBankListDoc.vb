' Backs an opening-balance document form for cheques received and held in the bank, using two
' in-memory tables as the grid sources: cheque rows, and per-partner amount rows. SetData must be
' called first; it binds the lookups, builds a DocumentCls for the opening account code and, if
' that document already exists, loads its cheque and person rows into the tables. On save, grid
' edits are copied back into the document's rows, new grid rows become new document rows, and the
' cheque total is split among the partners. The hidden Handled column links each grid row to a
' document row, so a second save does not add it twice.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg

Public Class CheckInBankListDoc

    ''' <summary>
    ''' Source for CheckGrid; each row is either already tied to a CheckInDocRow through DocRowCTRL
    ''' or still new (Handled = False).
    ''' </summary>
    Private CheckTable As DataTable
    ''' <summary>
    ''' Source for PartnerGrid; SetPartnerAmount rebuilds it from the cheque total on each save.
    ''' </summary>
    Private PartnerTable As DataTable
    Public PartnerList As DataTable
    Private Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public PersonList As DataTable
    Public BankList As DataTable
    ''' <summary>
    ''' Account code passed to the DocumentCls constructor in SetData.
    ''' </summary>
    Private OpeningMoeinCode As Integer = AppVar.CheckIn_InBankMoeinCode
    ''' <summary>
    ''' Built in SetData from a resource prefix plus the project name; it becomes the document
    ''' comment and also the comment of each generated partner row.
    ''' </summary>
    Private Comment As String = ""

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        MakeMainTable()
        ' Both tables must exist before they are bound to the grids on the next lines.
        MakePartnerTable()
        CheckGrid.DataSource = CheckTable
        PartnerGrid.DataSource = PartnerTable
    End Sub

    ''' <summary>
    ''' Creates the partner amount table; Handled defaults to False, as in the cheque table.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim tempDC As DataColumn
        tempDC = New DataColumn("Comment", GetType(System.String))
        tempDC.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(tempDC)
        tempDC = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(tempDC)
        tempDC = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(tempDC)
        tempDC = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(tempDC)
        tempDC = New DataColumn("Handled", GetType(Boolean))
        tempDC.DefaultValue = False
        PartnerTable.Columns.Add(tempDC)
    End Sub


    Private Sub MakeMainTable()
        CheckTable = New DataTable
        Dim TempDC As System.Data.DataColumn

        TempDC = New DataColumn("Comment", GetType(System.String))
        TempDC.DefaultValue = DBNull.Value
        CheckTable.Columns.Add(TempDC)

        ' The CheckDate column holds DateTime values for the Gregorian setting and text otherwise.
        ' FillRowFromCheckRow and IsDataRowValid rely on this choice.
        If LocalSets.MYDate.MiladiDate Then
            TempDC = New System.Data.DataColumn("CheckDate", GetType(DateTime))
            CheckTable.Columns.Add(TempDC)
        Else
            TempDC = New System.Data.DataColumn("CheckDate", GetType(String))
            CheckTable.Columns.Add(TempDC)
        End If
        TempDC = New DataColumn("BankName", GetType(System.String))
        CheckTable.Columns.Add(TempDC)
        TempDC = New DataColumn("CheckSerial", GetType(String))
        CheckTable.Columns.Add(TempDC)
        TempDC = New DataColumn("AccountNo", GetType(String))
        CheckTable.Columns.Add(TempDC)
        TempDC = New DataColumn("Ammount", GetType(Decimal))
        CheckTable.Columns.Add(TempDC)

        TempDC = New DataColumn("SayadiCode", GetType(String))
        CheckTable.Columns.Add(TempDC)

        TempDC = New DataColumn("BeHesabBank", GetType(Integer))
        CheckTable.Columns.Add(TempDC)

        TempDC = New DataColumn("Owner", GetType(Integer))
        CheckTable.Columns.Add(TempDC)

        TempDC = New DataColumn("IsTransferred", GetType(Boolean))
        CheckTable.Columns.Add(TempDC)

        ' False marks a grid row that has no document row yet; SaveDocumentData adds a
        ' CheckInDocRow for every such row.
        TempDC = New DataColumn("Handled", GetType(Boolean))
        TempDC.DefaultValue = False
        CheckTable.Columns.Add(TempDC)

    End Sub


    Private Sub SetACCDataSources()
        BelongToCMB.DataSource = PersonList
        BelongToCMB.DisplayMember = "Title"
        BelongToCMB.ValueMember = "AccountSysCode"
        ' The lookup's focus field comes from a stored setting, with "Title" as the default.
        Dim fieldStr As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim rc As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(BelongToCMB, fieldStr)
        rc.LoadLayout("DocFormAccountCMBLookupGrid")
        rc.SetDefaultSettings()
    End Sub

    Private Sub SetBehesabBankSources()
        SayadiLookUpEdit.DataSource = BankList
        SayadiLookUpEdit.DisplayMember = "Title"
        SayadiLookUpEdit.ValueMember = "AccountSysCode"
    End Sub


    Private Sub SetFormatDate()
        PublicTools.CustomizeGridApearence(CheckGrid)

        ' Only the Shamsi calendar needs the RegEx mask on the date column; the Gregorian column
        ' is already typed as DateTime.
        If LocalSets.MYDate.MiladiDate Then
            'Do nothing
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If
    End Sub

    ''' <summary>
    ''' Adds each BankName from CheckInDocRow.BankList to the bank combo. Any exception is ignored,
    ''' so the combo keeps whatever items were added before the failure.
    ''' </summary>
    Private Sub FillBankName()

        Try
            Dim dr As DataRow
            For Each dr In CheckInDocRow.BankList.Rows
                BankListCmb.Items.Add(dr("BankName"))
            Next
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    Private Sub LoadPartnerCMB()
        ' The PartnerList given to SetData is kept, so SetPartnerAmount splits by the partners
        ' passed in.
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners()
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim fieldStr As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim rc As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, fieldStr)
        rc.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim fieldStr As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim rc As New Belroro.net.Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, fieldStr)
        rc.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' Must run before the form is used, because it creates Document, which every save path uses. A
    ''' projectId of -1 is treated as 0. The function returns 1 on every path that ends normally.
    ''' </summary>
    Public Function SetData(ByVal projectId As Integer, ByVal projectName As String, ByVal personListValue As DataTable, ByVal partnerListValue As DataTable, ByVal moeinPartnerListValue As DataTable, ByVal bankListValue As DataTable) As Object
        PersonList = personListValue
        PartnerList = partnerListValue
        BankList = bankListValue

        MoeinPartnerList = moeinPartnerListValue
        If (projectId = -1) Then projectId = 0

        SetACCDataSources()
        SetBehesabBankSources()

        FillBankName()

        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        SetFormatDate()

        ' An existing document is recognised only by DocCode > 0 after construction. In that case
        ' its rows are converted and copied into the grids.
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObCheckInBankComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Document.Lock = True
        ' Clears both grids first, so a repeated SetData call does not leave rows from the
        ' previous document.
        DeleteRowsOfTables()
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If

        Return 1
    End Function

    ''' <summary>
    ''' Each pass deletes row handle 0, because j is never assigned. The loop runs RowCount + 1
    ''' times, so the grid is emptied from the top.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim pc = PartnerView.RowCount
        Dim j As Integer
        For i As Integer = 0 To pc
            PartnerView.DeleteRow(j)
        Next
        Dim j2 As Integer

        Dim rc = CheckView.RowCount
        For i2 As Integer = 0 To rc
            CheckView.DeleteRow(j2)
        Next
    End Sub

    ''' <summary>
    ''' For each existing cheque row and person row, creates a grid row and stores it in DocRowCTRL.
    ''' The fill methods then write into it and set Handled = True. Saving later finds its grid row
    ''' through this link.
    ''' </summary>
    Private Sub PrepareTable()
        Dim mc As New Collection
        Dim mc2 As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, mc)
        Dim dr As DataRow

        For Each CR As CheckInDocRow In mc
            dr = CheckTable.NewRow
            CR.DocRowCTRL = dr
            FillRowFromCheckRow(CR)
            CheckTable.Rows.Add(dr)
        Next
        ' fill partner maneuvers
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, mc2)
        For Each CR As DocRowCls In mc2
            dr = PartnerTable.NewRow
            CR.DocRowCTRL = dr
            FillRowFromPartnerRow(CR)
            PartnerTable.Rows.Add(dr)
        Next

    End Sub
    ''' <summary>
    ''' Only Shamsi dates are checked; IsitShamsiDate is called with True, and the Catch treats any
    ''' exception as invalid. On failure the grid focuses the offending row and the exception is
    ''' rethrown, so the save stops.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As System.Data.DataRow) As Boolean

        Try
            If Not LocalSets.MYDate.MiladiDate Then
                LocalSets.MYDate.IsitShamsiDate(DataTools.NullFilter(DR("CheckDate"), ""), True)
            End If

            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex

        End Try
    End Function


    ''' <summary>
    ''' Compares row objects by reference across visible row handles. If the row is not visible, the
    ''' focus stays where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        Dim rowc = CheckView.RowCount
        For I As Integer = 0 To rowc - 1
            If CheckView.GetDataRow(I) Is DR Then CheckView.FocusedRowHandle = I
        Next
    End Sub
    Private Sub FillRowFromCheckRow(ByVal CR As CheckInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("AccountNo") = CR.ACCNo
        DR("Ammount") = CR.Amount
        DR("BankName") = CR.BankName
        DR("CheckSerial") = CR.SerialNo
        DR("Comment") = CR.CheckComment
        DR("SayadiCode") = CR.SayadiCode
        DR("BeHesabBank") = CR.BankAccountCode
        DR("IsTransferred") = CR.IsTransferred  'Is this check belong to third party
        DR("Owner") = CR.Belongto
        ' IIf evaluates both branches, so CCDate runs even when its result is not used. With the
        ' Gregorian setting the converted value goes into the DateTime column.
        DR("CheckDate") = IIf(LocalSets.MYDate.MiladiDate, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True

    End Sub

    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("MoeinAccountID") = CR.MoeinAccountCode
        DR("Ammount") = CR.Amount
        DR("AccountSysCode") = CR.AccountCode
        DR("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True
    End Sub

    ''' <summary>
    ''' Copies grid data into the document, then saves it. A failed SaveDocument exits before the
    ''' partner amounts are rebuilt. An exception from SaveDocumentData is only reported, and
    ''' SetPartnerAmount still runs after the Try.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Li = Loading.Show(Me)
        Try
            SaveDocumentData()
            If Not SaveDocument() Then Exit Sub

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            Loading.Close(Li)
        End Try
        SetPartnerAmount()
    End Sub

    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Returns True only when Document.Save completes. In either Catch the function ends without
    ''' Return, so it yields False. For a row error on a check-in row still in the document, the
    ''' message is set as the grid row's RowError and that row is focused.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            Document.Save(True)

            Return True
        Catch EX As DocRowCls.EXPErrorInDocRowException
            Dim DR As DocRowCls = EX.DocRow
            If Document.ExistRow(DR) Then
                If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DR.DocRowCTRL.RowError = EX.Message
                    FocusDatarowInGrid(DR.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString & vbCrLf & EX.Message, "")
        Catch exx As Exception
            MyErrorMsgBox(exx, My.Resources.NotSaved, False, "")
        End Try
    End Function

    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckGrid.KeyUp
        ' Ctrl+Delete removes only the focused cheque row. CheckTableValues later turns that
        ' deletion into a document change.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And CheckView.FocusedRowHandle >= 0 Then
            CheckView.DeleteRow(CheckView.FocusedRowHandle)
        End If

    End Sub

    ''' <summary>
    ''' The order matters. CheckTableValues first validates rows and drops removed ones, then
    ''' existing and new cheques are copied into the document. Next, partner amounts are recomputed
    ''' from the cheque total, then matched to person rows by AccountSysCode. Person rows without a
    ''' match are marked for deletion last.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()
        Dim PersonMC As Collection
        Dim mc As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, mc)

        For Each CR As CheckInDocRow In mc
            FillCheckFromItsCtrl(CR)
        Next
        ' fill new row
        For Each DR As DataRow In CheckTable.Rows
            ' Rows already copied into existing document rows were set to Handled above, so only
            ' grid rows added since the last save reach this branch.
            If DR.Item("Handled") <> True Then
                Dim c As New CheckInDocRow()
                c.DocRowCTRL = DR
                FillCheckFromItsCtrl(c)
                Document.AddRow(c)
            End If
        Next
        SetPartnerAmount()

        PersonMC = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, PersonMC)
        Dim AccountSysCode = 0
        Dim handled As Boolean = False
        ' An existing person row is updated when its AccountCode equals the partner row's
        ' AccountSysCode; otherwise a new outgoing-amount person row is added to the document.
        For Each dr As DataRow In PartnerTable.Rows
            AccountSysCode = dr("AccountSysCode")
            handled = False
            For Each DR2 As DocRowCls In PersonMC
                If AccountSysCode = DR2.AccountCode Then
                    handled = True
                    DR2.AmountOut = dr("Ammount")
                    DR2.Comment = dr("Comment")
                    DR2.MoeinAccountCode = dr("MoeinAccountID")
                    DR2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If Not handled Then
                Dim d As New DocRowCls()
                d.MoeinAccountCode = dr("MoeinAccountID")
                d.AccountCode = dr("AccountSysCode")
                d.AmountOut = dr("Ammount")
                d.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                d.Comment = dr("Comment")
                Document.AddRow(d)
            End If
        Next

        DeleteOldPartner()
    End Sub

    ''' <summary>
    ''' Marks, rather than removes, each person row whose account no longer appears in PartnerTable,
    ''' so Document.Save can handle the deletion.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim PersonMC As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, PersonMC)
        Dim append As Boolean = False
        For Each dR2 As DocRowCls In PersonMC
            append = False
            For Each dr As DataRow In PartnerTable.Rows
                If dR2.AccountCode = dr("AccountSysCode") Then
                    append = True
                End If
            Next
            If Not append Then
                dR2.MarkForDelete = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Null cells become defaults: empty text, 0, or False. Setting Handled stops SaveDocumentData
    ''' from adding the same grid row again.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As CheckInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.ACCNo = DataTools.NullFilter(DR("AccountNo"), "")
        CR.Amount = DataTools.NullFilter(DR("Ammount"), 0)
        CR.BankName = DataTools.NullFilter(DR("BankName"), "")
        CR.SerialNo = DataTools.NullFilter(DR("CheckSerial"), 0)
        CR.CheckComment = DataTools.NullFilter(DR("Comment"), "")
        CR.CheckDate = LocalSets.MYDate.ConvertToDBDate(DR("CheckDate"))
        CR.SayadiCode = DataTools.NullFilter(DR("SayadiCode"), "")
        CR.Belongto = DataTools.NullFilter(DR("Owner"), 0)
        CR.BankAccountCode = CType(DataTools.NullFilter(DR("BeHesabBank"), 0), Integer)
        CR.IsTransferred = DataTools.NullFilter(DR("IsTransferred"), False)
        CType(CR.DocRowCTRL, DataRow).Item("Handled") = True

    End Sub

    Private Sub CheckTableValues()
        For Each DR As DataRow In CheckTable.Rows
            ' Deleted rows are skipped because their values can no longer be read.
            If Not DR.RowState = DataRowState.Deleted Then IsDataRowValid(DR)

        Next
        Dim MC As New Collection
        ' For cheque rows whose grid row was deleted or detached: a non-zero DetailCode gets a
        ' delete mark, and the others are collected and removed afterwards. Collecting first means
        ' Document.DocRows is not changed while it is being enumerated.
        For Each DR As DocRowCls In Document.DocRows
            If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                If Not DR.DocRowCTRL Is Nothing Then
                    If CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If Not DR.DetailCode = 0 Then
                            DR.MarkForDelete = True
                        Else
                            MC.Add(DR)
                        End If
                    End If
                End If
            End If
        Next
        For Each DR As DocRowCls In MC
            Document.RemoveRow(DR)
        Next
        ' Commits the grid deletions, so deleted rows leave CheckTable before the new-row loop in
        ' SaveDocumentData reads it.
        CheckTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Sums Ammount over rows that are not deleted, with a null amount counted as 0. For example,
    ''' 400 + null + 600 gives 1000.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim total As Decimal = 0
        If CheckTable.Rows.Count > 0 Then
            For Each DR As DataRow In CheckTable.Rows
                If DR.RowState <> DataRowState.Deleted Then total += DataTools.NullFilter(DR("Ammount"), 0)
            Next
        End If
        Return total

    End Function
    ''' <summary>
    ''' Rebuilds the partner table from the cheque total. With no positive total it is left empty.
    ''' With exactly one partner, that partner gets the whole total. Otherwise each partner gets
    ''' StockPer × total, and the last gets whatever remains, so the rows always add up to the
    ''' total. For example, with total 100 and StockPer 0.333, 0.333 and 0.334, the amounts are
    ''' 33.3, 33.3 and 33.4.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim total As Decimal
        Dim totalPerParter As Decimal
        Dim restPayProblem As Decimal
        Dim pc = PartnerView.RowCount
        Dim j As Integer
        ' Clears the existing partner grid rows the same way as DeleteRowsOfTables.
        For i As Integer = 0 To pc
            PartnerView.DeleteRow(j)
        Next
        total = TotalAmountMainTable()
        totalPerParter = 0
        restPayProblem = total
        If total > 0 Then
            Dim count As Integer = PartnerList.Rows.Count
            Dim c As Integer = 1

            If count = c Then
                Dim dr As DataRow

                dr = PartnerTable.NewRow
                dr("Ammount") = total
                dr("AccountSysCode") = PartnerList.Rows(0).Item("AccountSysCode")
                dr("Comment") = Comment
                dr("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                PartnerTable.Rows.Add(dr)
            Else

                Dim dr As DataRow
                For Each prdr As DataRow In PartnerList.Rows
                    dr = PartnerTable.NewRow
                    totalPerParter = prdr("StockPer") * total
                    ' c reaches count only on the last partner, which takes the remainder instead
                    ' of its own share.
                    dr("Ammount") = IIf(count = c, restPayProblem, totalPerParter)
                    restPayProblem = restPayProblem - totalPerParter
                    dr("AccountSysCode") = prdr("AccountSysCode")
                    dr("Comment") = Comment
                    dr("MoeinAccountID") = AppVar.FirstFundMoeinCode106
                    PartnerTable.Rows.Add(dr)
                    c = c + 1
                Next
            End If

        End If

    End Sub
End Class
