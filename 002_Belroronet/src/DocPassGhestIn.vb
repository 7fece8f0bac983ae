' Shows and saves a document that settles installment (Ghest) rows with a cash amount, a bank or
' POS amount and a surcharge row. CustomShow creates the form and copies the document's currency
' rates. IniTialize then builds GhestTable, fills the bank lists and copies the document's rows
' into the controls and the grid. SabtBtn_Click checks that the payments balance and calls
' SaveDocumentData to write the controls back into Document, then saves the document. Each grid
' row is linked to its document row through DocRowCTRL, and its Handled flag tells existing
' installments apart from rows added in the grid. The shared CheckDoc tests whether a document's
' row layout fits the kinds of rows it counts.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.LocalSets.MYDate
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MyInput

Public Class DocPassGhestIn
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' Backing table of the grid, one row per installment. MakeDatatable builds it, PrepareTable
    ''' and EditDocBTN_Click fill it, and the total boxes and SaveDocumentData read it.
    ''' </summary>
    Dim GhestTable As DataTable
    ''' <summary>
    ''' Set only by PosCHK_CheckedChanged when the POS has a nonzero bank code; SaveDocumentData
    ''' attaches it to the bank row.
    ''' </summary>
    Dim PosCls As POS = Nothing
    ''' <summary>
    ''' Set by CustomShow; the advanced-document menu handler uses it to choose between reopening
    ''' non-modally and closing, or hiding and passing back a dialog result.
    ''' </summary>
    Private _NotShowModal As Boolean
    ''' <summary>
    ''' True when the form was opened read-only; FillBankName and SetBankDataSources load nothing in
    ''' this mode.
    ''' </summary>
    Dim ViewMode As Boolean
#Region "Globals"
    Public Document As DocumentCls
#End Region
#Region "Document Definition"
    Private Property PersonAccountCode As Integer
#End Region

#Region "Checkin System"
    ''' <summary>
    ''' Adds each BankName value from CheckInDocRow.BankList to BankListCmb; an exception is shown
    ''' in an error box rather than raised, so IniTialize carries on.
    ''' </summary>
    Private Sub FillBankName()
        If Not ViewMode Then
            Try
                For Each BNR As DataRow In CheckInDocRow.BankList.Rows
                    BankListCmb.Items.Add(BNR("BankName"))
                Next
            Catch ex As Exception
                MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

            End Try
        End If
    End Sub
#End Region

#Region "Transaction System"

    ''' <summary>
    ''' The order matters: bank data sources are bound before the saved default bank account is
    ''' assigned, and GhestTable must exist before PrepareTable adds rows to it. The totals are
    ''' computed last because they sum the grid rows. PrepareTable works from Doc, and Document is
    ''' set only after it.
    ''' </summary>
    Private Sub IniTialize(ByVal Doc As DocumentCls)
        SetBankDataSources()
        ' Loads the stored default bank account, using the current combo value as the fallback;
        ' PrepareTable then replaces it with the bank row's account if the document has one.
        BanksNameCMB.EditValue = MySetting.SqlGetSetting("Program.BankAccountcode", BankAccountCode.ToString)
        MakeDatatable()
        FillBankName()
        PrepareTable(Doc)
        Document = Doc
        GridControl1.DataSource = GhestTable
        FillGhestTotalBox()
        FillSurchargeTotalBox()
    End Sub

    ''' <summary>
    ''' Returns True only when the row count equals the known rows: the subject row, one Maliat and
    ''' one Avarez row when those invoice amounts are above 0, the CheckOut, Cash and Bank rows when
    ''' present, and all CheckIn rows. Example: subject with Maliat 50 and Avarez 0, a Bank row and
    ''' two CheckIn rows gives TotalRows 3, so the document needs exactly 5 rows.
    ''' </summary>
    Public Shared Function CheckDoc(ByVal Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count < 1 Then Return False

        Dim TotalRows As Integer = 0

        Dim GhestCheckInControlerCode As Integer = 0
        Dim CheckinTable As New Collection
        ' Falls back to the Subject2 row; a document with neither is rejected.
        Dim SubjectDoc As InvoiceDocRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Subject)
        If SubjectDoc Is Nothing Then SubjectDoc = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Subject2)
        If SubjectDoc Is Nothing Then Return False
        ' The invoice's FK_AccountSysCode is the controlling account, which the CheckOut row and
        ' the CheckIn rows are compared against.
        GhestCheckInControlerCode = SubjectDoc.Invoice.FK_AccountSysCode
        TotalRows = 1
        If SubjectDoc.Invoice.InvoiceAmountMaliat > 0 Then TotalRows += 1  'Maliat
        If SubjectDoc.Invoice.InvoiceAmountAvarez > 0 Then TotalRows += 1  'Avarez
        Dim CashDocRow As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut)
        Dim AanbashtiDocRow As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash)
        Dim BankDocRow As BankDocRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank)
        If CashDocRow IsNot Nothing Then
            TotalRows += 1
            ' A CheckOut row posted to any other account rejects the document.
            If GhestCheckInControlerCode <> CashDocRow.AccountCode Then Return False
        End If
        If AanbashtiDocRow IsNot Nothing Then TotalRows += 1
        If BankDocRow IsNot Nothing Then TotalRows += 1
        ' Fills CheckinTable with the document's CheckIn rows.
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, CheckinTable)
        For Each CHDR As CheckInDocRow In CheckinTable
            ' A Belongto of 0 or below is accepted; a positive value must equal the controlling
            ' account.
            If CHDR.Belongto > 0 And CHDR.Belongto <> GhestCheckInControlerCode Then Return False
        Next

        ' Any row of a kind not counted above makes the counts differ, so the document is
        ' rejected.
        If Doc.DocRows.Count = CheckinTable.Count + TotalRows Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Has three modes. View mode opens a read-only MDI child. NotShowModal opens an MDI child, or
    ''' focuses an open form that matches this one. Otherwise the form opens as a dialog owned by
    ''' the main form, and True is returned only when it closed with DialogResult OK, which
    ''' SabtBtn_Click sets after a save. The non-modal paths and caught exceptions fall through to
    ''' the Boolean default of False.
    ''' </summary>
    Public Shared Function CustomShow(Optional ByVal DocVar As DocumentCls = Nothing, Optional ByVal VMode As Boolean = False, Optional ByVal NotShowModal As Boolean = False) As Boolean
        Try
            Dim Frm As New DocPassGhestIn
            Frm.ViewMode = VMode
            Frm._NotShowModal = NotShowModal
            ' With no document, False is returned before any setup.
            If DocVar Is Nothing Then Return False
            ' Rates are copied before IniTialize; PrepareTable sets them again only for a document
            ' that has a DocCode above 0.
            SetCurrencyBaseRate(Frm, DocVar)
            ' Read-only mode hides the save button and the print and SMS checkboxes and locks
            ' every input control, including the grid and its new-item row.
            If VMode = True Then
                Frm.MdiParent = AppVar.MainMIDIForm
                Frm.ChildFormProperties = New FormTools.ChildFormProperties(Frm, FormTools.FormTypeEnum.MdiSizeable)
                Frm.IniTialize(DocVar)
                Frm.SabtBtn.Visible = False
                Frm.DateBox.Editable = False
                Frm.CommentBox.Properties.ReadOnly = True
                Frm.GridView1.OptionsBehavior.Editable = False
                Frm.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                Frm.PrintActivateChk.Visible = False
                Frm.SMSActivatedCHK.Visible = False
                Frm.CashAmountBox.Properties.ReadOnly = True
                Frm.StrCodeBox.Properties.ReadOnly = True
                Frm.NumCodeBox.Properties.ReadOnly = True
                Frm.CurrencyRateEditCtrl1.Editable = False

                Frm.Show()
            Else
                If NotShowModal Then
                    ' If this new instance isn't active and GDI.FindForm returns an open form,
                    ' that form is focused and the new instance is closed.
                    If Not IsFormActive(Frm) Then
                        Dim Fr = GDI.FindForm(My.Application.OpenForms, Frm)
                        If Fr IsNot Nothing Then
                            Frm.Close()
                            Frm = Nothing
                            Fr.Focus()
                            Return False
                        End If
                        Frm._NotShowModal = True
                        Frm.ChildFormProperties = New FormTools.ChildFormProperties(Frm, FormTools.FormTypeEnum.MdiSizeable)
                        Frm.MdiParent = AppVar.MainMIDIForm
                        Frm.IniTialize(DocVar)
                        Frm.Show()
                    Else
                        Frm._NotShowModal = True
                        Frm.ChildFormProperties = New FormTools.ChildFormProperties(Frm, FormTools.FormTypeEnum.MdiSizeable)
                        Frm.MdiParent = AppVar.MainMIDIForm
                        Frm.IniTialize(DocVar)
                        Frm.Show()
                    End If
                Else
                    Frm.IniTialize(DocVar)
                    Frm.ShowDialog(AppVar.MainMIDIForm)
                    ' The result is read before Dispose.
                    Dim Saved As Boolean = (Frm.DialogResult = Windows.Forms.DialogResult.OK)
                    Frm.Dispose()
                    Return Saved
                End If

            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function

    ''' <summary>
    ''' Copies the three base rates and the three part-2 rates from the document into the rate
    ''' control.
    ''' </summary>
    Public Shared Sub SetCurrencyBaseRate(ByRef F As DocPassGhestIn, ByVal Doc As DocumentCls)
        F.CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
        F.CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
        F.CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3

        F.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
        F.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
        F.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
    End Sub

    ''' <summary>
    ''' Column names must match those used by FillRowFromGhestRow, EditDocBTN_Click and the total
    ''' methods, including the spelling "Ammount".
    ''' </summary>
    Private Sub MakeDatatable()
        GhestTable = New DataTable
        Dim TempColumn As DataColumn

        TempColumn = New DataColumn("Comment", GetType(String))
        TempColumn.DefaultValue = DBNull.Value
        GhestTable.Columns.Add(TempColumn)

        ' GhestDate is a Date column in Miladi mode and a String column otherwise;
        ' FillRowFromGhestRow writes DBNull to it in Miladi mode.
        If MYDate.MiladiDate Then
            TempColumn = New DataColumn("GhestDate", GetType(Date))
            GhestTable.Columns.Add(TempColumn)
        Else
            TempColumn = New DataColumn("GhestDate", GetType(String))
            GhestTable.Columns.Add(TempColumn)
        End If


        TempColumn = New DataColumn("GhestSerial", GetType(String))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("DetailCode", GetType(Integer))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("Ammount", GetType(Decimal))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("Surcharge", GetType(Decimal))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("LateDay", GetType(Integer))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("BenefitPer", GetType(Decimal))
        GhestTable.Columns.Add(TempColumn)

        TempColumn = New DataColumn("LinkedTo", GetType(Integer))
        GhestTable.Columns.Add(TempColumn)

        ' Defaults to False so grid rows typed in by the user count as new, and SaveDocumentData
        ' turns them into new GhestInOutDocRows.
        TempColumn = New DataColumn("Handled", GetType(Boolean))
        TempColumn.DefaultValue = False
        GhestTable.Columns.Add(TempColumn)

    End Sub

    Public Sub CheckTableValues()

    End Sub

    ''' <summary>
    ''' Form settings are saved on close only when the program setting asks for it.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    ''' <summary>
    ''' Keys are "Interface." plus the form name. Bounds are stored only in the Normal window state.
    ''' Any error is swallowed so that closing never fails.
    ''' </summary>
    Private Sub SaveFormSetting()

        Try
            '///////////////////MAIN FORM////////////////////
            Dim Me_Name As String = Me.Name

            If Me.WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." + Me_Name + "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
            MySetting.SqlSaveSetting("Interface." + Me_Name + "PrintActive", PrintActivateChk.Checked)
            MySetting.SqlSaveSetting("Interface." + Me_Name + "DocSMSactive", SMSActivatedCHK.Checked)
            AddFormLayoutToDataBase(LayoutControl1, Me_Name)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shift+Enter (character 13) runs the save button's click handler.
    ''' </summary>
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(SabtBtn, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Each amount is AmountIn minus AmountOut; for example, In 500 and Out 0 gives 500. The bank
    ''' row also supplies the selected account and the number.
    ''' </summary>
    Private Sub PrepareTable(ByVal Doc As DocumentCls)
        Dim CashDR As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash)
        Dim BankDR As BankDocRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank)

        If CashDR IsNot Nothing Then CashAmountBox.EditValue = CashDR.AmountIn - CashDR.AmountOut

        If BankDR IsNot Nothing Then
            BanksNameCMB.EditValue = CInt(BankDR.AccountCode)
            BankAmountBox.EditValue = BankDR.AmountIn - BankDR.AmountOut
            NumberBox.EditValue = BankDR.Number
        End If

        CommentBox.EditValue = Doc.Comment
        DateBox.ShamsiDate = Doc.DocDate
        StrCodeBox.EditValue = Doc.StrCode
        NumCodeBox.EditValue = Doc.NumCode

        ' Only a document already saved (DocCode above 0) overwrites the rates set by
        ' SetCurrencyBaseRate.
        If Doc.DocCode > 0 Then
            CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3

            CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
        End If

        Dim GhestTablle As New Collection
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestInOut, GhestTablle)
        For Each GhestRow As GhestInOutDocRow In GhestTablle
            Dim TempRow As DataRow = GhestTable.NewRow
            ' The link is set first because FillRowFromGhestRow reads the row through DocRowCTRL;
            ' the row is added to the table after it is filled.
            GhestRow.DocRowCTRL = TempRow
            FillRowFromGhestRow(GhestRow)
            GhestTable.Rows.Add(TempRow)
        Next
    End Sub


    ''' <summary>
    ''' Cash, bank and benefit rows follow one pattern. A missing row is created when its box is
    ''' nonzero. A present row whose box is 0 is removed when its DetailCode is above 0, and marked
    ''' for delete otherwise. A row that is kept gets its fields and is added only if it has no
    ''' owner document.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()

        Dim CashDocRow As DocRowCls = Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash)
        If CashDocRow Is Nothing Then
            If CashAmountBox.EditValue <> 0 Then
                ' A new cash row uses AppVar.CashAccoutCode.
                CashDocRow = New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False))
            End If
        Else
            If CashAmountBox.EditValue = 0 Then
                If CashDocRow.DetailCode > 0 Then
                    Document.RemoveRow(CashDocRow)
                Else
                    CashDocRow.MarkForDelete = True
                End If
                CashDocRow = Nothing
            End If
        End If
        If CashDocRow IsNot Nothing Then
            CashDocRow.Comment = CommentBox.EditValue
            CashDocRow.AmountIn = CashAmountBox.EditValue
            ' The OwnerDoc check keeps a row that is already in the document from being added
            ' again.
            If CashDocRow.OwnerDoc Is Nothing Then Document.AddRow(CashDocRow)
            CashDocRow.Cur1Amount = CDec(CurrencyChangeBottonCashAmount.Cur1RepBox.EditValue)
            CashDocRow.Cur2Amount = CDec(CurrencyChangeBottonCashAmount.Cur2RepBox.EditValue)
            CashDocRow.Cur3Amount = CDec(CurrencyChangeBottonCashAmount.Cur3RepBox.EditValue)
        End If

        Dim BankDocRow As BankDocRow = Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank)
        If BankDocRow Is Nothing Then
            If BankAmountBox.EditValue <> 0 Then
                BankDocRow = New BankDocRow
                ' A new bank row takes the account selected in BanksNameCMB.
                BankDocRow.AccountCode = BankAccountCode
            End If
        Else
            If BankAmountBox.EditValue = 0 Then
                If BankDocRow.DetailCode > 0 Then
                    Document.RemoveRow(BankDocRow)
                Else
                    BankDocRow.MarkForDelete = True
                End If
                BankDocRow = Nothing
            End If
        End If

        If BankDocRow IsNot Nothing Then
            BankDocRow.Comment = CommentBox.EditValue
            BankDocRow.AmountIn = BankAmountBox.EditValue
            BankDocRow.Number = NumberBox.EditValue
            If BankDocRow.OwnerDoc Is Nothing Then Document.AddRow(BankDocRow)
            BankDocRow.Cur1Amount = CDec(CurrencyChangeBottonBankAmount.Cur1RepBox.EditValue)
            BankDocRow.Cur2Amount = CDec(CurrencyChangeBottonBankAmount.Cur2RepBox.EditValue)
            BankDocRow.Cur3Amount = CDec(CurrencyChangeBottonBankAmount.Cur3RepBox.EditValue)
            ' POS details are attached only when PosCHK supplied a POS.
            If PosCls IsNot Nothing Then
                BankDocRow.ISPos = True
                BankDocRow.Pos = PosCls
            End If
        End If

        Dim BenefitDocRow As DocRowCls = Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Benefit)
        If BenefitDocRow Is Nothing Then
            If SurchargeAmounBox.EditValue <> 0 Then
                ' A new benefit row uses AppVar.GhestInBenefitAccoutCode.
                BenefitDocRow = New DocRowCls(New AccountCls(AppVar.GhestInBenefitAccoutCode, 0, False))
            End If
        Else
            If SurchargeAmounBox.EditValue = 0 Then
                If BenefitDocRow.DetailCode > 0 Then
                    Document.RemoveRow(BenefitDocRow)
                Else
                    BenefitDocRow.MarkForDelete = True
                End If
                BenefitDocRow = Nothing
            End If
        End If

        If BenefitDocRow IsNot Nothing Then
            BenefitDocRow.Comment = CommentBox.EditValue
            ' The sign decides the side: a surcharge of 120 becomes AmountOut 120, and a negative
            ' total is written to AmountIn as it is.
            If SurchargeAmounBox.EditValue < 0 Then
                BenefitDocRow.AmountIn = SurchargeAmounBox.EditValue
            Else
                BenefitDocRow.AmountOut = SurchargeAmounBox.EditValue
            End If
            If BenefitDocRow.OwnerDoc Is Nothing Then Document.AddRow(BenefitDocRow)
            BenefitDocRow.Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
            BenefitDocRow.Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
            BenefitDocRow.Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)
        End If
        ' Existing installment rows are first flagged Handled through their linked grid rows. Any
        ' grid row still unflagged then becomes a new GhestInOutDocRow linked to it. Doing it in
        ' this order keeps existing rows from being added twice.
        Dim GhestTablle As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestInOut, GhestTablle)
        For Each GhestRow As GhestInOutDocRow In GhestTablle
            FillGhestFromItsCtrl(GhestRow)
        Next

        For Each XDR As DataRow In GhestTable.Rows
            If XDR("Handled") <> True Then
                Dim NewGhestRow As New GhestInOutDocRow
                NewGhestRow.DocRowCTRL = XDR
                FillGhestFromItsCtrl(NewGhestRow)
                Document.AddRow(NewGhestRow)
            End If
        Next
        Document.Comment = CommentBox.EditValue
        Document.DocDate = DateBox.ShamsiDate
        ' The document gets both the Shamsi and the Miladi form of the date box.
        Document.DocMiladiDate = DateBox.MiladiDate
        Document.StrCode = StrCodeBox.EditValue
        Document.NumCode = NumCodeBox.EditValue
        Document.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
        Document.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
        Document.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3

        Document.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
        Document.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
        Document.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3
    End Sub

    ''' <summary>
    ''' Payments must balance exactly: cash + bank − installments − surcharge = 0. For example, 300
    ''' + 820 − 1000 − 120 = 0 passes, and any other result returns False with no message. An empty
    ''' row list asks the user, and answering No stops the save.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If CashAmountBox.EditValue + BankAmountBox.EditValue - TotalGhestAmountBox.EditValue - SurchargeAmounBox.EditValue <> 0 Then Return False
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Calls Document.Save(True). For a row error on a CheckIn row still in the document, the
    ''' message is set on its grid row and that row is focused. Either failure path shows a message
    ''' and returns the Boolean default, False, which stops SabtBtn_Click.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try
            Document.Save(True)
            Return True
        Catch exx As DocRowCls.EXPErrorInDocRowException
            Dim DR = exx.DocRow
            If Document.ExistRow(DR) Then
                If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DR.DocRowCTRL.RowError = exx.Message
                    FocusDatarowInGrid(DR.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString + vbNewLine + exx.Message)
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved)
        End Try
    End Function

    ''' <summary>
    ''' Compares rows by reference across all grid rows. If more than one row matches, the last one
    ''' keeps focus; if none matches, focus is unchanged.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For I As Integer = 0 To GridView1.RowCount - 1
            If ReferenceEquals(GridView1.GetDataRow(I), DR) Then
                GridView1.FocusedRowHandle = I
            End If
        Next
    End Sub

    ''' <summary>
    ''' The order is validate, write the controls into Document, then save. Only after a successful
    ''' save are DialogResult OK, printing and SMS applied. OK is what makes the modal CustomShow
    ''' return True.
    ''' </summary>
    Private Sub SabtBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
        Try
            If Not IsValidate() Then Exit Sub
            SaveDocumentData()
            If Not SaveDocument() Then Exit Sub
            Me.DialogResult = Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Document)
            If SMSActivatedCHK.Checked Then Document.SendSMS()
            Me.Close()
        Catch ex As Exception

            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
    ''' <summary>
    ''' In Shamsi mode, checks the "CheckDate" value with IsitShamsiDate; on an exception it focuses
    ''' the row and rethrows.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not MYDate.MiladiDate Then
                MYDate.IsitShamsiDate(CStr(NullFilter(DR("CheckDate"), "")), True)
            End If
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Only sets the linked grid row's Handled flag, which SaveDocumentData uses to tell existing
    ''' rows from new ones.
    ''' </summary>
    Private Sub FillGhestFromItsCtrl(ByVal CR As GhestInOutDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DirectCast(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    Private Sub FillRowFromGhestRow(ByVal CR As GhestInOutDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("Ammount") = CR.Amount
        DR("GhestSerial") = CR.GhestIn.SerialNo
        DR("Comment") = CR.GhestIn.GhestComment
        DR("LinkedTo") = CR.GhestIn.LinkedTo
        DR("BenefitPer") = CR.GhestIn.BenefitPer
        DR("DetailCode") = CR.GhestIn.DetailCode
        ' LateDay is the number of days from the installment date to today's Miladi date, and is
        ' negative before the due date.
        Dim LateDay As Integer = CInt(DateDiff(DateInterval.Day, CCDate(CR.GhestIn.GhestDate), AppVar.TodayMiladiDate))
        DR("LateDay") = LateDay
        ' BenefitPer applies per 30 days: Amount 3000, BenefitPer 0.01 and LateDay 45 give 3000 ×
        ' 0.01 / 30 × 45 = 45. A negative LateDay gives a negative surcharge.
        DR("Surcharge") = (CR.GhestIn.Amount * CR.GhestIn.BenefitPer / 30) * LateDay
        ' In Miladi mode the Date-typed column is left as DBNull; otherwise it holds the
        ' installment's date string.
        DR("GhestDate") = IIf(MYDate.MiladiDate, DBNull.Value, CR.GhestIn.GhestDate)
        DirectCast(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' Cancel makes the modal CustomShow return False.
    ''' </summary>
    Private Sub CancelBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelBtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid's date editor follows the calendar mode; Shamsi uses a regex mask taken from
    ''' MYDate.DateBoxCustomize. Saved settings are loaded last.
    ''' </summary>
    Private Sub DocSimpleCheckinForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CustomizeGridApearence(GridControl1)
        If MYDate.MiladiDate Then
            DateCol.ColumnEdit = GridMiladiDateEditor
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = MYDate.DateBoxCustomize().EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If
        LoadFormSetting()
    End Sub
    ''' <summary>
    ''' The print and SMS checkboxes are enabled only when the license has the feature, and checked
    ''' only if the saved setting is True and the box is enabled. Errors are swallowed.
    ''' </summary>
    Private Sub LoadFormSetting()

        Try
            '///////////////////MAIN FORM////////////////////
            Dim Me_Name As String = Me.Name
            SetFormBounds(Me, Me_Name)
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." + Me_Name + "PrintActive", False, MySetting.SettingType.User, Me_Name + "PrintActive") And PrintActivateChk.Enabled
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." + Me_Name + "DocSMSactive", False) And SMSActivatedCHK.Enabled
            MenuStrip1.Active()
            RestoreFormLayoutFromDataBase(LayoutControl1, Me_Name)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes both totals from the grid rows.
    ''' </summary>
    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        FillGhestTotalBox()
        FillSurchargeTotalBox()
    End Sub
    ''' <summary>
    ''' Sums Ammount over all grid rows, counting nulls as 0; IsValidate and GetCurRemain read the
    ''' result.
    ''' </summary>
    Private Sub FillGhestTotalBox()
        Dim retValue As Decimal = 0
        For Each DR As DataRow In GhestTable.Rows

            retValue += NullFilter(DR("Ammount"), 0)
        Next
        TotalGhestAmountBox.EditValue = retValue

    End Sub
    ''' <summary>
    ''' Sums Surcharge in the same way; SaveDocumentData builds the benefit row from this total.
    ''' </summary>
    Private Sub FillSurchargeTotalBox()
        Dim retValue As Decimal = 0
        For Each DR As DataRow In GhestTable.Rows

            retValue += NullFilter(DR("Surcharge"), 0)
        Next
        SurchargeAmounBox.EditValue = retValue

    End Sub

#End Region
    Private Sub SelectPrintLayoutM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrintLayoutM.Click
        ' Opens the print layout selection for the document grid info.
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub

    Private Sub PrintLayoutsManagerM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim GLMC As New GridLayoutManagerCTRL
            GLMC.GridInfoObject = PrintDocumentSystem.DocumentGim
            ' The handler supplies the document the layout manager prints from.
            AddHandler GLMC.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GLMC.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub
    ''' <summary>
    ''' Asks for a document code, and cancelling throws NullException. A positive code loads
    ''' DocumentCls(code, 0), a negative one loads DocumentCls(0, −code) (for example −15 gives (0,
    ''' 15)), and 0 loads nothing. A failed load is shown, and an empty DocumentCls is used in its
    ''' place.
    ''' </summary>
    Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
        Dim DocCodeInput As Object = MyInputBox(My.Resources.GetDocumentCode)
        If DocCodeInput Is Nothing Then Throw New MyObjects.NullException()
        Dim Doc As DocumentCls = Nothing
        Try
            If DocCodeInput <> 0 Then Doc = New DocumentCls(CInt(IIf(DocCodeInput > 0, DocCodeInput, 0)), CInt(IIf(DocCodeInput > 0, 0, -DocCodeInput)))

        Catch ex As Exception

            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try


        If Doc Is Nothing Then Doc = New DocumentCls
        sender._PrintReportGuid = New PrintDocumentSystem(Doc, sender._GIM)
    End Sub
    ''' <summary>
    ''' Passes the same Document to DocumentForm. In non-modal use it opens that form non-modally
    ''' and closes this one. Otherwise it hides this form, waits for DocumentForm, and maps its
    ''' result to this form's DialogResult so the modal CustomShow reports whether it was saved.
    ''' </summary>
    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        Try
            If _NotShowModal Then
                DocumentForm.CustomShow(Document, ViewMode, True)
                Me.Close()
            Else
                Me.Hide()
                Dim bv As Boolean = DocumentForm.CustomShow(Document, ViewMode)
                Me.DialogResult = IIf(bv, Windows.Forms.DialogResult.OK, Windows.Forms.DialogResult.Cancel)
                Me.Close()
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' Pressing "+" in the cash or bank box fills in the remaining amount, and the key itself is
    ''' discarded.
    ''' </summary>
    Private Sub AmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CashAmountBox.KeyPress, BankAmountBox.KeyPress
        If e.KeyChar = "+" Then
            sender.editvalue = GetCurRemain(sender.editvalue)
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Returns the amount due minus the amount paid, plus the box's own current value. Example:
    ''' installments 1000, surcharge 120, cash 300, bank 0; "+" in the bank box gives 1000 + 120 −
    ''' 300 − 0 + 0 = 820.
    ''' </summary>
    Private Function GetCurRemain(ByVal CurentAmount As Decimal)

        Dim retValue As Decimal = 0
        Try
            retValue = TotalGhestAmountBox.EditValue + SurchargeAmounBox.EditValue - CashAmountBox.EditValue - BankAmountBox.EditValue + CurentAmount
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        Return retValue
    End Function


    ''' <summary>
    ''' Skipped in view mode. With no bank accounts a message names the bank account group;
    ''' otherwise the first bank is selected when none is chosen yet.
    ''' </summary>
    Private Sub SetBankDataSources()
        If Not ViewMode Then
            Dim Banknames As DataTable = BankAccount.BankNameList
            BanksNameCMB.Properties.DataSource = BankAccount.BankNameList
            If Banknames.Rows.Count = 0 Then
                MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title))
            Else
                If BankAccountCode = 0 Then
                    BanksNameCMB.ItemIndex = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the combo value, with null read as 0; assigning 0 clears the combo with DBNull.
    ''' </summary>
    Public Property BankAccountCode As Integer
        Get
            Return NullFilter(BanksNameCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            BanksNameCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    Private Sub EditDocBTN_Click(sender As System.Object, e As System.EventArgs) Handles EditDocBTN.Click
        Dim CR As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        ' Exits when no grid row is focused.
        If CR Is Nothing Then Exit Sub
        ' The installment is reloaded after EditDoc so edits made there show in the grid. The
        ' amount and surcharge totals are refreshed afterwards.
        Dim Gh As New GhestInDocRow(CR("DetailCode"))
        DocTemplate.EditDoc(Gh.DocCode)
        Gh = New GhestInDocRow(CR("DetailCode"))
        Dim CRowm As New GhestInOutDocRow(Gh)
        CR("Ammount") = CRowm.Amount
        CR("GhestSerial") = CRowm.GhestIn.SerialNo
        CR("Comment") = CRowm.GhestIn.GhestComment
        CR("LinkedTo") = CRowm.GhestIn.LinkedTo
        CR("BenefitPer") = CRowm.GhestIn.BenefitPer
        CR("DetailCode") = CRowm.GhestIn.DetailCode
        Dim LateDay As Integer = CInt(DateDiff(DateInterval.Day, CCDate(CRowm.GhestIn.GhestDate), AppVar.TodayMiladiDate))
        CR("LateDay") = LateDay
        ' Uses the same 30-day surcharge formula as FillRowFromGhestRow; the Handled flag is left
        ' as it is.
        CR("Surcharge") = (CRowm.GhestIn.Amount * CRowm.GhestIn.BenefitPer / 30) * LateDay
        CR("GhestDate") = IIf(MYDate.MiladiDate, DBNull.Value, CRowm.GhestIn.GhestDate)
        FillGhestTotalBox()
        FillSurchargeTotalBox()
    End Sub

    ''' <summary>
    ''' A POS with a nonzero bank code locks the combo to that bank and keeps the POS for saving. A
    ''' zero code shows a message and unchecks the box, which runs this handler again through the
    ''' unchecked branch, re-enabling the combo and clearing PosCls.
    ''' </summary>
    Private Sub PosCHK_CheckedChanged(sender As Object, e As EventArgs) Handles PosCHK.CheckedChanged

        If PosCHK.Checked Then
            Dim posCls1 = New POS
            If posCls1.BanckCode <> 0 Then
                BanksNameCMB.EditValue = posCls1.BanckCode
                BanksNameCMB.Enabled = False
                PosCls = posCls1
            Else
                MyMsgBox(My.Resources.NotSelectBankForPos)
                PosCHK.Checked = False
            End If
        Else
            BanksNameCMB.Enabled = True
            PosCls = Nothing
        End If
    End Sub
End Class
