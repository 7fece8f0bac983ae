' Edits a simple accounting document made of one cash-paid row and one expense row, in view,
' non-modal or modal mode. CustomShow creates the form and calls IniTialize, which copies the
' document into the controls and keeps references to the two rows in CashRow and CostRow. On save,
' IsValidate checks the account, SaveDocumentData writes the controls back through those row
' references, and SaveDocument persists the document. The form then optionally prints and sends
' SMS before closing. Window bounds, checkbox states and layout are stored per form name on close
' and restored on load.
Option Compare Text

#Region "Imports"

Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.myTools


#End Region

Public Class DocSimpleCashCostForm

    ''' <summary>
    ''' Created only on the view and non-modal MDI paths of CustomShow; stays Nothing for modal
    ''' dialogs.
    ''' </summary>
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' True when the form runs as a non-modal MDI child; the advanced-document menu handler uses it
    ''' to choose between closing directly and relaying a dialog result.
    ''' </summary>
    Private _NotShowModal As Boolean

#Region "Variables"

    ''' <summary>
    ''' Must be set before IniTialize, because SetFormValues and SetACCDataSources branch on it.
    ''' </summary>
    Private ViewMode As Boolean

    Public Document As DocumentCls
    ''' <summary>
    ''' Point into Document's own rows, so SaveDocumentData changes the document through them;
    ''' filled by SetFormValues.
    ''' </summary>
    Private CashRow As DocRowCls, CostRow As DocRowCls


#End Region

#Region "Properties"

    ''' <summary>
    ''' In view mode nothing is bound and the combo shows the cost account title through NullText
    ''' instead; otherwise it lists cost accounts and applies the saved grid layout and focus field,
    ''' which defaults to Title.
    ''' </summary>
    Private Sub SetACCDataSources()
        If ViewMode = False Then
            Dim aTable As DataTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Cost, 0)
            AccountsCMB.Properties.DataSource = aTable
            AccountsCMB.Properties.DisplayMember = "Title"
            AccountsCMB.Properties.ValueMember = "AccountSysCode"
            Dim AccountsCMBFocusName = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", Nothing, Nothing))
            Dim cmb As New Belroro.net.Customizer.GridLookUpEditCustomizer(AccountsCMB, AccountsCMBFocusName, True)
            cmb.LoadLayout("DocFormAccountCMBLookupGrid")
            cmb.SetDefaultSettings()
        End If
    End Sub

    ''' <summary>
    ''' Zero stands for no selection: the setter stores DBNull for 0 and the getter maps a null
    ''' value back to 0, which IsValidate rejects.
    ''' </summary>
    Public Property AccountCode() As Integer
        Get
            Return CInt(DataTools.NullFilter(AccountsCMB.EditValue, 0))
        End Get
        Set(ByVal value As Integer)
            AccountsCMB.EditValue = IIf(value = 0, DBNull.Value, CObj(value))
        End Set
    End Property


#End Region

#Region "Sub New"

    ''' <summary>
    ''' Order matters: Document must be assigned before the ProjectID setter runs, since that setter
    ''' reads Document.DocCode.
    ''' </summary>
    Private Sub IniTialize(ByVal Doc As DocumentCls)
        LoadProjectCmbData()
        SetFormValues(Doc)
        Me.Document = Doc
        SetACCDataSources()
        Me.ProjectID = Document.ProjectID
    End Sub

    ''' <summary>
    ''' True only when the document has exactly two rows and both a cash row and an expense row are
    ''' found; a three-row document returns False before any lookup.
    ''' </summary>
    Public Shared Function CheckDoc(ByVal Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count <> 2 Then Return False
        Dim cashdoc = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.PaidByCash, Nothing)
        Dim costdoc = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Expense, Nothing)
        Return cashdoc IsNot Nothing And costdoc IsNot Nothing
    End Function

    ''' <summary>
    ''' Returns True only on the modal path when the dialog closed with OK; the view and non-modal
    ''' paths return False even when the form opens.
    ''' </summary>
    Public Shared Function CustomShow(Optional ByVal DocVar As DocumentCls = Nothing, Optional ByVal VMode As Boolean = False, Optional NotShowModal As Boolean = False) As Boolean

        Try
            Dim aFrm As New DocSimpleCashCostForm
            aFrm.ViewMode = VMode
            aFrm._NotShowModal = NotShowModal

            If DocVar Is Nothing Then Return False

            ' View mode shows the form as a non-modal MDI child with every input locked and the
            ' save, print and SMS controls hidden.
            If VMode = True Then
                aFrm.MdiParent = AppVar.MainMIDIForm
                aFrm.ChildFormProperties = New FormTools.ChildFormProperties(aFrm, FormTools.FormTypeEnum.MdiSizeable, Nothing)

                aFrm.IniTialize(DocVar)
                aFrm.SabtBtn.Visible = False
                aFrm.DateBox.Editable = False
                aFrm.AmountOUTBox.Properties.ReadOnly = True
                aFrm.CommentBox.Properties.ReadOnly = True
                aFrm.PrintActivateChk.Visible = False
                aFrm.SMSActivatedCHK.Visible = False
                aFrm.AccountsCMB.Properties.ReadOnly = True

                aFrm.NumCodeBox.Properties.ReadOnly = True
                aFrm.StrCodeBox.Properties.ReadOnly = True
                aFrm.CurrencyRateEditCtrl1.Editable = False

                aFrm.Show()
            Else

                ' If the new form is not active and a matching form is already open, the new
                ' instance is discarded, the existing one is focused, and False is returned;
                ' otherwise both branches open it as an MDI child.
                If (NotShowModal) Then
                    If Not PublicTools.IsFormActive(aFrm) Then
                        Dim frmm = CType(PelvaVel.GDI.FindForm(My.Application.OpenForms, aFrm, False), Form)
                        If frmm IsNot Nothing Then
                            aFrm.Close()
                            aFrm = Nothing
                            frmm.Focus()
                            Return False
                        End If

                        aFrm._NotShowModal = True
                        aFrm.ChildFormProperties = New FormTools.ChildFormProperties(aFrm, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        aFrm.MdiParent = AppVar.MainMIDIForm
                        aFrm.IniTialize(DocVar)
                        aFrm.Show()
                    Else
                        aFrm._NotShowModal = True
                        aFrm.ChildFormProperties = New FormTools.ChildFormProperties(aFrm, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        aFrm.MdiParent = AppVar.MainMIDIForm
                        aFrm.IniTialize(DocVar)
                        aFrm.Show()
                    End If
                Else

                    ' ShowDialog blocks until the form closes; DialogResult is read before Dispose
                    ' releases the form.
                    aFrm.IniTialize(DocVar)
                    aFrm.ShowDialog(AppVar.MainMIDIForm)
                    Dim IsOk As Boolean = aFrm.DialogResult = System.Windows.Forms.DialogResult.OK
                    aFrm.Dispose()
                    Return IsOk
                End If
            End If
            Return False
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Settings are written only when the program's SaveFormOnExit option is on.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit = True Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub SaveFormSetting()

        Try
            Dim aFormName As String = Me.Name

            ' Bounds are stored only in the Normal state, so a maximized or minimized size never
            ' replaces the restored size.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & aFormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), Nothing)
            End If
            MySetting.SqlSaveSetting("Interface." & aFormName & "PrintActive", CStr(PrintActivateChk.Checked), Nothing)
            MySetting.SqlSaveSetting("Interface." & aFormName & "DocSMSactive", CStr(SMSActivatedCHK.Checked), Nothing)
            ' Exceptions are swallowed so a settings failure cannot block closing.
            FormLayout.AddFormLayoutToDataBase(LayoutControl1, aFormName)
        Catch exp As Exception

        End Try
    End Sub


#End Region

#Region "Project"
    Private Sub LoadProjectCmbData()

        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList(False)

    End Sub

    ''' <summary>
    ''' For a new document (DocCode 0) the passed value is ignored and the default project is used;
    ''' for example, with default 5 the combo shows 5 whatever value arrives, and a default of 0
    ''' leaves it empty.
    ''' </summary>
    Public Property ProjectID() As Integer
        Get
            Return CInt(DataTools.NullFilter(ProjectCmb.EditValue, 0))
        End Get
        Set(ByVal value As Integer)
            If Document.DocCode = 0 Then
                ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, CObj(ProgramSetting.Doc.ProjectDefaultID))

            Else
                ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, CObj(value))

            End If
        End Set
    End Property

#End Region

#Region "Get\Set Form Values"

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter runs the save button; character code 1 with Ctrl held (Ctrl+A) runs the
        ' temporary-save button.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then
            InvokeOnClick(SabtBtn, New System.EventArgs)
        End If
        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then
            InvokeOnClick(Tempbtn, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Expects the document to contain both a cash row and an expense row, as CheckDoc tests.
    ''' </summary>
    Private Sub SetFormValues(ByVal Doc As DocumentCls)
        Me.CashRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.PaidByCash, Nothing)
        Me.CostRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Expense, Nothing)

        If ViewMode = True Then
            AccountsCMB.Properties.NullText = CostRow.Account.Title
        Else
            AccountCode = CostRow.AccountCode
        End If
        CommentBox.EditValue = Doc.Comment
        DateBox.ShamsiDate = Doc.DocDate

        ' The single amount comes from the cash row's AmountOut; SaveDocumentData writes it back
        ' to both rows.
        AmountOUTBox.EditValue = CashRow.AmountOut

        StrCodeBox.EditValue = Doc.StrCode
        NumCodeBox.EditValue = Doc.NumCode

        ' Currency rates and the currency button's row are loaded only for saved documents; new
        ' documents keep the controls' own defaults.
        If Doc.DocCode > 0 Then
            CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3
            CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2

            CurrencyChangeBottonCtrl1.DocRow = CashRow
        End If
    End Sub

    ''' <summary>
    ''' Copies control values into the rows and the document without persisting them. One amount
    ''' feeds both sides, so entering 500 sets the cash AmountOut and the cost AmountIn to 500,
    ''' keeping the two rows equal.
    ''' </summary>
    Private Sub SaveDocumentData()

        'اطلاعات مربوط به حساب ها
        CostRow.AccountCode = AccountCode
        CostRow.Comment = CStr(CommentBox.EditValue)
        CashRow.Comment = CStr(CommentBox.EditValue)
        CashRow.AmountOut = CDec(AmountOUTBox.EditValue)
        CostRow.AmountIn = CDec(AmountOUTBox.EditValue)

        '' قسمت اطلاعات مربوط به سند
        Document.Comment = CType(CommentBox.EditValue, String)
        Document.DocDate = DateBox.ShamsiDate
        Document.DocMiladiDate = DateBox.MiladiDate
        Document.StrCode = CStr(StrCodeBox.EditValue)
        Document.NumCode = CLng(NumCodeBox.EditValue)

        ' Amount
        CostRow.Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
        CostRow.Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
        CostRow.Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)

        CashRow.Cur1Amount = CDec(CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue)
        CashRow.Cur2Amount = CDec(CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue)
        CashRow.Cur3Amount = CDec(CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue)

        ''Rate
        Document.CurBaseRate1 = CurrencyRateEditCtrl1.CurrencyBaseRate1
        Document.CurBaseRate2 = CurrencyRateEditCtrl1.CurrencyBaseRate2
        Document.CurBaseRate3 = CurrencyRateEditCtrl1.CurrencyBaseRate3

        Document.CurRate1Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate1
        Document.CurRate2Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate2
        Document.CurRate3Part2 = CurrencyRateEditCtrl1.CurrencyPart2Rate3

        'Project
        Document.ProjectID = ProjectID

    End Sub

    ''' <summary>
    ''' Only the cost account is checked; it must be a positive code.
    ''' </summary>
    Private Function IsValidate() As Boolean

        If AccountCode <= 0 Then
            MyMsg.MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            AccountsCMB.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True after Document.Save succeeds; on an exception it shows the not-saved message
    ''' and falls through to the default False.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try
            Document.Save(True)
            Return True
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, My.Resources.NotSaved, False, "")
        End Try
    End Function


#End Region

#Region "Buttons"


    ''' <summary>
    ''' Marks the document final, validates, writes and saves it. DialogResult becomes OK only after
    ''' a successful save, which CustomShow's modal path reads; printing and SMS follow, based on
    ''' the checkboxes.
    ''' </summary>
    Private Sub SabtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
        Try

            Document.IsTemp = False
            If Not IsValidate() Then
                Exit Sub
            End If
            SaveDocumentData()

            If SaveDocument() = False Then
                Exit Sub
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked = True Then
                PrintDocumentSystem.PrintDocument(Me.Document, Nothing, False)
            End If
            If SMSActivatedCHK.Checked Then
                Document.SendSMS()
            End If
            Me.Close()
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Sets Cancel, so the modal CustomShow call returns False.
    ''' </summary>
    Private Sub CancelBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

    Private Sub DocSimpleForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormSetting()
    End Sub

#Region "Load Form Setting"

    Private Sub LoadFormSetting()

        Try

            Dim aFormName As String = Me.Name

            PublicTools.SetFormBounds(Me, aFormName)

            'PrintActivate
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            ' Each option is checked only when both the stored setting and the licence feature
            ' allow it, so a disabled feature always starts unchecked.
            PrintActivateChk.Checked = CBool(MySetting.SqlGetSetting("Interface." & aFormName & "PrintActive", False, Nothing, aFormName & "PrintActive") And PrintActivateChk.Enabled)
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            SMSActivatedCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." & aFormName & "DocSMSactive", False, Nothing, Nothing) And SMSActivatedCHK.Enabled)

            'Form MenuStrip
            Me.MenuStrip1.Active()


            'LayOut
            FormLayout.RestoreFormLayoutFromDataBase(LayoutControl1, aFormName)

            DateBox.Focus()
        Catch exp As Exception

        End Try
    End Sub

#End Region

#Region "Menu"

    ''' <summary>
    ''' Opens the print-layout selection for the document grid info.
    ''' </summary>
    Private Sub SelectPrintLayoutM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub

    Private Sub PrintLayoutsManagerM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim RunTime As New GridLayoutManagerCTRL
            RunTime.GridInfoObject = PrintDocumentSystem.DocumentGim
            AddHandler RunTime.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            RunTime.ShowPrintLayoutManagerForm()
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a document code and builds the print source for the report being created.
    ''' Cancelling throws NullException. A positive input goes to the first constructor argument,
    ''' and a negative one goes to the second with its sign removed: -12 gives New DocumentCls(0,
    ''' 12). Zero or a load error falls back to an empty document.
    ''' </summary>
    Private Sub RP_ReportIsCreating(sender As ReportPrint)
        Dim Input = MyInput.MyInputBox(My.Resources.GetDocumentCode, 0, Nothing, Nothing, Nothing)
        If Input Is Nothing Then
            Throw New MyObjects.NullException
        End If

        Dim Doc As DocumentCls = Nothing
        Try
            If Input <> 0 Then Doc = New DocumentCls(CInt(IIf(Input > 0, Input, 0)), CInt(IIf(Input > 0, 0, -Input)))
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try

        If Doc Is Nothing Then Doc = New DocumentCls
        sender._PrintReportGuid = New PrintDocumentSystem(Doc, sender._GIM)
    End Sub


    ''' <summary>
    ''' Switches to the full document form. As a non-modal child it opens that form and closes this
    ''' one. As a dialog it hides itself, shows DocumentForm modally, and copies its outcome into
    ''' this form's DialogResult so the original caller sees it.
    ''' </summary>
    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        Try
            If _NotShowModal = True Then
                DocumentForm.CustomShow(Document, ViewMode, True, False)
                Me.Close()
            Else

                Me.Hide()
                Dim IsOk As Boolean = DocumentForm.CustomShow(Document, ViewMode, False, False)
                DialogResult = CInt(IIf(IsOk = True, System.Windows.Forms.DialogResult.OK, System.Windows.Forms.DialogResult.Cancel))
                Me.Close()
            End If
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Same flow as the save button, except the document is saved as temporary.
    ''' </summary>
    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try

            Document.IsTemp = True
            If Not IsValidate() Then
                Exit Sub
            End If
            SaveDocumentData()

            If SaveDocument() = False Then
                Exit Sub
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked = True Then
                PrintDocumentSystem.PrintDocument(Me.Document, Nothing, False)
            End If
            If SMSActivatedCHK.Checked Then
                Document.SendSMS()
            End If
            Me.Close()
        Catch exp As Exception
            MyMsg.MyErrorMsgBox(exp, "", False, PublicTools.EmailErrMsg(exp, System.Reflection.MethodInfo.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Delete clears the project selection, so ProjectID reads 0.
    ''' </summary>
    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub
End Class
