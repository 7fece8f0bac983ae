' Shows and saves the opening-balance document for checks received, with one grid for the checks
' and one for the partner shares. SetData must run first: it fills the lookups, creates a locked
' DocumentCls and, if the document already has a code, loads its rows into the two tables. Each
' DataRow is tied to its document row through DocRowCTRL. The Handled column marks a DataRow that
' already has a document row. Saving copies the tables back into the document: deleted checks are
' dropped, edited and new checks are written, and partner rows are rebuilt from the check total
' before the document is saved. Option Compare Text makes string comparisons in the file ignore
' case.
Option Compare Text

Imports System.Threading
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.Utils
Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.MyMsg

Public Class CheckInLictDocOB
#Region "public variables"
    ''' <summary>
    ''' CheckTable backs CheckGrid and PartnerTable backs PartnerGrid. They are built in the
    ''' constructor and then cleared and refilled for each document.
    ''' </summary>
    Private CheckTable, PartnerTable As DataTable
    ''' <summary>
    ''' Partner list that SetPartnerAmount splits the check total across, using each row's StockPer.
    ''' LoadPartnerCMB fetches it when SetData was given Nothing.
    ''' </summary>
    Public PartnerList As DataTable
    Private Document As DocumentCls
    Public MoeinPartnerList As DataTable
    Public PersonList As DataTable
    ''' <summary>
    ''' Passed to the DocumentCls constructor when SetData creates the document.
    ''' </summary>
    Private OpeningMoeinCode As Integer = AppVar.CheckInMoeinCode
    ''' <summary>
    ''' Set in SetData from a resource text plus the project name, and reused for the document and
    ''' for every partner row that SetPartnerAmount generates.
    ''' </summary>
    Private Comment As String = ""
#End Region
    ''' <summary>
    ''' The tables are built before binding, so the grids show the columns defined here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MakeMainTable()
        MakePartnerTable()
        CheckGrid.DataSource = CheckTable
        PartnerGrid.DataSource = PartnerTable
    End Sub
    ''' <summary>
    ''' A new row's Handled defaults to False, meaning it has no document row yet.
    ''' </summary>
    Private Sub MakePartnerTable()
        PartnerTable = New DataTable
        Dim myCol As New DataColumn("Comment", GetType(String))
        myCol.DefaultValue = DBNull.Value
        PartnerTable.Columns.Add(myCol)

        myCol = New DataColumn("AccountSysCode", GetType(Integer))
        PartnerTable.Columns.Add(myCol)

        myCol = New DataColumn("Ammount", GetType(Decimal))
        PartnerTable.Columns.Add(myCol)
        myCol = New DataColumn("MoeinAccountID", GetType(Integer))
        PartnerTable.Columns.Add(myCol)

        myCol = New DataColumn("Handled", GetType(Boolean))
        myCol.DefaultValue = False
        PartnerTable.Columns.Add(myCol)

    End Sub

    ''' <summary>
    ''' Column names here are the keys that the fill and read-back methods use for each check field.
    ''' </summary>
    Private Sub MakeMainTable()
        CheckTable = New DataTable
        Dim myCol As New DataColumn("Comment", GetType(String))
        myCol.DefaultValue = DBNull.Value
        CheckTable.Columns.Add(myCol)

        ' In Gregorian mode CheckDate holds Date values. Otherwise it holds the local calendar
        ' date as text, which SetFormatDate masks and IsDataRowValid checks.
        If PelvaVel.LocalSets.MYDate.MiladiDate Then
            myCol = New DataColumn("CheckDate", GetType(Date))
            CheckTable.Columns.Add(myCol)
        Else
            myCol = New DataColumn("CheckDate", GetType(String))
            CheckTable.Columns.Add(myCol)
        End If

        myCol = New DataColumn("BankName", GetType(String))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("CheckSerial", GetType(String))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("AccountNo", GetType(String))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("Ammount", GetType(Decimal))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("SayadiCode", GetType(String))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("BeHesabBank", GetType(Integer))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("Owner", GetType(Integer))
        CheckTable.Columns.Add(myCol)

        myCol = New DataColumn("IsTransferred", GetType(Boolean))
        CheckTable.Columns.Add(myCol)

        ' Set to True once the row is linked to a CheckInDocRow, so SaveDocumentData does not add
        ' it to the document a second time.
        myCol = New DataColumn("Handled", GetType(Boolean))
        myCol.DefaultValue = False
        CheckTable.Columns.Add(myCol)

    End Sub
    Private Sub SetACCDataSources()
        BelongToCMB.DataSource = PersonList
        BelongToCMB.DisplayMember = "Title"
        BelongToCMB.ValueMember = "AccountSysCode"

        ' Which lookup field takes focus comes from a stored setting, with "Title" as the default.
        Dim strFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim strPopUpFormName As String = "DocFormAccountCMBLookupGrid"

        Dim AccountExplorerGridLookUpEditRepositoryCustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(BelongToCMB, strFocusField)
        AccountExplorerGridLookUpEditRepositoryCustomizer.LoadLayout(strPopUpFormName)
        AccountExplorerGridLookUpEditRepositoryCustomizer.SetDefaultSettings()
    End Sub

    ''' <summary>
    ''' Only the text-based local calendar needs a regex edit mask on the date column. The
    ''' Date-typed column keeps its default editor.
    ''' </summary>
    Private Sub SetFormatDate()
        PublicTools.CustomizeGridApearence(CheckGrid)
        If PelvaVel.LocalSets.MYDate.MiladiDate Then
        Else
            Me.GridDateEditor.Mask.MaskType = MaskType.RegEx
            Me.GridDateEditor.Mask.EditMask = PelvaVel.LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            Me.DateCol.ColumnEdit = Me.GridDateEditor
        End If
    End Sub

    ''' <summary>
    ''' Any error stops the loop and is swallowed, so the bank combo keeps whatever names were added
    ''' before the failure.
    ''' </summary>
    Private Sub FillBankName()
        Try

            For Each DRBank As DataRow In CheckInDocRow.BankList().Rows
                Me.BankListCmb.Items.Add(DRBank("BankName"))
            Next
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub LoadPartnerCMB()
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners()
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        Dim strFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim strPopUpFormName As String = "DocFormAccountCMBLookupGrid"

        Dim RepoCustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, strFocusField)
        RepoCustomizer.LoadLayout(strPopUpFormName)

    End Sub

    ''' <summary>
    ''' Unlike the other lookups, this one uses AccountId rather than AccountSysCode as its value.
    ''' </summary>
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim strFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim strPopUpFormName As String = "DocFormAccountCMBLookupGrid"

        Dim RepoCustomizer As New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, strFocusField)
        RepoCustomizer.LoadLayout(strPopUpFormName)
    End Sub

    ''' <summary>
    ''' Callers must run this before saving, because it creates Document. It always returns 1.
    ''' </summary>
    Public Function SetData(ByVal projectId As Integer, ByVal projectName As String, ByVal personListTable As DataTable _
                            , ByVal partnerListTable As DataTable, ByVal moeinPartnerListTable As DataTable) As Object
        PersonList = personListTable
        PartnerList = partnerListTable
        Me.MoeinPartnerList = moeinPartnerListTable
        ' A project id of -1 is passed on as 0.
        If projectId = -1 Then
            projectId = 0
        End If
        SetACCDataSources()
        FillBankName()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        SetFormatDate()
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObCheckInComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Document.Lock = True
        ' Rows left from an earlier call are cleared before the document's own rows are loaded.
        DeleteRowsOfTables()
        ' A positive DocCode means the document already exists, so its rows are converted and
        ' loaded into the tables. Otherwise the grids start empty.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Empties each grid by repeatedly deleting the row at handle 0.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim pcnt = PartnerView.RowCount
        For i = 0 To pcnt
            PartnerView.DeleteRow(0)
        Next
        Dim iCnt = CheckView.RowCount
        For i = 0 To iCnt
            CheckView.DeleteRow(0)
        Next
    End Sub

    ''' <summary>
    ''' Loads each check and person row of the document into a new DataRow. It links the two both
    ''' ways through DocRowCTRL and the Handled flag.
    ''' </summary>
    Private Sub PrepareTable()
        Dim TempCol = New Collection
        Dim TmpPartners = New Collection

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, TempCol)
        Dim TempCheck As CheckInDocRow
        For Each TempCheck In TempCol
            Dim dr As DataRow = CheckTable.NewRow
            TempCheck.DocRowCTRL = dr
            FillRowFromCheckRow(TempCheck)
            CheckTable.Rows.Add(dr)
        Next

        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, TmpPartners)
        For Each NewRowItem As DocRowCls In TmpPartners
            Dim NewPartnerRow = PartnerTable.NewRow
            NewRowItem.DocRowCTRL = NewPartnerRow
            FillRowFromPartnerRow(NewRowItem)
            PartnerTable.Rows.Add(NewPartnerRow)
        Next
    End Sub

    ''' <summary>
    ''' Only the text date of the local calendar is checked, and failure is reported by the
    ''' exception. The offending row is focused before the exception is rethrown, so the user sees
    ''' which check is wrong.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not PelvaVel.LocalSets.MYDate.MiladiDate Then
                Call PelvaVel.LocalSets.MYDate.IsitShamsiDate(myTools.NullFilter(DR("CheckDate"), ""), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Finds the grid handle whose DataRow is the same object as DR and focuses it. A row that is
    ''' not shown leaves the focus unchanged.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i = 0 To CheckView.RowCount - 1
            If ReferenceEquals(CheckView.GetDataRow(i), DR) Then
                CheckView.FocusedRowHandle = i
            End If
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
        DR("IsTransferred") = CR.IsTransferred
        DR("Owner") = CR.Belongto
        ' In Gregorian mode the stored date is converted with CCDate to suit the Date column.
        ' Otherwise it is copied as it is.
        DR("CheckDate") = IIf(PelvaVel.LocalSets.MYDate.MiladiDate, PelvaVel.LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)
        ' Marks the row as linked, so a later save updates this document row instead of adding
        ' another.
        CR.DocRowCTRL("Handled") = True
    End Sub

    Private Sub FillRowFromPartnerRow(ByVal CR As DocRowCls)
        Dim DataRow1 As DataRow = CR.DocRowCTRL
        DataRow1!MoeinAccountID = CR.MoeinAccountCode
        DataRow1!Ammount = CR.Amount
        DataRow1!AccountSysCode = CR.AccountCode
        DataRow1!Comment = CR.Comment
        CR.DocRowCTRL("Handled") = True
    End Sub

    ''' <summary>
    ''' Tables are copied into the document first, then it is saved. When SaveDocument returns
    ''' False, Exit Sub skips the partner refresh below. After a success or a caught exception the
    ''' partner grid is rebuilt from the current checks.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim tempLoader = Loading.Show(Me)
        Try

            SaveDocumentData()
            If Not SaveDocument() Then
                Exit Sub
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(tempLoader)
        End Try
        SetPartnerAmount()
    End Sub

    ''' <summary>
    ''' Returns False only when the document has no rows and the user declines to go on.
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
    ''' Returns True only after a successful save. Any caught error leaves the function's default
    ''' False.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            ' The document is kept locked. It is unlocked only for the save and locked again
            ' afterwards, also when the save fails.
            Document.SetLock(False)
            Try
                Document.Save(True)
            Finally
                Document.SetLock(True)
            End Try

            Call MyMsgBox(My.Resources.DataSavedSuccessfully, MsgBoxStyle.OkOnly, "", Nothing, "")
            SaveDocument = True
        Catch EREX As DocRowCls.EXPErrorInDocRowException
            Dim docrow = EREX.DocRow
            If Document.ExistRow(docrow) Then
                If docrow.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    docrow.DocRowCTRL.RowError = EREX.Message
                    FocusDatarowInGrid(docrow.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, docrow.ToString & vbNewLine & EREX.Message, "")
            Exit Function
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Ctrl+Delete removes the focused check. The DataRow becomes Deleted or Detached, which
    ''' CheckTableValues then turns into a document deletion.
    ''' </summary>
    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckGrid.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And Me.CheckView.FocusedRowHandle >= 0 Then
            Me.CheckView.DeleteRow(Me.CheckView.FocusedRowHandle)

        End If
    End Sub
    ''' <summary>
    ''' The order of steps matters. Validation and deletion come first, then existing checks are
    ''' updated, then new checks are added, then partner rows are rebuilt and synced.
    ''' </summary>
    Private Sub SaveDocumentData()
        Dim TempCol As Collection
        ' This throws on the first bad date, before anything in the document has been changed.
        CheckTableValues()
        TempCol = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, TempCol)
        Dim tmpRow As CheckInDocRow
        For Each tmpRow In TempCol
            FillCheckFromItsCtrl(tmpRow)
        Next
        ' DataRows not yet Handled are new checks, so each one gets a new CheckInDocRow.
        For Each DR As DataRow In CheckTable.Rows
            If DR("Handled") <> True Then
                Dim CR = New CheckInDocRow
                CR.DocRowCTRL = DR
                FillCheckFromItsCtrl(CR)
                Document.AddRow(CR)
            End If
        Next
        ' Rebuilds PartnerTable from the new check total before it is matched against the
        ' document's person rows.
        SetPartnerAmount()
        TempCol = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, TempCol)
        Dim pcode As Integer = 0
        Dim Exist As Boolean = False
        ' Partners are matched by AccountSysCode. A match has its amount, comment and account
        ' updated as an outgoing amount, and a partner with no match is added as a new person row.
        For Each dr As DataRow In PartnerTable.Rows
            pcode = dr!AccountSysCode
            Exist = False
            For Each item As DocRowCls In TempCol
                If pcode = item.AccountCode Then
                    Exist = True
                    item.AmountOut = dr!Ammount
                    item.Comment = dr!Comment
                    item.MoeinAccountCode = dr!MoeinAccountID
                    item.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

                End If
            Next
            If Not Exist Then
                Dim NR As New DocRowCls
                NR.MoeinAccountCode = dr!MoeinAccountID
                NR.AccountCode = dr!AccountSysCode
                NR.AmountOut = dr!Ammount
                NR.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                NR.Comment = dr!Comment
                Document.AddRow(NR)
            End If
        Next
        DeleteOldPartner()
    End Sub

    ''' <summary>
    ''' Person rows whose account no longer appears in PartnerTable are flagged MarkForDelete rather
    ''' than removed.
    ''' </summary>
    Private Sub DeleteOldPartner()
        Dim TempCol = New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, TempCol)
        Dim Exist As Boolean = False
        For Each item As DocRowCls In TempCol
            Exist = False
            For Each dr As DataRow In PartnerTable.Rows
                If item.AccountCode = dr!AccountSysCode Then
                    Exist = True
                End If
            Next
            If Not Exist Then
                item.MarkForDelete = True
            End If
        Next
    End Sub
    Private Sub FillCheckFromItsCtrl(ByVal CR As CheckInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.ACCNo = myTools.NullFilter(DR("AccountNo"), "")
        CR.Amount = myTools.NullFilter(DR("Ammount"), 0)
        CR.BankName = myTools.NullFilter(DR("BankName"), "")
        CR.SerialNo = myTools.NullFilter(DR("CheckSerial"), 0)
        CR.CheckComment = myTools.NullFilter(DR("Comment"), "")
        ' The date is converted to the database form from whichever calendar the column holds.
        CR.CheckDate = PelvaVel.LocalSets.MYDate.ConvertToDBDate(DR("CheckDate"))
        CR.SayadiCode = myTools.NullFilter(DR("SayadiCode"), "")
        CR.Belongto = myTools.NullFilter(DR("Owner"), 0)
        CR.BankAccountCode = myTools.NullFilter(DR("BeHesabBank"), 0)
        CR.IsTransferred = myTools.NullFilter(DR("IsTransferred"), False)
        CR.DocRowCTRL("Handled") = True


    End Sub

    ''' <summary>
    ''' Validates every remaining check, then handles checks whose DataRow was deleted. A row with a
    ''' nonzero DetailCode is kept and flagged MarkForDelete, while one without is removed from the
    ''' document.
    ''' </summary>
    Private Sub CheckTableValues()
        For Each dr As DataRow In CheckTable.Rows
            If dr.RowState <> DataRowState.Deleted Then
                IsDataRowValid(dr)
            End If
        Next

        ' Rows to remove are gathered first and removed after the loop, so Document.DocRows is not
        ' changed while it is being enumerated.
        Dim ColWillBeDeleted As New Collection
        For Each item As DocRowCls In Document.DocRows
            If item.Type = DocRowCls.DocRowTypeCst.CheckIn AndAlso item.DocRowCTRL IsNot Nothing Then
                If item.DocRowCTRL.RowState = DataRowState.Deleted Or item.DocRowCTRL.RowState = DataRowState.Detached Then
                    If item.DetailCode <> 0 Then
                        item.MarkForDelete = True
                    Else
                        ColWillBeDeleted.Add(item)
                    End If
                End If
            End If
        Next
        For Each item As DocRowCls In ColWillBeDeleted
            Document.RemoveRow(item)

        Next
        ' Commits the deletions, so the loops in SaveDocumentData see only the remaining rows.
        CheckTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Deleted rows are skipped and a null amount counts as 0. For example, checks of 400, null and
    ''' 600 give 1000.
    ''' </summary>
    Private Function TotalAmountMainTable() As Decimal
        Dim total As Decimal = 0
        If CheckTable.Rows.Count > 0 Then
            For Each dr As DataRow In CheckTable.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    total += myTools.NullFilter(dr("Ammount"), 0)
                End If
            Next
        End If
        Return total
    End Function

    ''' <summary>
    ''' The partner grid is always emptied first. A total of zero or less leaves it empty.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim k As Integer = PartnerView.RowCount
        For i = 0 To k
            PartnerView.DeleteRow(0)
        Next
        Dim total As Decimal = TotalAmountMainTable()
        Dim Part_PerAmount As Decimal = 0
        Dim remain As Decimal = total
        If total <= 0 Then
            Exit Sub
        End If
        Dim CNT = PartnerList.Rows.Count
        Dim C As Integer = 1
        ' With a single partner, that partner gets the whole total, whatever its StockPer.
        If CNT = C Then
            Dim drp As DataRow = PartnerTable.NewRow
            drp!Ammount = total
            drp!AccountSysCode = PartnerList.Rows(0).Item("AccountSysCode")
            drp!Comment = Comment
            drp!MoeinAccountID = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(drp)
            Exit Sub
        End If
        ' Each partner gets StockPer times the total, but the last one gets whatever is left, so
        ' the shares always add up to the total. For example, a total of 1000 with shares 0.333,
        ' 0.333 and 0.334 gives 333, 333 and then the remaining 334.
        For Each dr As DataRow In PartnerList.Rows
            Dim DRP As DataRow = PartnerTable.NewRow
            Part_PerAmount = dr("StockPer") * total
            DRP!Ammount = IIf(CNT = C, remain, Part_PerAmount)
            remain -= Part_PerAmount
            DRP!AccountSysCode = dr("AccountSysCode")
            DRP!Comment = Comment
            DRP!MoeinAccountID = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(DRP)
            C += 1
        Next

    End Sub
End Class
