' Builds the opening inventory-balance document for a project and splits its value among partners.
' SetData creates the invoice and the locked document, binds the partner lookups and, when a
' document already exists, loads its partner rows into PartnerTable. On save, the invoice's
' opening remain is created first. SaveDocumentData then writes one stock row carrying the invoice
' total as an in-amount, rebuilds the partner shares and syncs them into out-amount rows, marking
' rows of partners no longer listed for deletion. SaveDocument persists everything and links the
' invoice to the stock row. Grid, editor and popup handlers keep the goods grid usable while
' editing.
Option Compare Text
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Text
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraVerticalGrid.ViewInfo
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.myTools
Imports System.Linq
Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private GoodField As String = ""
    Private GoodPartCodeField As String = ""
    Private SerialNoField As String = ""
    Private DateExpireField As String = ""
    Private BarCodeFiled As String = ""
    Private GoodSysCodeField As String = ""
    Private AllHeaderField As New Collection
    Public CurID As Integer = 0
    Public KindOfRemain As Integer = 0
    ''' <summary>
    ''' Last integer picked in the good lookup; 0 means none. GoodCmbEditor_EditValueChanged sets it
    ''' and the Insert key handler reuses it.
    ''' </summary>
    Public EV As Integer = 0
    ''' <summary>
    ''' Passed to the DocumentCls constructor in SetData to pick the opening-stock document.
    ''' </summary>
    Dim OpeningMoeinCode As Integer = AppVar.RemainStockMoeinCode75
    ''' <summary>
    ''' Built in SetData from the resource text plus the project name; reused for the document, the
    ''' invoice and every generated row.
    ''' </summary>
    Dim Comment As String = ""

    ''' <summary>
    ''' Flags a filled row when another row has the same good code and serial, and clears the flag
    ''' otherwise. For example, rows (5, X) and (5, X) are both flagged, while (5, Y) is not. Every
    ''' pair is compared, so the cost grows with the square of the row count. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub CheckDuplicate()
        If Not ProgramSetting.Invoice.CheckDuplicateInFactor Then Exit Sub
        Try
            ' Runs only when the invoice setting for checking duplicates is on.
            For i As Integer = 0 To Invoice.InvoiceBody.Rows.Count - 1
                Dim CurrentRow As DataRow = Invoice.InvoiceBody.Rows(i)
                Dim IsDuplicate As Boolean = False
                For j As Integer = 0 To Invoice.InvoiceBody.Rows.Count - 1
                    If Not i = j Then
                        Dim OtherRow As DataRow = Invoice.InvoiceBody.Rows(j)
                        If IsRowFilled(Nothing, CurrentRow) And RowGoodCode(Nothing, CurrentRow) = RowGoodCode(Nothing, OtherRow) And RowGoodSerial(Nothing, CurrentRow) = RowGoodSerial(Nothing, OtherRow) Then
                            AddError(My.Resources.DuplicateGoodInFactorError, 0, CurrentRow)
                            IsDuplicate = True
                            Exit For
                        End If
                    End If
                Next
                ' Clearing here removes a flag left over from an earlier duplicate that has since
                ' been edited away.
                If Not IsDuplicate Then RemoveError(My.Resources.DuplicateGoodInFactorError, 0, CurrentRow)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadFormSetting()
    End Sub

    ''' <summary>
    ''' Returns True as soon as any invoice row has a non-null GoodSysCode, and False for an empty
    ''' table.
    ''' </summary>
    Private Function HasNotNullRow() As Boolean
        For Each DR As DataRow In Invoice.InvoiceBody.Rows
            If DR("GoodSysCode") IsNot DBNull.Value Then Return True
        Next
        Return False
    End Function

    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            ' Opens the editor in the newly focused cell so typing goes straight into it.
            MainGridView.ShowEditor()
            e.FocusedColumn.View.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGrid_GotFocus(sender As Object, e As EventArgs) Handles MainGrid.GotFocus
        Try
            ' Auto-focusing the new-row good cell happens only while the view has at most one row,
            ' so moving around a filled grid is not interrupted.
            If MainGridView.RowCount > 1 Then Exit Sub
            FocusRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FocusRow()
        MainGrid.Focus()
        ActiveNewrowGood()
    End Sub

    ''' <summary>
    ''' Any exception, such as reading Visible on a column that is not found, yields False instead
    ''' of propagating.
    ''' </summary>
    Private Function IsColAvailable(ColName As String, Optional MustVisible As Boolean = False) As Boolean
        Try
            If MustVisible Then Return MainGridView.Columns(ColName).Visible
            Return MainGridView.Columns(ColName) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub goodcmbeditor_keyup(sender As Object, e As KeyEventArgs) Handles GoodCmbEditor.KeyUp
        ' Insert restores the last good chosen (EV) before opening the popup, so the same good can
        ' be picked again quickly.
        If e.KeyValue = Keys.Insert Then
            Dim Editor As DevExpress.XtraEditors.GridLookUpEdit = CType(sender, DevExpress.XtraEditors.GridLookUpEdit)
            If EV <> 0 Then Editor.EditValue = EV
            Editor.ShowPopup()
        End If
    End Sub

    Private Sub GoodCmbEditor_EditValueChanged(sender As Object, e As EventArgs) Handles GoodCmbEditor.EditValueChanged
        Try
            Dim Editor As DevExpress.XtraEditors.GridLookUpEdit = CType(sender, DevExpress.XtraEditors.GridLookUpEdit)
            OldGoodTitle = Editor.Text
            ' A null or non-numeric value makes CInt throw, and the Catch resets EV to 0, so
            ' Insert then opens the popup without a preset value.
            EV = CInt(Editor.EditValue)
        Catch ex As Exception
            EV = 0
        End Try
    End Sub

    Private Sub GridLayoutManagerCTRL2_PropertyChanged() Handles GridLayoutManagerCTRL2.PropertyChanged
        GridSetting()
    End Sub

    Private Sub GoodCmbEditor_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles GoodCmbEditor.CloseUp
        Dim PopupCtrl As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupForm As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = CType(PopupCtrl.PopupWindow, DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        ' The width the user left the popup at is kept for the next opening.
        GoodCmbPopupWidth = PopupForm.Width
        For i As Integer = 0 To GoodCmbEditor.View.Columns.Count - 1
            ' Each column's filter is removed so the next popup starts unfiltered.
            GoodCmbEditor.View.ActiveFilter.Remove(GoodCmbEditor.View.Columns(i))
        Next
    End Sub

    Private Sub GoodCmbEditor_Popup(sender As Object, e As EventArgs) Handles GoodCmbEditor.Popup
        Dim PopupCtrl As DevExpress.Utils.Win.IPopupControl = CType(sender, DevExpress.Utils.Win.IPopupControl)
        Dim PopupForm As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = CType(PopupCtrl.PopupWindow, DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm)
        ' Widths under 200, including the initial 0, open at 400; otherwise the remembered width
        ' is used.
        PopupForm.Width = CInt(IIf(GoodCmbPopupWidth < 200, 400, GoodCmbPopupWidth))
    End Sub

    Private Sub MainGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        Try
            Dim DR As DataRow = MainGridView.GetFocusedDataRow()
            ' A value typed as "=total" in the fee column is turned into a unit fee by dividing by
            ' the row's quantity and rounding through FormatCurrency. For example, "=1000" with a
            ' quantity of 4 gives 250. A division by zero or a bad number is swallowed and the
            ' typed value stays.
            If e.Value.ToString().StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower() = "fee" Then e.Value = CDbl(FormatCurrency(e.Value.ToString().Remove(0, 1) / DR("Quantity")))
            ' Same rule for quantity, with no currency rounding: "=1000" with a fee of 250 gives 4.
            If e.Value.ToString().StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower() = "quantity" Then e.Value = CDec(e.Value.ToString().Remove(0, 1) / DR("Fee"))
        Catch ex As Exception
        End Try
    End Sub

#Region "Load"
    Public Sub New()

        ' این فراخوانی توسط طراح فرم مورد نیاز است.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MakePartnerTable()
        PartnerGrid.DataSource = PartnerTable
    End Sub

    ''' <summary>
    ''' Column names, including the spelling "Ammount", must match the ones read by the fill, save
    ''' and split methods. Handled defaults to False and becomes True once a row is filled from a
    ''' document row.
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
    Private Sub LoadPartnerCMB()
        ' Partners are fetched from OpeningBalanceCls only when SetData did not supply a list.
        If PartnerList Is Nothing Then PartnerList = OpeningBalanceCls.GetPartners
        PartnerCMB.DataSource = PartnerList
        PartnerCMB.DisplayMember = "Title"
        PartnerCMB.ValueMember = "AccountSysCode"
        ' The focus field comes from the stored setting, defaulting to "Title", and the lookup
        ' grid layout is restored by its saved name.
        Dim DocFormAccountCmbFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim gcus = New Customizer.GridLookUpEditRepositoryCustomizer(PartnerCMB, DocFormAccountCmbFocusField)
        gcus.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub
    Private Sub LoadMoeinPartnersAccount()
        MoeinPartnerCMB.DataSource = MoeinPartnerList
        MoeinPartnerCMB.DisplayMember = "Title"
        MoeinPartnerCMB.ValueMember = "AccountId"
        Dim DocFormAccountCmbFocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim gcus = New Customizer.GridLookUpEditRepositoryCustomizer(MoeinPartnerCMB, DocFormAccountCmbFocusField)
        gcus.LoadLayout("DocFormAccountCMBLookupGrid")
    End Sub

    ''' <summary>
    ''' Call order matters. The lists must be stored before LoadPartnerCMB, because it only fetches
    ''' its own list when none is set. The invoice and document must exist before the document's
    ''' rows are read. A project id of -1 is treated as 0. The return value is always 1.
    ''' </summary>
    Public Function SetData(projectId As Integer, projectName As String, partnerList As DataTable, moeinPartnerList As DataTable)

        Me.PartnerList = partnerList
        Me.MoeinPartnerList = moeinPartnerList

        If projectId = -1 Then projectId = 0
        Invoice = New InvoiceCls(projectId, projectName, True, Nothing)
        Invoice.Type = InvoiceCls.InvoiveTypeCST.Buy
        Form_Load()
        LoadPartnerCMB()
        LoadMoeinPartnersAccount()
        Document = New DocumentCls(projectId, OpeningMoeinCode, "")
        Comment = My.Resources.ObGoodsRemainComment & projectName
        Document.Comment = Comment
        Document.DocDate = AppVar.StartYearDate
        Invoice.InvoiceDate = AppVar.StartYearDate
        Invoice.Comment = Comment
        ' The document stays locked outside of SaveDocument, which unlocks it only around the
        ' actual save.
        Document.Lock = True
        DeleteRowsOfTables()
        ' A positive DocCode means an opening document already exists, so its partner rows are
        ' converted and shown instead of starting empty.
        If Document.DocCode > 0 Then
            Document.Convert()
            PrepareTable()
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Deletes the row at handle 0 repeatedly, once for each row counted at the start plus one
    ''' more. The count is taken before deleting because it shrinks with each deletion.
    ''' </summary>
    Private Sub DeleteRowsOfTables()
        Dim f As Integer = PartnerView.RowCount
        For i As Integer = 0 To f
            PartnerView.DeleteRow(0)
        Next

    End Sub
    ''' <summary>
    ''' Each document row in the partner account gets a new PartnerTable row, linked through
    ''' DocRowCTRL so the grid row and the document row refer to each other.
    ''' </summary>
    Private Sub PrepareTable()
        Dim DR As DataRow
        Dim Doc106 As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, Doc106)
        For Each CR As DocRowCls In Doc106
            DR = PartnerTable.NewRow()
            CR.DocRowCTRL = DR
            FillRowFromPartnerRow(CR)
            PartnerTable.Rows.Add(DR)
        Next


    End Sub

    ''' <summary>
    ''' When MYDate.MiladiDate is False, the row's CheckDate (null read as an empty string) is
    ''' checked with IsitShamsiDate. Any exception reaches the caller; otherwise the result is True.
    ''' </summary>
    Private Function IsDataRowValid(DR As DataRow) As Boolean
        Try

            If MYDate.MiladiDate = False Then MYDate.IsitShamsiDate(DataTools.NullFilter(DR("CheckDate"), ""), True)
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same as FillRowFromPartnerRow, but without setting MoeinAccountID.
    ''' </summary>
    Private Sub FillRowFromCheckRow(CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL

        DR("Ammount") = CR.Amount
        DR("Comment") = CR.Comment
        DR("AccountSysCode") = CR.AccountCode

        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub
    Private Sub FillRowFromPartnerRow(CR As DocRowCls)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("MoeinAccountID") = CR.MoeinAccountCode
        DR("Ammount") = CR.Amount
        DR("AccountSysCode") = CR.AccountCode
        DR("Comment") = CR.Comment
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

#End Region

#Region "Save"
    ''' <summary>
    ''' On a failed validation the method exits through Finally and skips SetPartnerAmount. The
    ''' document is saved even when CreateOpeningRemain returns False, but its stock and partner
    ''' rows are then left unchanged. After a successful save the invoice is reset for the same
    ''' project, and the partner split is recomputed unless the method exited early.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim la = Loading.Show(Me)
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            If Invoice.CreateOpeningRemain(AutoInventoryChk.Checked) Then
                SaveDocumentData()
            End If

            If Not SaveDocument() Then Exit Sub

            Invoice = New InvoiceCls(Invoice.ProjectID, Invoice.ProjectName, True, Nothing)

        Catch ex As Exception

            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(la)
        End Try
        SetPartnerAmount()

    End Sub
    Private Function IsValidateDoc() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsg.MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True only after a complete save. Both Catch paths relock the document, report the
    ''' error and fall through to return False.
    ''' </summary>
    Private Function SaveDocument() As Boolean
        Try
            Document.SetLock(False)

            Document.Save(True)
            Dim DR As Collection = New Collection

            Document.GetSpecialDocRowWithMoeinCode(AppVar.RemainStockMoeinCode75, DR)
            If DR.Count > 0 Then
                For Each RE As DocRowCls In DR
                    ' When several stock rows exist, the loop leaves the last row's DetailCode on
                    ' the invoice.
                    Invoice.FK_DocsysCode = RE.DetailCode
                Next
                Invoice.UpdateDocSysCode()

            End If
            Document.SetLock(True)
            MyMsg.MyMsgBox(My.Resources.DataSavedSuccessfully)
            Return True
        Catch exd As DocRowCls.EXPErrorInDocRowException
            Dim DRC = exd.DocRow
            If Document.ExistRow(DRC) Then
                ' Only CheckIn rows still in the document get the error message attached to their
                ' grid row.
                If DRC.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DRC.DocRowCTRL.RowError = exd.Message
                End If
            End If
            Document.SetLock(True)
            MyMsg.MyErrorMsgBox(My.Resources.NotSaved, DRC.ToString & vbCrLf & exd.Message)
        Catch ex As Exception
            Document.SetLock(True)
            MyMsg.MyErrorMsgBox(ex, My.Resources.NotSaved, False)
        End Try
    End Function

    ''' <summary>
    ''' The stock row is filled or created before the partner split, because SetPartnerAmount reads
    ''' the invoice total. Partner table rows are matched to existing partner-account document rows
    ''' by AccountCode and then updated as out-amounts. Unmatched partners get new rows, and
    ''' DeleteOldPartner then marks rows whose partner is gone.
    ''' </summary>
    Private Sub SaveDocumentData()

        Dim DR2 As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.RemainStockMoeinCode75, DR2)
        If DR2.Count > 0 Then
            For Each RE As DocRowCls In DR2
                FillFromItsCtrl(RE)
            Next
        Else
            Dim IN1 As New DocRowCls
            FillFromItsCtrl(IN1)
            Document.AddRow(IN1)
        End If
        SetPartnerAmount()

        Dim Doc106 As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, Doc106)
        Dim AccountCode As Integer = 0
        Dim Flag As Boolean = False

        For Each RE As DataRow In PartnerTable.Rows
            AccountCode = CInt(RE("AccountSysCode"))
            Flag = False
            For Each doc As DocRowCls In Doc106
                If AccountCode = doc.AccountCode Then
                    Flag = True
                    doc.AmountOut = CDec(RE("Ammount"))
                    doc.Comment = CStr(RE("Comment"))
                    doc.MoeinAccountCode = CInt(RE("MoeinAccountID"))
                    doc.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If
            Next
            If Not Flag Then
                Dim NewDoc As New DocRowCls
                NewDoc.MoeinAccountCode = CInt(RE("MoeinAccountID"))
                NewDoc.AccountCode = CInt(RE("AccountSysCode"))
                NewDoc.AmountOut = CDec(RE("Ammount"))
                NewDoc.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                NewDoc.Comment = CStr(RE("Comment"))
                Document.AddRow(NewDoc)
            End If
        Next

        DeleteOldPartner()
    End Sub
    Private Sub DeleteOldPartner()
        Dim Doc106 As New Collection
        Document.GetSpecialDocRowWithMoeinCode(AppVar.FirstFundMoeinCode106, Doc106)
        Dim exist As Boolean = False
        For Each doc As DocRowCls In Doc106
            exist = False
            For Each RE As DataRow In PartnerTable.Rows
                ' AccountCode is compared with an Object column value, which VB converts to an
                ' integer before comparing.
                If doc.AccountCode = RE("AccountSysCode") Then exist = True
            Next
            If Not exist Then doc.MarkForDelete = True
        Next

    End Sub
    ''' <summary>
    ''' Overwrites the row's amount, comment, accounts and direction so it mirrors the current
    ''' invoice total as an in-amount. The linked DataRow is read but not changed.
    ''' </summary>
    Private Sub FillFromItsCtrl(ByVal CR As DocRowCls)

        Dim DR As DataRow = CR.DocRowCTRL

        CR.Amount = Invoice.InvoiceAmount
        CR.Comment = Comment
        CR.AccountCode = AppVar.RemainStockAccountCode75
        CR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
        CR.MoeinAccountCode = AppVar.RemainStockMoeinCode75

    End Sub
    Private Function TotalAmountMainTable() As Decimal
        Return Invoice.InvoiceAmount
    End Function
    ''' <summary>
    ''' Clears the partner grid and rebuilds it from PartnerList. A total of zero or less leaves it
    ''' empty. A single partner gets the whole total; otherwise each partner gets StockPer times the
    ''' total, and the last one gets whatever remains. For example, with a total of 1000 and shares
    ''' of 0.3, 0.3 and 0.4, the rows are 300, 300 and 1000 - 600 = 400. The rows therefore always
    ''' add up exactly to the total.
    ''' </summary>
    Private Sub SetPartnerAmount()
        Dim f As Integer = PartnerView.RowCount
        For i As Integer = 0 To f
            PartnerView.DeleteRow(0)
        Next
        Dim TotalAmount As Decimal = TotalAmountMainTable()
        Dim TotalPartnerAmount As Decimal = 0
        Dim Remain As Decimal = TotalAmount
        If TotalAmount <= 0 Then Exit Sub
        If PartnerList.Rows.Count = 1 Then
            Dim DR As DataRow = PartnerTable.NewRow
            DR("Ammount") = TotalAmount
            DR("AccountSysCode") = PartnerList.Rows(0)("AccountSysCode")
            DR("Comment") = Comment
            DR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(DR)
            Exit Sub
        End If
        Dim rowCount = PartnerList.Rows.Count
        Dim rowNo = 1
        For Each RE As DataRow In PartnerList.Rows
            Dim DR As DataRow = PartnerTable.NewRow
            TotalPartnerAmount = RE("StockPer") * TotalAmount
            DR("Ammount") = IIf(rowCount = rowNo, Remain, TotalPartnerAmount)
            ' Remain is reduced after the amount is assigned, so the last row receives what was
            ' left before its own share is taken off.
            Remain -= TotalPartnerAmount
            DR("AccountSysCode") = RE("AccountSysCode")
            DR("Comment") = Comment
            DR("MoeinAccountID") = AppVar.FirstFundMoeinCode106
            PartnerTable.Rows.Add(DR)
            rowNo += 1
        Next

    End Sub
#End Region


    Private Sub NewRowbtn_Click(sender As Object, e As EventArgs) Handles NewRowbtn.Click
        ' Adds a new row and then moves focus to its good cell, ready for input.
        MakeNewRow(True)
        ActiveNewrowGood()
    End Sub

    Private Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        ' Reloads the goods list, passing True for both of RefreshGoods' arguments.
        RefreshGoods(True, True)
    End Sub

    Private Delegate Sub GoodChangedEventHandler()
    Private Delegate Sub GoodChangedNotNullEventHandler()
End Class
