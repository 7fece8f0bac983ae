' Edits a two-row document in a form: one cash row holding the amount and one person-account row
' that offsets it. CustomShow creates the form and picks read-only MDI view, non-modal MDI child
' or modal dialog, calling IniTialize before the form is shown. IniTialize fills the controls from
' the document, then the account lookup, then the project. The save buttons validate the account,
' copy the controls back into both rows and the document, save, then optionally print and send
' SMS. LoadFormSetting reads CashRow on Load, so IniTialize must run before Show.
Option Compare Text
Imports PelvaVel.MyObjects
Imports myTools = PelvaVel.myTools.DataTools
Imports PelvaVel
Imports PelvaVel.FormTools
Imports PelvaVel.PrintForm
Imports Belroro.net.Customizer

Public Class DocSimpleCashPersonForm
#Region "Const"
	''' <summary>
	''' StatusCMB index for money in; SetFormValues and SaveDocumentData map index 0 to AmountIn and
	''' any other index to AmountOut.
	''' </summary>
	Private Const CMBAmountINStatus As Integer = 0
	Private Const CMBAmountOutStatus As Integer = 1
#End Region

	Public ChildFormProperties As ChildFormProperties
	''' <summary>
	''' True when the form runs as a non-modal MDI child; the advanced-document menu uses it to
	''' choose between reopening non-modally and returning a dialog result.
	''' </summary>
	Private _NotShowModal As Boolean
	''' <summary>
	''' In view mode the account lookup gets no data source and the account title is shown through
	''' NullText instead.
	''' </summary>
	Private ViewMode As Boolean
#Region "Variable"
	Public Document As DocumentCls
	''' <summary>
	''' Taken from Document in SetFormValues; SaveDocumentData writes into these same row objects
	''' before Document.Save.
	''' </summary>
	Private CashRow As DocRowCls
	Private PersonRow As DocRowCls
	''' <summary>
	''' Created only outside view mode, which is why FormClosing checks it for Nothing before
	''' disposing.
	''' </summary>
	Public LC As GridLookUpEditCustomizer
#End Region
	Private Sub SetACCDataSources()

		If Not ViewMode Then

			Dim DisplayMember As String
			' The configured column (default "Title") is passed to the grid customizer, while the
			' combo's own DisplayMember stays fixed to Title.
			DisplayMember = CStr(MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title"))

			Dim _AccountsList As DataTable
			_AccountsList = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person)
			AccountsCMB.Properties.DataSource = _AccountsList
			AccountsCMB.Properties.DisplayMember = "Title"
			AccountsCMB.Properties.ValueMember = "AccountSysCode"

			LC = New GridLookUpEditCustomizer(AccountsCMB, DisplayMember, True)
			LC.LoadLayout("DocFormAccountCMBLookupGrid")
			LC.SetDefaultSettings()
		End If
	End Sub

	''' <summary>
	''' Zero stands for "no account": the setter writes DBNull for 0, and IsValidate rejects any
	''' value of 0 or less.
	''' </summary>
	Public Property AccountCode() As Integer
		Get
			Return CInt(myTools.NullFilter(AccountsCMB.EditValue))
		End Get
		Set(ByVal value As Integer)
			AccountsCMB.EditValue = IIf(value = 0, DBNull.Value, value)
		End Set
	End Property

	''' <summary>
	''' SetFormValues runs before Document is assigned, and ProjectID is set last because its setter
	''' reads Document.DocCode.
	''' </summary>
	Private Sub IniTialize(ByVal Doc As DocumentCls)
		LoadProjectCmbData()
		SetFormValues(Doc)
		Document = Doc
		SetACCDataSources()

		' The balance tooltip on LostFocus is wired only for users passing the Account_ShowInfo
		' policy check.
		If CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True) Then
			AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
		End If
		ProjectID = Document.ProjectID

	End Sub
	''' <summary>
	''' A document fits this form only with exactly two rows, one found as the Amount row and one as
	''' the Person row.
	''' </summary>
	Public Shared Function CheckDoc(ByVal Doc As DocumentCls) As Boolean
		If Not (Doc.DocRows.Count = 2) Then Return False
		Dim DocRow7 As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Amount)
		Dim DocRow0 As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
		Return DocRow7 IsNot Nothing And DocRow0 IsNot Nothing
	End Function
	''' <summary>
	''' Returns True only from the modal path when the user saved; the view and non-modal paths fall
	''' through to End Function and return False.
	''' </summary>
	Public Shared Function CustomShow(Optional ByVal DocVar As DocumentCls = Nothing, Optional ByVal VMode As Boolean = False, Optional ByVal NotShowModal As Boolean = False) As Boolean
		Try
			Dim F As New DocSimpleCashPersonForm
			F.ViewMode = VMode
			F._NotShowModal = NotShowModal
			If DocVar Is Nothing Then
				Return False
			End If

			If VMode Then
				F.MdiParent = AppVar.MainMIDIForm
				F.ChildFormProperties = New ChildFormProperties(F, FormTypeEnum.MdiSizeable)
				F.IniTialize(DocVar)

				F.SabtBtn.Visible = False
				F.DateBox.Editable = False
				F.AmountINBox.Properties.ReadOnly = True
				F.StrCodeBox.Properties.ReadOnly = True
				F.NumCodeBox.Properties.ReadOnly = True
				F.CommentBox.Properties.ReadOnly = True
				F.PrintActivateChk.Visible = False
				F.SMSActivatedCHK.Visible = False
				F.AccountsCMB.Properties.ReadOnly = True
				F.CurrencyRateEditCtrl1.Editable = False
				F.Show()

			Else
				If NotShowModal Then
					' When another matching form is already open, that form gets focus and the new
					' instance is closed.
					If Not IsFormActive(F) Then
						Dim Fps As Form = GDI.FindForm(My.Application.OpenForms, F)
						If Fps IsNot Nothing Then
							F.Close()
							F = Nothing
							Fps.Focus()
							Return False
						Else
							F._NotShowModal = True
							F.ChildFormProperties = New ChildFormProperties(F, FormTypeEnum.MdiSizeable)
							F.MdiParent = AppVar.MainMIDIForm
							F.IniTialize(DocVar)
							F.Show()
						End If
					Else
						F._NotShowModal = True
						F.ChildFormProperties = New ChildFormProperties(F, FormTypeEnum.MdiSizeable)
						F.MdiParent = AppVar.MainMIDIForm
						F.IniTialize(DocVar)
						F.Show()

					End If
				Else
					' Modal path: the result is read from DialogResult before the form is
					' disposed.
					F.IniTialize(DocVar)
					F.ShowDialog(AppVar.MainMIDIForm)
					Dim Saved As Boolean = (F.DialogResult = Windows.Forms.DialogResult.OK)
					F.Dispose()
					Return Saved
				End If
			End If


		Catch ex As Exception
			' Exceptions are reported and the function returns its default False.
			MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
		End Try
	End Function

	Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If ProgramSetting.Program.SaveFormOnExit Then
			SaveFormSetting()
		End If
		If LC IsNot Nothing Then
			LC.Dispose()
		End If

	End Sub
	''' <summary>
	''' Keys are "Interface." + form name + suffix; bounds are stored only in Normal state so a
	''' maximized or minimized size is never saved. Failures are ignored.
	''' </summary>
	Private Sub SaveFormSetting()
		Dim FormName As String
		Try
			FormName = Me.Name
			If (Me.WindowState = FormWindowState.Normal) Then
				MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
			End If
			MySetting.SqlSaveSetting("Interface." & FormName & "PrintActive", PrintActivateChk.Checked)
			MySetting.SqlSaveSetting("Interface." & FormName & "DocSMSactive", SMSActivatedCHK.Checked)

			FormLayout.AddFormLayoutToDataBase(MainLayout, FormName)
		Catch
		End Try
	End Sub
	Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Shift+Enter runs the final save.
		If (Asc(e.KeyChar) = Keys.Enter) And My.Computer.Keyboard.ShiftKeyDown Then
			Me.InvokeOnClick(SabtBtn, New EventArgs)
		End If
		' Ctrl+A arrives as character code 1 and runs the temporary save.
		If (Asc(e.KeyChar) = 1) And My.Computer.Keyboard.CtrlKeyDown Then
			Me.InvokeOnClick(Tempbtn, New EventArgs)
		End If
	End Sub
	''' <summary>
	''' بارگذاری و نمایش اطلاات یک سند در حالت ویرایش در فرم
	''' </summary>
	Private Sub SetFormValues(ByVal Doc As DocumentCls)
		' Both rows are dereferenced below, so a document that fails CheckDoc would throw here.
		CashRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Amount)
		PersonRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
		If ViewMode Then
			AccountsCMB.Properties.NullText = PersonRow.Account.Title
		Else
			Me.AccountCode = PersonRow.AccountCode
		End If
		CommentBox.EditValue = Doc.Comment
		DateBox.ShamsiDate = Doc.DocDate
		StrCodeBox.EditValue = Doc.StrCode
		NumCodeBox.EditValue = Doc.NumCode

		AmountINBox.EditValue = CashRow.Amount
		' The cash row's status picks the combo index: AmountIn gives 0, anything else 1.
		StatusCMB.SelectedIndex = IIf(CashRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, 0, 1)
		' Currency rates and the currency button's row are loaded only for documents that already
		' have a code; a new document keeps the controls' defaults.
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
    ''' جمع آوری اطلاعات از کنترل های موجود در فرم و ذخیره آن در یک سند
    ''' </summary>
    Private Sub SaveDocumentData()
		' The person row mirrors the cash row: same comment, amount and currency amounts, opposite
		' status.
		PersonRow.AccountCode = AccountCode
		PersonRow.Comment = CommentBox.EditValue
		CashRow.Comment = CommentBox.EditValue
		CashRow.Amount = CDec(AmountINBox.EditValue)
		CashRow.AmountStatus = IIf(StatusCMB.SelectedIndex = 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
		CashRow.Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
		CashRow.Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
		CashRow.Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue
		PersonRow.Cur1Amount = CurrencyChangeBottonCtrl1.Cur1RepBox.EditValue
		PersonRow.Cur2Amount = CurrencyChangeBottonCtrl1.Cur2RepBox.EditValue
		PersonRow.Cur3Amount = CurrencyChangeBottonCtrl1.Cur3RepBox.EditValue

		PersonRow.Amount = AmountINBox.EditValue
		' Opposite of the cash row: with index 0 the cash row becomes AmountIn and the person row
		' AmountOut; with index 1 it is the reverse.
		PersonRow.AmountStatus = IIf(StatusCMB.SelectedIndex = 1, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut)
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
		Document.ProjectID = ProjectID

	End Sub
	''' <summary>
	''' Only the account is checked; a failure shows a message and moves focus to the account combo.
	''' </summary>
	Private Function IsValidate() As Boolean
		If (AccountCode <= 0) Then
			MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical)
			AccountsCMB.Focus()
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' On failure the error is shown and Exit Function returns the default False, which stops the
	''' button handlers.
	''' </summary>
	Public Function SaveDocument() As Boolean
		Try
			Document.Save(True)
			Return True
		Catch ex As Exception
			MyErrorMsgBox(ex, My.Resources.NotSaved)
            Exit Function
		End Try
	End Function
	Private Sub SabtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
		Try
			' Marks the document as final before validation; Tempbtn_Click follows the same steps
			' with IsTemp True.
			Document.IsTemp = False
			If Not IsValidate() Then
				Exit Sub
			End If
			SaveDocumentData()
			If Not SaveDocument() Then
				Exit Sub
			End If
			' Set before printing and SMS, so a modal caller sees the save as done even if a later
			' step throws.
			Me.DialogResult = Windows.Forms.DialogResult.OK
			If PrintActivateChk.Checked Then
				PrintDocumentSystem.PrintDocument(Document, Nothing, False)
			End If
			If SMSActivatedCHK.Checked Then
				Document.SendSMS()
			End If
			Me.Close()


		Catch ex As Exception
			MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
		End Try
	End Sub
	Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	Private Sub DocSimpleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		LoadFormSetting()
	End Sub
	''' <summary>
	''' Checkbox states need both the stored setting and the licensed feature; for example, a stored
	''' PrintActive of True with DocPrint disabled leaves the box unchecked. Any error is swallowed.
	''' </summary>
	Private Sub LoadFormSetting()
		Try

			Dim FormName As String = Me.Name
			PublicTools.SetFormBounds(Me, FormName)
			Me.PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
			Me.PrintActivateChk.Checked = (MySetting.SqlGetSetting("Interface." & FormName & "PrintActive", False, , FormName & "PrintActive") And Me.PrintActivateChk.Enabled)
			Me.SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
			ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)

			Me.SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." & FormName & "DocSMSactive") And Me.SMSActivatedCHK.Enabled
			MenuStrip1.Active()

			FormLayout.RestoreFormLayoutFromDataBase(Me.MainLayout, FormName)

			' The amount caption is chosen once, from the status loaded into CashRow.
			AmountLay.Text = IIf(CashRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, My.Resources.AmountInTXT, My.Resources.AmountOutTXT)

			DateBox.Focus()

		Catch

		End Try
	End Sub
	Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
		PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
	End Sub

	Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click
		Try
			Dim P As New GridLayoutManagerCTRL
			P.GridInfoObject = PrintDocumentSystem.DocumentGim
			AddHandler P.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
			P.ShowPrintLayoutManagerForm()
		Catch ex As Exception
			MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
		End Try
	End Sub
	Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
		' The entered code picks the document: a positive value is passed as the first constructor
		' argument, a negative one as the second after sign flip (-15 gives New DocumentCls(0,
		' 15)), and 0 gives an empty document.
		Dim DocCode As Object = MyInputBox(My.Resources.GetDocumentCode, 0)

		If DocCode Is Nothing Then
			' Cancelling the input box aborts report creation by throwing.
			Throw New MyObjects.NullException
		End If
		Dim Doc As DocumentCls = Nothing
		Try
			If DocCode <> 0 Then Doc = New DocumentCls(CInt(IIf(DocCode > 0, DocCode, 0)), CInt(IIf(DocCode > 0, 0, -DocCode)))
		Catch ex As Exception
			MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

		End Try
		' A load failure falls back to an empty document so the report can still be built.
		If Doc Is Nothing Then Doc = New DocumentCls
		sender._PrintReportGuid = New PrintDocumentSystem(Doc, sender._GIM)

	End Sub
	Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
		Try
			' The same Document object is handed over: non-modally the advanced form opens and
			' this one closes; modally this form hides and passes on the advanced form's result.
			If _NotShowModal Then
				DocumentForm.CustomShow(Document, ViewMode, True)
				Me.Close()
			Else
				Me.Hide()
				Dim ReturnValue As Boolean = DocumentForm.CustomShow(Document, ViewMode)
				Me.DialogResult = IIf(ReturnValue, DialogResult.OK, DialogResult.Cancel)
				Me.Close()
			End If
		Catch ex As Exception
			MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
		End Try

	End Sub
	Private Sub AccountsCMB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			' Shows the selected account's Remain, formatted as currency, in a tooltip; errors are
			' ignored.
			If (AccountCode > 0) Then
				Dim Acc As New AccountCls(CInt(AccountsCMB.EditValue))
				AccountsCMB.ToolTip = Acc.Remain.ToString("c")
				AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.TopRight)

			End If
		Catch ex As Exception

		End Try

	End Sub

    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try
			' Same flow as the final save, except the document is saved as temporary.
			Document.IsTemp = True
			If Not IsValidate() Then
				Exit Sub
			End If
			SaveDocumentData()
			If Not SaveDocument() Then
                Exit Sub
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then
                PrintDocumentSystem.PrintDocument(Document, Nothing, False)
            End If
            If SMSActivatedCHK.Checked Then
                Document.SendSMS()
            End If
            Me.Close()

		Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
	Private Sub LoadProjectCmbData()
		ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList(False)
	End Sub
	''' <summary>
	''' Delete clears the project, which ProjectID then reads as 0.
	''' </summary>
	Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
		If e.KeyCode = Keys.Delete Then
			sender.EditValue = Nothing
		End If
	End Sub
	Public Property ProjectID() As Integer
		Get
			Return CInt(myTools.NullFilter(ProjectCmb.EditValue))
		End Get
		Set(ByVal value As Integer)
			' For a new document (DocCode 0) the passed value is ignored and the default project
			' from settings is used; 0 in either case becomes DBNull.
			If Document.DocCode = 0 Then
				ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
			Else
				ProjectCmb.EditValue = IIf(value = 0, DBNull.Value, value)
			End If

		End Set
	End Property

End Class
