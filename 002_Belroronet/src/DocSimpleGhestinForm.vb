' Edits a document made of one Person row, one Profit row and any number of GhestIn rows, with the
' GhestIn rows shown as rows of a DataTable bound to a grid. CustomShow creates the form and calls
' IniTialize, which builds the table and copies the document into the controls; each GhestIn row
' keeps its grid DataRow in DocRowCTRL. The Handled column records which table rows already have a
' document row. Saving runs IsValidate, then SaveDocumentData, then SaveDocument, in that order.
' CheckDoc tests separately whether a document has the shape this form expects.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MyMsg
Imports PelvaVel.MyInput
Imports PelvaVel.MyObjects
Imports PelvaVel.myTools.DataTools

Public Class DocSimpleGhestinForm
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' Backing table for the grid, built by MakeDatatable before PrepareTable adds rows to it.
    ''' </summary>
    Private GhestTable As DataTable
    Private _NotShowModal As Boolean
    ''' <summary>
    ''' Set through the object initializer in CustomShow, so it is already known when IniTialize
    ''' runs and SetACCDataSources and PrepareTable read it.
    ''' </summary>
    Private ViewMode As Boolean
    Public Document As DocumentCls
    ''' <summary>
    ''' Both are DocRowCls; PrepareTable caches them and SaveDocumentData writes back to them.
    ''' </summary>
    Dim PersonRow, SoodRow As DocRowCls
    Private Sub SetACCDataSources()
        ' In view mode no account list is loaded; PrepareTable shows the account title as NullText
        ' instead of setting a value.
        If ViewMode Then Return
        Dim x As DataTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
        With AccountsCMB
            .Properties.DataSource = x
            .Properties.DisplayMember = "Title"
            .Properties.ValueMember = "AccountSysCode"
        End With
        ' Sets the lookup's focus field from a stored setting, with "Title" as the default; the
        ' saved layout is loaded before the default settings are applied.
        Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")
        Dim GridCustomizer As New Customizer.GridLookUpEditCustomizer(AccountsCMB, FocusField, True)
        GridCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
        GridCustomizer.SetDefaultSettings()
    End Sub
    Public Property AccountCode As Integer
        Get
            ' An empty combo reads as 0.
            Return NullFilter(AccountsCMB.EditValue, 0)
        End Get
        Set(value As Integer)
            ' Setting 0 stores DBNull, which leaves the combo empty.
            AccountsCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    Private Sub IniTialize(Doc As DocumentCls)
        ' MakeDatatable must run before PrepareTable, because PrepareTable adds rows to
        ' GhestTable.
        LoadProjectCmbData()
        MakeDatatable()
        SetACCDataSources()
        PrepareTable(Doc)
        Document = Doc

        ' The balance tooltip is wired only when the user has the Account_ShowInfo policy.
        If CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo) Then
            AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
        End If
        ' This runs after Document is assigned, because the ProjectID setter reads
        ' Document.DocCode.
        ProjectID = Document.ProjectID

    End Sub


    ''' <summary>
    ''' Returns False when there are fewer than two rows. The nonzero Belongto values of GhestIn
    ''' rows must all be equal, and every other row must be either the Person row or the Profit row.
    ''' </summary>
    Public Shared Function CheckDoc(Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count < 2 Then Return False
        Dim Ghests As New Collection
        Dim PersonRow As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
        Dim SoodRow As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Profit)
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestIn, Ghests)
        Dim PreBelongtoCode As Integer = 0
        For Each Ghest As GhestInDocRow In Ghests
            ' A Belongto of zero is ignored and keeps PreBelongtoCode, so 5, 0, 7 fails as 5, 7
            ' does.
            If PreBelongtoCode > 0 And Ghest.Belongto > 0 And PreBelongtoCode <> Ghest.Belongto Then Return False
            If Ghest.Belongto > 0 Then PreBelongtoCode = Ghest.Belongto
        Next
        ' Example: Person, Profit and three GhestIn rows give 3 = 5 - 2. And and AndAlso share one
        ' precedence level, so the AndAlso reads SoodRow.AccountCode only once the null checks
        ' have passed.
        Return Ghests.Count = Doc.DocRows.Count - 2 And SoodRow IsNot Nothing And PersonRow IsNot Nothing _
            AndAlso SoodRow.AccountCode = AppVar.GhestInBenefitAccoutCode
    End Function
    ''' <summary>
    ''' Returns True only for a modal edit closed with OK. View mode, the non-modal paths, a Nothing
    ''' document and any caught exception all return False.
    ''' </summary>
    Public Shared Function CustomShow(Optional DocVar As DocumentCls = Nothing, Optional VMode As Boolean = False,
            Optional NotShowModal As Boolean = False) As Boolean
        Try
            Dim f As New DocSimpleGhestinForm With {.ViewMode = VMode, ._NotShowModal = NotShowModal}
            ' The new form is created before this check, but it is never shown when the document
            ' is Nothing.
            If DocVar Is Nothing Then Return False
            If VMode Then 'Veiw DataMode
                f.MdiParent = AppVar.MainMIDIForm
                f.ChildFormProperties = New FormTools.ChildFormProperties(f, FormTools.FormTypeEnum.MdiSizeable)
                f.IniTialize(DocVar)
                f.SabtBtn.Visible = False
                f.DateBox.Editable = False
                f.CommentBox.Properties.ReadOnly = True
                ' View mode makes the grid read-only and removes the new-item row.
                With f.GridView1
                    .OptionsBehavior.Editable = False
                    .OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                End With
                f.PrintActivateChk.Visible = False
                f.SMSActivatedCHK.Visible = False
                f.AccountsCMB.Properties.ReadOnly = True
                f.StrCodeBox.Properties.ReadOnly = True
                f.NumCodeBox.Properties.ReadOnly = True
                f.CurrencyRateEditCtrl1.Editable = False
                f.Show()
            Else
                If NotShowModal Then
                    If Not IsFormActive(f) Then
                        ' If an instance of this form is already open, the new one is closed and
                        ' the existing one gets focus.
                        Dim Allreadyexist As Form = GDI.FindForm(My.Application.OpenForms, f, False)
                        If Allreadyexist IsNot Nothing Then
                            f.Close()
                            f = Nothing
                            Allreadyexist.Focus()
                            Return False
                        End If
                        f._NotShowModal = True
                        f.ChildFormProperties = New FormTools.ChildFormProperties(f, FormTools.FormTypeEnum.MdiSizeable)
                        f.MdiParent = AppVar.MainMIDIForm
                        f.IniTialize(DocVar)
                        f.Show()
                    Else
                        f._NotShowModal = True
                        f.ChildFormProperties = New FormTools.ChildFormProperties(f, FormTools.FormTypeEnum.MdiSizeable)
                        f.MdiParent = AppVar.MainMIDIForm
                        f.IniTialize(DocVar)
                        f.Show()
                    End If
                Else
                    f.IniTialize(DocVar)
                    f.ShowDialog(AppVar.MainMIDIForm)
                    Return f.DialogResult = DialogResult.OK
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function
    ''' <summary>
    ''' GhestDate is typed Date in Miladi mode and String otherwise; the grid editor chosen at Load
    ''' matches that type.
    ''' </summary>
    Private Sub MakeDatatable()
        GhestTable = New DataTable
        Dim dc As DataColumn = New DataColumn("Comment", GetType(String))
        dc.DefaultValue = DBNull.Value
        GhestTable.Columns.Add(dc)
        If MYDate.MiladiDate Then
            dc = New DataColumn("GhestDate", GetType(Date))
            GhestTable.Columns.Add(dc)
        Else
            dc = New DataColumn("GhestDate", GetType(String))
            GhestTable.Columns.Add(dc)
        End If
        dc = New DataColumn("GhestSerial", GetType(String))
        GhestTable.Columns.Add(dc)
        dc = New DataColumn("Ammount", GetType(Decimal))
        GhestTable.Columns.Add(dc)
        ' A new grid row gets Handled = False, which tells SaveDocumentData to create a document
        ' row for it.
        dc = New DataColumn("Handled", GetType(Boolean))
        dc.DefaultValue = False
        GhestTable.Columns.Add(dc)
    End Sub
    ''' <summary>
    ''' Validates the date of every row that is still live; IsDataRowValid throws on the first bad
    ''' date. Then it handles GhestIn rows whose DataRow was deleted in the grid.
    ''' </summary>
    Public Sub CheckTableValues()
        For Each DR As DataRow In GhestTable.Rows
            If DR.RowState <> DataRowState.Deleted Then IsDataRowValid(DR)
        Next
        Dim ColToRemove As New Collection
        For Each Row As DocRowCls In Document.DocRows
            If Row.Type = DocRowCls.DocRowTypeCst.GhestIn AndAlso Row.DocRowCTRL IsNot Nothing Then
                If CType(Row.DocRowCTRL, DataRow).RowState = DataRowState.Deleted _
                        Or CType(Row.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                    ' A row with a nonzero DetailCode is marked for deletion. Any other row is
                    ' removed from the document.
                    If Row.DetailCode <> 0 Then
                        Row.MarkForDelete = True
                    Else
                        ColToRemove.Add(Row)
                    End If
                End If
            End If
        Next
        ' Rows are removed after the loop over Document.DocRows, so that collection does not
        ' change while it is being enumerated.
        For Each Row As DocRowCls In ColToRemove
            Document.RemoveRow(Row)
        Next
        ' AcceptChanges drops the deleted DataRows, so the later loops over GhestTable.Rows do not
        ' read items of deleted rows, which would throw.
        GhestTable.AcceptChanges()
    End Sub


    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Position, checkbox states and layout are saved only when the program setting asks for
        ' it. Any error is ignored.
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Me.Name
            If WindowState = FormWindowState.Normal Then Call MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Bounds))
            Call MySetting.SqlSaveSetting("Interface." & FormName & "PrintActive", CStr(PrintActivateChk.Checked))
            Call MySetting.SqlSaveSetting("Interface." & FormName & "DocSMSactive", CStr(SMSActivatedCHK.Checked))
            FormLayout.AddFormLayoutToDataBase(MainLayout, FormName)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter runs SabtBtn. Character code 1 together with Ctrl, which Ctrl+A produces,
        ' runs Tempbtn.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then Me.InvokeOnClick(SabtBtn, New EventArgs)
        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then Me.InvokeOnClick(Tempbtn, New EventArgs)
    End Sub
    Private Sub PrepareTable(Doc As DocumentCls)
        ' Both rows are read without a null check, so the document must already contain a Person
        ' row and a Profit row.
        PersonRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
        SoodRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Profit)
        If ViewMode Then AccountsCMB.Properties.NullText = PersonRow.Account.Title Else AccountCode = PersonRow.AccountCode
        CommentBox.EditValue = Doc.Comment
        DateBox.ShamsiDate = Doc.DocDate
        StrCodeBox.EditValue = Doc.StrCode
        NumCodeBox.EditValue = Doc.NumCode
        ' Currency rates are copied only for a document that has been stored (DocCode > 0).
        If Doc.DocCode > 0 Then
            CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3
            CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
        End If
        Dim col As New Collection
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestIn, col)
        For Each GhestRow As GhestInDocRow In col
            Dim NewDataRow = GhestTable.NewRow
            ' The link is set before FillRowFromGhestRow, because that method reads the DataRow
            ' through DocRowCTRL.
            GhestRow.DocRowCTRL = NewDataRow
            FillRowFromGhestRow(GhestRow)
            GhestTable.Rows.Add(NewDataRow)
        Next
        SoodAmountBox.EditValue = SoodRow.Amount
    End Sub
    Private Sub SaveDocumentData()
        ' Runs first so that dates are validated and deleted grid rows are settled before anything
        ' is written to the document.
        CheckTableValues()
        PersonRow.AccountCode = AccountCode
        PersonRow.Amount = 0
        PersonRow.Comment = CommentBox.EditValue
        SoodRow.AmountOut = SoodAmountBox.EditValue
        SoodRow.Comment = CommentBox.EditValue
        Dim col As New Collection
        ' Collects the GhestIn rows that already exist, before the new ones are added below.
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.GhestIn, col)
        'Calculate Ghest Percent
        Dim TotalGhestAmount As Decimal = 0
        For Each DRow As DataRow In GhestTable.Rows
            TotalGhestAmount += NullFilter(DRow.Item("Ammount"), 0)
        Next
        ' Truncates to four decimals. Example: AmountOut 1000 over a total of 3000 gives 0.33333,
        ' times 10000 gives 3333.33, and Fix gives 3333, so 0.3333. A zero total gives 0, which
        ' avoids a division by zero.
        Dim BEnefitPer As Single = If(TotalGhestAmount = 0, 0, Fix(SoodRow.AmountOut / TotalGhestAmount * 10000) / 10000)
        For Each GhestRow As GhestInDocRow In col
            GhestRow.BenefitPer = BEnefitPer
            FillGhestFromItsCtrl(GhestRow)
        Next
        ' Table rows still marked Handled = False are new. Each gets a GhestInDocRow, and
        ' FillGhestFromItsCtrl marks it handled.
        For Each DR As DataRow In GhestTable.Rows
            If DR.Item("Handled") <> True Then
                Dim Row As New GhestInDocRow
                Row.DocRowCTRL = DR
                Row.BenefitPer = BEnefitPer
                FillGhestFromItsCtrl(Row)
                Document.AddRow(Row)
            End If
        Next
        SoodRow.Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
        SoodRow.Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
        SoodRow.Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        PersonRow.Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
        PersonRow.Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
        PersonRow.Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
        Document.Comment = CommentBox.EditValue
        Document.DocDate = DateBox.ShamsiDate
        Document.DocMiladiDate = DateBox.MiladiDate
        Document.StrCode = StrCodeBox.EditValue
        Document.NumCode = NumCodeBox.EditValue
        Document.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
        Document.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
        Document.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3
        Document.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
        Document.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
        Document.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3
        ' Set after every other row and amount has been filled, so the Remain it reads includes
        ' them.
        PersonRow.AmountOut = Math.Abs(PersonRow.OwnerDoc.Remain)
        Document.ProjectID = ProjectID
    End Sub

    Private Function IsValidate() As Boolean
        ' An empty document may still be saved, but only if the user answers Yes.
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        End If
        If Me.AccountCode <= 0 Then MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical) : AccountsCMB.Focus() : Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns False after any error. For a GhestIn row error, the message is put on that row's
    ''' DataRow as RowError and the row is focused in the grid.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try
            Document.Save(True)
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim InvalidRow As DocRowCls = ex.DocRow
            If Document.ExistRow(InvalidRow) Then
                If InvalidRow.Type = DocRowCls.DocRowTypeCst.GhestIn Then
                    InvalidRow.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(InvalidRow.DocRowCTRL)
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, InvalidRow.ToString & vbCrLf & ex.Message)
        Catch ex As System.Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved)
        End Try
    End Function

    Private Sub FocusDatarowInGrid(DR As DataRow)
        ' Compares by reference over the visible row handles. A row that is filtered out or
        ' deleted is not found.
        For i = 0 To GridView1.RowCount - 1
            If GridView1.GetDataRow(i) Is DR Then GridView1.FocusedRowHandle = i
        Next
    End Sub

    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            ' Differs from Tempbtn_Click only in the IsTemp value.
            Document.IsTemp = False
            If Not IsValidate() Then Return
            SaveDocumentData()
            If Not SaveDocument() Then Return
            ' The result is set right after a successful save, so a failure in printing or SMS
            ' still leaves OK as the result.
            Me.DialogResult = DialogResult.OK
            If PrintActivateChk.Checked Then Call PrintDocumentSystem.PrintDocument(Document, Nothing, False)
            If SMSActivatedCHK.Checked Then Call Document.SendSMS()
            Me.Close()
        Catch ex As System.Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Function IsDataRowValid(DR As DataRow) As Boolean
        Try
            ' An empty date is passed as "" to the conversion. Any failure focuses the row and is
            ' rethrown, which stops CheckTableValues.
            Call MYDate.IsitShamsiDate(MYDate.ConvertToDBDate(NullFilter(DR.Item("GhestDate"), "")))
            Return True
        Catch ex As System.Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function
    Private Sub FillGhestFromItsCtrl(CR As GhestInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.Amount = NullFilter(DR.Item("Ammount"), 0)
        CR.SerialNo = NullFilter(DR.Item("GhestSerial"), 0)
        CR.GhestComment = NullFilter(DR.Item("Comment"), "")
        CR.GhestDate = MYDate.ConvertToDBDate(DR.Item("GhestDate"))
        ' Every GhestIn row gets the current account as its Belongto, which keeps the
        ' single-Belongto rule that CheckDoc tests.
        CR.Belongto = AccountCode
        CR.Comment = CommentBox.EditValue
        ' Marks the table row as having a document row, so a second pass does not add it again.
        DR.Item("Handled") = True
    End Sub
    Private Sub FillRowFromGhestRow(CR As GhestInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR.Item("Ammount") = CR.Amount
        DR.Item("GhestSerial") = CR.SerialNo
        DR.Item("Comment") = CR.GhestComment
        ' In Miladi mode the stored date goes through CCDate to fit the Date-typed column.
        ' Otherwise the value is stored as it is.
        DR.Item("GhestDate") = IIf(MYDate.MiladiDate, MYDate.CCDate(CR.GhestDate), CR.GhestDate)
        DR.Item("Handled") = True
    End Sub


    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DocSimpleGhestinForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        CustomizeGridApearence(Me.GridControl1)
        If MYDate.MiladiDate Then
            ' The date editor is chosen to match the GhestDate column type from MakeDatatable. The
            ' Shamsi editor uses a RegEx mask.
            DateCol.ColumnEdit = GridMiladiDateEditor
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = MYDate.DateBoxCustomize.EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If
        ' Binding happens at Load, after IniTialize has filled the table, because CustomShow calls
        ' IniTialize before Show or ShowDialog.
        Me.GridControl1.DataSource = GhestTable
        LoadFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            Dim FormName As String = Me.Name
            SetFormBounds(Me, FormName)
            ' Each checkbox can be checked only when the licence feature is on. Any error while
            ' loading is ignored.
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." & FormName & "PrintActive", False, , FormName & "PrintActive") And
                PrintActivateChk.Enabled
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." & FormName & "DocSMSactive", False) And
                SMSActivatedCHK.Enabled
            Me.MenuStrip1.Active()
            FormLayout.RestoreFormLayoutFromDataBase(MainLayout, FormName)
            DateBox.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridControl1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+Delete deletes the focused data row. CheckTableValues applies that deletion to the
        ' document at save time.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And GridView1.FocusedRowHandle >= 0 Then
            GridView1.DeleteRow(GridView1.FocusedRowHandle)
        End If
    End Sub


    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub
    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim grid As New GridLayoutManagerCTRL
            grid.GridInfoObject = PrintDocumentSystem.DocumentGim
            AddHandler grid.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            grid.ShowPrintLayoutManagerForm()
        Catch ex As System.Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
    ''' <summary>
    ''' A positive code goes in as the first constructor argument, and a negative one as the second
    ''' after negation; for example, -12 gives (0, 12). Zero or a failed load gives an empty
    ''' DocumentCls, and a cancelled input throws NullException.
    ''' </summary>
    Private Sub RP_ReportIsCreating(sender As ReportPrint)
        Dim DocCode = MyInputBox(My.Resources.GetDocumentCode, 0)
        If DocCode Is Nothing Then Throw New NullException
        Dim DocOriginal As DocumentCls = Nothing
        Try
            If DocCode <> 0 Then DocOriginal = New DocumentCls(CInt(IIf(DocCode > 0, DocCode, 0)), CInt(IIf(DocCode > 0, 0, -DocCode)))
        Catch ex As System.Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
        If DocOriginal Is Nothing Then DocOriginal = New DocumentCls
        sender._PrintReportGuid = New PrintDocumentSystem(DocOriginal, sender._GIM)
    End Sub
    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(sender As Object, e As EventArgs) _
                                           Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        ' Opens the same document in DocumentForm with the same view mode.
        Try
            If _NotShowModal Then
                DocumentForm.CustomShow(Document, ViewMode, True)
                Me.Close()
            Else
                ' Modal case: this form hides while DocumentForm runs modally, and that form's
                ' Boolean result becomes OK or Cancel for this form's caller.
                Me.Hide()
                Dim TimeOut As Boolean = DocumentForm.CustomShow(Document, ViewMode)
                Me.DialogResult = IIf(TimeOut, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            End If
        Catch ex As System.Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub


    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs)
        Try
            ' Shows the chosen account's Remain as a currency tooltip. Any error is ignored.
            If AccountCode > 0 Then
                Dim Acc As New AccountCls(AccountsCMB.EditValue)
                AccountsCMB.ToolTip = Acc.Remain.ToString("c")
                AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.TopRight)
            End If
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try
            Document.IsTemp = True
            If Not IsValidate() Then Return
            SaveDocumentData()
            If Not SaveDocument() Then Return
            Me.DialogResult = DialogResult.OK
            If PrintActivateChk.Checked Then Call PrintDocumentSystem.PrintDocument(Document, Nothing, False)
            If SMSActivatedCHK.Checked Then Call Document.SendSMS()
            Me.Close()
        Catch ex As System.Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        ' Delete clears the project selection, and ProjectID then reads 0.
        If e.KeyCode = Keys.Delete Then sender.EditValue = Nothing
    End Sub

    Private Sub LoadProjectCmbData()
        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList()
    End Sub
    Public Property ProjectID As Int32
        Get
            Return NullFilter(ProjectCmb.EditValue, 0)
        End Get
        Set(value As Int32)
            ' A new document (DocCode 0) ignores the given value and uses the default project from
            ' settings. A value of 0 leaves the combo empty.
            If Document.DocCode = 0 Then
                ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
            Else
                ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, value)
            End If
        End Set
    End Property


End Class
