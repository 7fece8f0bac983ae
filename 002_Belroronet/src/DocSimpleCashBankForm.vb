' A Windows Forms editor for a document that has one cash row and one bank row, with a single
' amount that leaves cash and enters the bank. CheckDoc tests whether a document has that shape.
' CustomShow builds the form in one of three modes: view, non-modal MDI child or modal dialog.
' Each mode goes through IniTialize, which loads the lookup lists and copies the document into the
' controls. On save, SaveDocumentData writes the controls back into the same CashRow, BankRow and
' Document objects before Document.Save runs, and then optional printing and SMS follow.
Option Compare Text
Imports DevExpress.XtraEditors
Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools.DataTools
Public Class DocSimpleCashBankForm
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' True when the form runs as a non-modal MDI child. It decides how the advanced-document menu
    ''' item hands the document over.
    ''' </summary>
    Private _NotShowModal As Boolean

    ''' <summary>
    ''' In view mode the bank list is never bound, so the bank is shown through the combo's NullText
    ''' instead.
    ''' </summary>
    Private ViewMode As Boolean
    Public Document As DocumentCls
    ''' <summary>
    ''' Set by SetFormValues and written by SaveDocumentData, so IniTialize must run before any
    ''' save.
    ''' </summary>
    Private CashRow As DocRowCls
    Private BankRow As BankDocRow
    ''' <summary>
    ''' Returns early in view mode. When the bank list has no rows, it names the bank account group
    ''' in a message and leaves the combo empty. Otherwise it selects the first bank only if no bank
    ''' is already chosen.
    ''' </summary>
    Private Sub SetBankDataSources()
        If ViewMode = True Then Return
        Dim bankdt = BankAccount.BankNameList
        BanksNameCMB.Properties.DataSource = BankAccount.BankNameList
        If bankdt.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title), MsgBoxStyle.OkOnly, "", Nothing, "")
            Exit Sub
        End If
        If BankAccountCode = 0 Then BanksNameCMB.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' Zero stands for no bank. The setter stores DBNull for zero so the combo shows empty, and the
    ''' getter maps a null value back to zero.
    ''' </summary>
    Public Property BankAccountCode() As Integer
        Get
            Return NullFilter(BanksNameCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            BanksNameCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property
    ''' <summary>
    ''' Lists are bound before SetFormValues so assigned EditValues can match an item. Document is
    ''' assigned before ProjectID because the ProjectID setter reads Document.DocCode.
    ''' </summary>
    Private Sub IniTialize(Doc As DocumentCls)
        SetBankDataSources()
        LoadProjectCmbData()
        SetFormValues(Doc)
        Document = Doc
        ProjectID = Document.ProjectID
    End Sub
    ''' <summary>
    ''' The document qualifies only with exactly two rows that include both a cash row and a bank
    ''' row. For example, a three-row document returns False before any lookup.
    ''' </summary>
    Public Shared Function CheckDoc(Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count <> 2 Then Return False
        Dim CashRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash)
        Dim bankRow = DirectCast(Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank), BankDocRow)
        Return CashRow IsNot Nothing And bankRow IsNot Nothing
    End Function
    ''' <summary>
    ''' Returns False when DocVar is Nothing, and also on the view and non-modal paths, which never
    ''' set the result. Only the modal path reports whether the user saved.
    ''' </summary>
    Public Shared Function CustomShow(Optional DocVar As DocumentCls = Nothing, Optional VMode As Boolean = False, Optional NotShowModal As Boolean = False) As Boolean
        Try
            Dim DocSimpleFormVar As New DocSimpleCashBankForm
            DocSimpleFormVar.ViewMode = VMode
            DocSimpleFormVar._NotShowModal = NotShowModal

            If DocVar Is Nothing Then Return False

            ' View mode hides the save button, locks the editors and the print and SMS options,
            ' and shows the form without waiting.
            If VMode Then
                DocSimpleFormVar.MdiParent = MainMIDIForm
                DocSimpleFormVar.ChildFormProperties = New FormTools.ChildFormProperties(DocSimpleFormVar, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                DocSimpleFormVar.IniTialize(DocVar)

                DocSimpleFormVar.SabtBtn.Visible = False
                DocSimpleFormVar.DateBox.Editable = False
                DocSimpleFormVar.AmountOUTBox.Properties.ReadOnly = True

                DocSimpleFormVar.CommentBox.Properties.ReadOnly = True

                DocSimpleFormVar.PrintActivateChk.Visible = False
                DocSimpleFormVar.SMSActivatedCHK.Visible = False

                DocSimpleFormVar.BanksNameCMB.Properties.ReadOnly = True
                DocSimpleFormVar.NumCodeBox.Properties.ReadOnly = True
                DocSimpleFormVar.StrCodeBox.Properties.ReadOnly = True
                DocSimpleFormVar.CurrencyRateEditCtrl1.Editable = False
                DocSimpleFormVar.Show()
            Else
                ' If this form is not active but another open instance of it is found, that
                ' instance gets focus and the new one is discarded. The two remaining branches do
                ' the same setup.
                If NotShowModal Then
                    If Not PublicTools.IsFormActive(DocSimpleFormVar) Then
                        Dim exForm As Form = GDI.FindForm(My.Application.OpenForms, DocSimpleFormVar, False)
                        If exForm IsNot Nothing Then
                            DocSimpleFormVar.Close()
                            DocSimpleFormVar = Nothing
                            exForm.Focus()
                            Return False
                        End If
                        DocSimpleFormVar._NotShowModal = True
                        DocSimpleFormVar.ChildFormProperties = New FormTools.ChildFormProperties(DocSimpleFormVar, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        DocSimpleFormVar.MdiParent = MainMIDIForm
                        DocSimpleFormVar.IniTialize(DocVar)
                        DocSimpleFormVar.Show()
                    Else
                        DocSimpleFormVar._NotShowModal = True
                        DocSimpleFormVar.ChildFormProperties = New FormTools.ChildFormProperties(DocSimpleFormVar, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        DocSimpleFormVar.MdiParent = MainMIDIForm
                        DocSimpleFormVar.IniTialize(DocVar)
                        DocSimpleFormVar.Show()
                    End If
                Else
                    ' DialogResult is read before Dispose, because the form object is finished
                    ' with after that.
                    DocSimpleFormVar.IniTialize(DocVar)
                    DocSimpleFormVar.ShowDialog(MainMIDIForm)
                    Dim IsOk As Boolean = DocSimpleFormVar.DialogResult = DialogResult.OK
                    DocSimpleFormVar.Dispose()
                    Return IsOk
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Function
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    ''' <summary>
    ''' Settings are keyed by the form Name under "Interface.". Bounds are stored only in the Normal
    ''' window state, so a maximized size is not saved. Failures are ignored.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            Dim KeyStr As String = Name
            If WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & KeyStr & "Bound", MySetting.ConvertBoundToSrting(Bounds))
            MySetting.SqlSaveSetting("Interface." & KeyStr & "PrintActive", CStr(PrintActivateChk.Checked))
            MySetting.SqlSaveSetting("Interface." & KeyStr & "DocSMSactive", CStr(SMSActivatedCHK.Checked))
            FormLayout.AddFormLayoutToDataBase(LayoutControl1, KeyStr)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadProjectCmbData()
        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList(False)
    End Sub
    ''' <summary>
    ''' For a new document (DocCode 0) the setter ignores the value and uses the program's default
    ''' project. A value of zero means no project and is stored as DBNull.
    ''' </summary>
    Public Property ProjectID As Integer
        Get
            Return NullFilter(ProjectCmb.EditValue, 0)
        End Get
        Set(value As Integer)
            If Document.DocCode = 0 Then
                ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
            Else
                ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shift+Enter triggers the final save. Ctrl+A arrives as character code 1, so Ctrl+A triggers
    ''' the temporary save.
    ''' </summary>
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then InvokeOnClick(SabtBtn, New EventArgs())
        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then InvokeOnClick(Tempbtn, New EventArgs())
    End Sub
    ''' <summary>
    ''' The amount box shows the bank row's AmountIn. Currency rates and the currency button's row
    ''' are loaded only for documents already saved (DocCode above 0), so new documents keep the
    ''' control defaults.
    ''' </summary>
    Private Sub SetFormValues(Doc As DocumentCls)
        CashRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Cash)
        BankRow = DirectCast(Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank), BankDocRow)
        If ViewMode Then
            BanksNameCMB.Properties.NullText = BankRow.Account.Title
        Else
            BankAccountCode = BankRow.AccountCode
        End If
        CommentBox.EditValue = Doc.Comment
        DateBox.ShamsiDate = Doc.DocDate
        AmountOUTBox.EditValue = BankRow.AmountIn
        NumberBox.EditValue = BankRow.Number
        StrCodeBox.EditValue = Doc.StrCode
        NumCodeBox.EditValue = Doc.NumCode
        If Doc.DocCode > 0 Then
            CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3
            CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
            CurrencyChangeBottonCtrl1.DocRow = BankRow
        End If
    End Sub
    ''' <summary>
    ''' The same amount goes to CashRow.AmountOut and BankRow.AmountIn, so the two rows stay equal.
    ''' Both rows get identical currency amounts and comment. CDec on an empty box throws, and the
    ''' calling click handler catches that.
    ''' </summary>
    Private Sub SaveDocumentData()
        BankRow.AccountCode = BankAccountCode
        BankRow.Comment = CommentBox.EditValue
        BankRow.Number = NumberBox.EditValue
        CashRow.Comment = CommentBox.EditValue
        CashRow.AmountOut = CDec(AmountOUTBox.EditValue)
        BankRow.AmountIn = CDec(AmountOUTBox.EditValue)
        BankRow.Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
        BankRow.Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
        BankRow.Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)
        CashRow.Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
        CashRow.Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
        CashRow.Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)
        Document.Comment = CommentBox.EditValue
        Document.DocDate = DateBox.ShamsiDate
        Document.DocMiladiDate = DateBox.MiladiDate
        Document.StrCode = CStr(StrCodeBox.EditValue)
        Document.NumCode = CLng(NumCodeBox.EditValue)
        Document.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
        Document.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
        Document.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3
        Document.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
        Document.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
        Document.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3
        Document.ProjectID = ProjectID
    End Sub
    ''' <summary>
    ''' Only the bank choice is checked here. Date, amount and codes are not validated.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If BankAccountCode <= 0 Then
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            BanksNameCMB.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' On an exception it shows the not-saved message and returns the default False, which keeps
    ''' the form open.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try
            Document.Save(True)
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        End Try
    End Function
    ''' <summary>
    ''' Order matters: IsTemp is set first, then validation, copying and saving. DialogResult
    ''' becomes OK only after a successful save, and printing and SMS use the saved Document.
    ''' </summary>
    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            Document.IsTemp = False
            If Not IsValidate() Then Return
            SaveDocumentData()
            If Not SaveDocument() Then Return
            DialogResult = System.Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Document, Nothing, False)

            If SMSActivatedCHK.Checked Then Document.SendSMS()
            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Sets Cancel so a modal CustomShow returns False.
    ''' </summary>
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub DocSimpleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormSetting()
    End Sub
    ''' <summary>
    ''' The print and SMS boxes can be checked only when the lock enables their feature. For
    ''' example, a stored True with SMS disabled still leaves the box unchecked. Errors are ignored.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim KeyStr As String = Name
            SetFormBounds(Me, KeyStr)
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." & KeyStr & "PrintActive", False, , KeyStr & "PrintActive") And PrintActivateChk.Enabled
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." & KeyStr & "DocSMSactive", False, , Nothing) And SMSActivatedCHK.Enabled
            MenuStrip1.Active()
            FormLayout.RestoreFormLayoutFromDataBase(LayoutControl1, KeyStr)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens print layout selection for the document layout group.
    ''' </summary>
    Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub

    ''' <summary>
    ''' The handler supplies a document when the layout manager creates a report for preview or
    ''' design.
    ''' </summary>
    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim GridMng As New GridLayoutManagerCTRL
            GridMng.GridInfoObject = PrintDocumentSystem.DocumentGim
            AddHandler GridMng.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GridMng.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a document code. A positive value goes in the first constructor argument. A
    ''' negative value goes, with its sign removed, in the second argument; for example, -15 gives
    ''' DocumentCls(0, 15). A code of zero, or a failed load, falls back to an empty document.
    ''' Cancelling the input throws NullException.
    ''' </summary>
    Private Sub RP_ReportIsCreating(Sender As ReportPrint)
        Dim DocCode = MyInput.MyInputBox(My.Resources.GetDocumentCode, 0, Nothing, Nothing, Nothing)
        If DocCode Is Nothing Then Throw New MyObjects.NullException
        Dim Doc As DocumentCls = Nothing

        Try
            If DocCode <> 0 Then Doc = New DocumentCls(CInt(IIf(DocCode > 0, DocCode, 0)), CInt(IIf(DocCode > 0, 0, -DocCode)))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
        If Doc Is Nothing Then Doc = New DocumentCls()
        Sender._PrintReportGuid = New PrintDocumentSystem(Doc, Sender._GIM)
    End Sub

    ''' <summary>
    ''' Switches to the full document form. As an MDI child it opens that form and closes this one.
    ''' As a dialog it hides itself, shows the full form modally and passes that form's save result
    ''' on as its own DialogResult.
    ''' </summary>
    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        Try
            If _NotShowModal Then
                DocumentForm.CustomShow(Document, ViewMode, True, False)
                Me.Close()
            Else
                Me.Hide()
                Dim IsDocSave As Boolean = DocumentForm.CustomShow(Document, ViewMode, False, False)
                Me.DialogResult = IIf(IsDocSave, System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult.Cancel)
                Me.Close()
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the final save, except the document is stored with IsTemp set to True.
    ''' </summary>
    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try
            Document.IsTemp = True
            If Not IsValidate() Then Return
            SaveDocumentData()
            If Not SaveDocument() Then Return
            DialogResult = System.Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Document, Nothing, False)

            If SMSActivatedCHK.Checked Then Document.SendSMS()
            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Delete clears the project, so ProjectID reads zero and the document is saved without a
    ''' project.
    ''' </summary>
    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        If e.KeyCode = Keys.Delete Then sender.EditValue = Nothing
    End Sub
End Class
