' A check-in document editor built on DevExpress controls. It edits a document made of one special
' person row, which carries the account, plus check rows shown in a grid backed by an in-memory
' DataTable. CustomShow creates the form and IniTialize copies the document into the controls,
' linking each check row to its grid DataRow through DocRowCTRL. Both save buttons run IsValidate,
' then SaveDocumentData, then SaveDocument. The Handled column separates grid rows already linked
' to a check row from rows the user added, which become new check rows on save.
Imports PelvaVel.myTools
Imports System.Drawing.Printing
Imports PelvaVel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Mask
Imports PelvaVel.MyObjects
Imports Belroro.net.Customizer
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors

Public Class DocSimpleCheckinForm
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' Grid data source. Every row linked to a check row is also that row's DocRowCTRL, so grid
    ''' edits and deletions can be matched back to document rows.
    ''' </summary>
    Private CheckTable As DataTable
    ''' <summary>
    ''' True when the form runs as a non-modal MDI child. It decides how switching to the advanced
    ''' document form closes this one.
    ''' </summary>
    Private _NotShowModal As Boolean
    ''' <summary>
    ''' Read-only display mode. It skips loading the account and bank lists and hides or locks every
    ''' editing control.
    ''' </summary>
    Private ViewMode As Boolean
    Public Document As DocumentCls
    ''' <summary>
    ''' Special row 0 of the document. Its amount is forced to 0 on save, and AmountOut is derived
    ''' from the document remain.
    ''' </summary>
    Private PerosnRow As DocRowCls

    ''' <summary>
    ''' In view mode the account lookup gets no data source, so PrepareTable shows the title through
    ''' NullText instead. The Sayadi status list is bound in both modes.
    ''' </summary>
    Private Sub SetACCDataSources()
        If ViewMode = False Then
            Dim ACCTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
            AccountsCMB.Properties.DataSource = ACCTable
            AccountsCMB.Properties.DisplayMember = "Title"
            AccountsCMB.Properties.ValueMember = "AccountSysCode"

            Dim FocusField As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title")

            Dim AccountCustomizer = New GridLookUpEditCustomizer(AccountsCMB, FocusField, True)
            AccountCustomizer.LoadLayout("DocFormAccountCMBLookupGrid")
            AccountCustomizer.SetDefaultSettings()

        End If
        SayadiLookUpEdit.DataSource = CheckInDocRow.SayadiInquiryStatusList()
        SayadiLookUpEdit.DisplayMember = "Title"
        SayadiLookUpEdit.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' A stored 0 becomes DBNull so the lookup shows empty, and an empty lookup reads back as 0.
    ''' IsValidate treats 0 as "no account".
    ''' </summary>
    Public Property AccountCode As Integer
        Get
            Return NullFilter(AccountsCMB.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            AccountsCMB.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property

    Private Sub FillBankName()
        If ViewMode = False Then
            ' A failure while loading the bank list is swallowed, leaving whatever items were
            ' already added.
            Try
                For Each DR As DataRow In CheckInDocRow.BankList.Rows
                    BankListCmb.Items.Add(DR("BankName"))
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The table must exist before PrepareTable adds rows, and the account list
    ''' must be bound before PrepareTable sets AccountCode. Document must be assigned before the
    ''' ProjectID setter runs, because that setter reads Document.DocCode.
    ''' </summary>
    Private Sub IniTialize(ByVal Doc As DocumentCls)
        LoadProjectCmbData()
        MakeDatatable()
        SetACCDataSources()
        FillBankName()
        PrepareTable(Doc)
        Document = Doc
        Me.GridControl1.DataSource = Me.CheckTable
        ' The balance hint on leaving the account box is wired only when the user holds the
        ' account-info policy.
        If (CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True)) Then
            AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
        End If
        Me.ProjectID = Document.ProjectID
    End Sub


    ''' <summary>
    ''' Accepts a document only if it has rows, a special row 0 exists, every row except one is a
    ''' check row, and all positive Belongto values on check rows agree. Example: person row plus
    ''' checks with Belongto 5, 0 and 5 gives 3 = 4 - 1, which is accepted. A check with Belongto 7
    ''' alongside the 5s is rejected.
    ''' </summary>
    Public Shared Function CheckDoc(ByVal Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count < 1 Then Return False
        Dim CR As New Collection
        Dim DD = Doc.GetSpecialDocRow(0)
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, CR)
        Dim LastBelong As Integer = 0
        ' Positive Belongto values on check rows must match. A row with 0 is not compared and
        ' does not replace the tracked value.
        For Each K As CheckInDocRow In CR
            If LastBelong > 0 And K.Belongto > 0 Then
                If Not LastBelong = K.Belongto Then Return False
            End If
            If K.Belongto > 0 Then LastBelong = K.Belongto
        Next
        Return (CR.Count = Doc.DocRows.Count - 1) And DD IsNot Nothing
    End Function

    ''' <param name="DocVar">فاکتور طراحی شده</param>
    ''' <returns>وضعیت دیالوگ</returns>
    Public Shared Function CustomShow(Optional ByVal DocVar As DocumentCls = Nothing,
                                      Optional ByVal VMode As Boolean = False,
                                      Optional ByVal NotShowModal As Boolean = False) As Boolean
        ' Three paths: read-only MDI child, non-modal MDI child, or modal dialog. Only the modal
        ' path can return True, and only when the dialog ends with OK. A Nothing document returns
        ' False before any initialization, and errors are reported and give False.
        Try
            Dim CDF As DocSimpleCheckinForm = New DocSimpleCheckinForm
            CDF.ViewMode = VMode
            CDF._NotShowModal = NotShowModal

            If DocVar Is Nothing Then Return False
            If VMode Then
                CDF.MdiParent = AppVar.MainMIDIForm
                CDF.ChildFormProperties = New FormTools.ChildFormProperties(CDF, FormTools.FormTypeEnum.MdiSizeable)
                CDF.IniTialize(DocVar)
                CDF.SabtBtn.Visible = False
                CDF.DateBox.Editable = False

                CDF.CommentBox.Properties.ReadOnly = True
                CDF.StrCodeBox.Properties.ReadOnly = True
                CDF.NumCodeBox.Properties.ReadOnly = True
                CDF.GridView1.OptionsBehavior.Editable = False
                CDF.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                CDF.PrintActivateChk.Visible = False
                CDF.SMSActivatedCHK.Visible = False
                CDF.AccountsCMB.Properties.ReadOnly = True

                CDF.CurrencyRateEditCtrl1.Editable = False
                CDF.Show()
                ' Nothing converted to Boolean yields False.
                Return Nothing
            Else
                If NotShowModal Then
                    If Not PublicTools.IsFormActive(CDF) Then
                        ' If a matching open form is found, the new instance is discarded and the
                        ' existing one is brought forward.
                        Dim DF = GDI.FindForm(My.Application.OpenForms, CDF)
                        If DF IsNot Nothing Then
                            CDF.Close()
                            CDF = Nothing
                            DF.Focus()
                            Return False
                        Else
                            CDF._NotShowModal = True
                            CDF.ChildFormProperties = New FormTools.ChildFormProperties(CDF, FormTools.FormTypeEnum.MdiSizeable)
                            CDF.MdiParent = AppVar.MainMIDIForm
                            CDF.IniTialize(DocVar)
                            CDF.Show()
                        End If
                    Else
                        CDF._NotShowModal = True
                        CDF.ChildFormProperties = New FormTools.ChildFormProperties(CDF, FormTools.FormTypeEnum.MdiSizeable)
                        CDF.MdiParent = AppVar.MainMIDIForm
                        CDF.IniTialize(DocVar)
                        CDF.Show()
                    End If

                Else
                    CDF.IniTialize(DocVar)
                    CDF.ShowDialog(AppVar.MainMIDIForm)
                    ' The result is read before Dispose, since the form cannot be queried
                    ' afterwards.
                    Dim Result As Boolean = CDF.DialogResult = DialogResult.OK
                    CDF.Dispose()
                    Return Result
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function

    ''' <summary>
    ''' Column names must match those read and written by FillCheckFromItsCtrl and
    ''' FillRowFromCheckRow.
    ''' </summary>
    Private Sub MakeDatatable()
        Me.CheckTable = New DataTable
        Dim Dcol As DataColumn

        Dcol = New DataColumn("Comment", GetType(String))
        Dcol.DefaultValue = DBNull.Value

        Me.CheckTable.Columns.Add(Dcol)

        ' In Gregorian mode CheckDate is a real Date. In Shamsi mode it is a string, which
        ' IsDataRowValid checks and ConvertToDBDate later converts.
        If LocalSets.MYDate.MiladiDate Then
            Dcol = New DataColumn("CheckDate", GetType(Date))
            Me.CheckTable.Columns.Add(Dcol)
        Else
            Dcol = New DataColumn("CheckDate", GetType(String))
            Me.CheckTable.Columns.Add(Dcol)
        End If


        Dcol = New DataColumn("BankName", GetType(String))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("CheckSerial", GetType(String))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("AccountNo", GetType(String))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("Ammount", GetType(Decimal))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("SayadiCode", GetType(String))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("SayadiInquiryStatusCode", GetType(Integer))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("IsTransferred", GetType(Boolean))
        Me.CheckTable.Columns.Add(Dcol)

        Dcol = New DataColumn("Handled", GetType(Boolean))
        ' Rows the user types start as False, so SaveDocumentData treats them as new checks.
        Dcol.DefaultValue = False
        Me.CheckTable.Columns.Add(Dcol)

    End Sub 'MakeDatatable

    ''' <summary>
    ''' Each live row's date is validated first; the first invalid row throws, is focused, and
    ''' aborts the save. Then check rows whose DataRow was deleted or detached are resolved: rows
    ''' already stored (non-zero DetailCode) are marked for delete so Save can remove them, and rows
    ''' never stored are simply dropped from the document.
    ''' </summary>
    Public Sub CheckTableValues()
        For Each DR As DataRow In Me.CheckTable.Rows
            If Not DR.RowState = DataRowState.Deleted Then
                IsDataRowValid(DR)
            End If
        Next
        Dim DRTD As New Collection
        For Each DRC As DocRowCls In Document.DocRows
            If DRC.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                If Not DRC.DocRowCTRL Is Nothing Then
                    If DirectCast(DRC.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or DirectCast(DRC.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                        If Not DRC.DetailCode = 0 Then
                            DRC.MarkForDelete = True
                        Else
                            DRTD.Add(DRC)
                        End If
                    End If
                End If
            End If
        Next
        ' Rows are removed in a second pass so Document.DocRows is not changed while it is being
        ' enumerated.
        For Each DRC As DocRowCls In DRTD
            Document.RemoveRow(DRC)
        Next

        ' AcceptChanges drops deleted rows from the table. Without it, reading Handled on a
        ' deleted row in SaveDocumentData would throw.
        Me.CheckTable.AcceptChanges()
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim Section = Name
            ' Bounds are saved only in the normal window state, so maximized or minimized sizes
            ' are not stored. All failures in this method are ignored.
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." + Section + "Bound", MySetting.ConvertBoundToSrting(Bounds))
            End If
            MySetting.SqlSaveSetting("Interface." + Section + "PrintActive", CStr(PrintActivateChk.Checked))
            MySetting.SqlSaveSetting("Interface." + Section + "DocSMSactive", CStr(SMSActivatedCHK.Checked))
            FormLayout.AddFormLayoutToDataBase(MainLayout, Section)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Shift+Enter triggers the final save. Character code 1 with Ctrl held, which is Ctrl+A,
        ' triggers the temporary save.
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(Me.SabtBtn, New System.EventArgs)
        End If

        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then
            Me.InvokeOnClick(Me.Tempbtn, New System.EventArgs)
        End If
    End Sub

    Private Sub PrepareTable(ByVal Doc As DocumentCls)
        PerosnRow = Doc.GetSpecialDocRow(0)

        If ViewMode Then
            ' The lookup has no data source in view mode, so the account title is shown as the
            ' null text.
            AccountsCMB.Properties.NullText = PerosnRow.Account.Title

        Else
            AccountCode = PerosnRow.AccountCode

        End If

        Me.CommentBox.EditValue = Doc.Comment
        Me.DateBox.ShamsiDate = Doc.DocDate
        Me.StrCodeBox.EditValue = Doc.StrCode
        Me.NumCodeBox.EditValue = Doc.NumCode
        ' Currency rates are loaded only for stored documents (DocCode > 0); new documents keep
        ' the control's defaults.
        If Doc.DocCode > 0 Then
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3
            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
        End If

        Dim CR As New Collection
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, CR)
        For Each K As CheckInDocRow In CR
            Dim DR As DataRow = Me.CheckTable.NewRow
            ' The link is set before filling, because FillRowFromCheckRow writes through
            ' DocRowCTRL.
            K.DocRowCTRL = DR
            FillRowFromCheckRow(K)
            Me.CheckTable.Rows.Add(DR)
        Next
    End Sub 'PrepareTable

    ''' <summary>
    ''' CheckTableValues runs first so deleted rows are resolved and dates validated. Existing check
    ''' rows are then refreshed from their DataRows, which marks them Handled. Rows still not
    ''' Handled get new CheckInDocRow objects added to the document.
    ''' </summary>
    Private Sub SaveDocumentData()

        CheckTableValues()

        PerosnRow.AccountCode = AccountCode
        PerosnRow.Amount = 0
        PerosnRow.Comment = Me.CommentBox.EditValue

        Dim CR As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckIn, CR)
        For Each K As CheckInDocRow In CR
            FillCheckFromItsCtrl(K)
        Next

        For Each DR As DataRow In CheckTable.Rows
            If DR("Handled") <> True Then
                Dim CK As New CheckInDocRow
                CK.DocRowCTRL = DR
                FillCheckFromItsCtrl(CK)
                Document.AddRow(CK)
            End If
        Next

        Document.Comment = Me.CommentBox.EditValue
        Document.DocDate = Me.DateBox.ShamsiDate
        Document.DocMiladiDate = Me.DateBox.MiladiDate
        Document.StrCode = Me.StrCodeBox.EditValue
        Document.NumCode = Me.NumCodeBox.EditValue
        ' Computed after new check rows are added, so the person row reflects all checks. The sign
        ' is dropped: a remain of -150 or 150 both give 150.
        PerosnRow.AmountOut = Math.Abs(Document.Remain)

        'مقادیر ارزی
        Document.CurBaseRate1 = Me.CurrencyRateEditCtrl1.CurrencyBaseRate1
        Document.CurBaseRate2 = Me.CurrencyRateEditCtrl1.CurrencyBaseRate2
        Document.CurBaseRate3 = Me.CurrencyRateEditCtrl1.CurrencyBaseRate3
        Document.CurRate1Part2 = Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1
        Document.CurRate2Part2 = Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2
        Document.CurRate3Part2 = Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3

        Document.ProjectID = Me.ProjectID
    End Sub

    Private Function IsValidate() As Boolean
        ' An empty document needs user confirmation; answering Yes continues the save.
        If Me.Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        End If

        If Not Me.AccountCode > 0 Then
            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical)
            Me.AccountsCMB.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns False on any failure, because the function result is never set outside the Try. When
    ''' a check row causes the error and is still in the document, the message is set as its
    ''' RowError so the grid marks it, and the row is focused.
    ''' </summary>
    Public Function SaveDocument() As Boolean
        Try

            Me.Document.Save(True)
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim DR As DocRowCls = ex.DocRow
            If Me.Document.ExistRow(DR) Then
                If DR.Type = DocRowCls.DocRowTypeCst.CheckIn Then
                    DR.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(DirectCast(DR.DocRowCTRL, DataRow))
                End If
            End If
            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString() & vbNewLine & ex.Message)
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.NotSaved)
        End Try
    End Function

    ''' <summary>
    ''' Linear scan comparing row references. If no grid row matches, the focus stays where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Integer = 0 To GridView1.RowCount - 1
            If Object.ReferenceEquals(GridView1.GetDataRow(i), DR) Then
                GridView1.FocusedRowHandle = i
            End If
        Next
    End Sub

    Private Sub SabtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
        Try
            ' IsTemp must be set before saving. Printing and SMS happen only after a successful
            ' save.
            Document.IsTemp = False
            If Not IsValidate() Then Exit Sub

            Call SaveDocumentData()

            If Not SaveDocument() Then Exit Sub
            Me.DialogResult = DialogResult.OK
            If PrintActivateChk.Checked Then
                PrintDocumentSystem.PrintDocument(Me.Document, Nothing, False)
            End If
            If Me.SMSActivatedCHK.Checked Then
                Me.Document.SendSMS()
            End If
            Me.Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub 'SabtBtn_Click

    ''' <summary>
    ''' The Gregorian branch does nothing, since the column type already enforces a date. In Shamsi
    ''' mode IsitShamsiDate checks the string, an empty value included. On failure the row is
    ''' focused and the exception rethrown to stop CheckTableValues.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean

        Try
            If LocalSets.MYDate.MiladiDate Then

            Else
                LocalSets.MYDate.IsitShamsiDate(NullFilter(DR("CheckDate"), ""), True)
            End If

            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try
    End Function

    Private Sub FillCheckFromItsCtrl(ByVal CR As CheckInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        ' Null cells become "", 0 or False.
        CR.ACCNo = NullFilter(DR("AccountNo"), "")
        CR.Amount = NullFilter(DR("Ammount"), 0)
        CR.BankName = NullFilter(DR("BankName"), "")
        CR.SerialNo = NullFilter(DR("CheckSerial"), 0)
        CR.CheckComment = NullFilter(DR("Comment"), "")

        CR.CheckDate = LocalSets.MYDate.ConvertToDBDate(DR("CheckDate"))

        CR.SayadiCode = NullFilter(DR("SayadiCode"), "")
        CR.SayadiInquiryStatusCode = NullFilter(DR("SayadiInquiryStatusCode"), 0)
        CR.IsTransferred = NullFilter(DR("IsTransferred"), False)
        ' Every check gets the current account as Belongto, which keeps the matching positive
        ' Belongto values that CheckDoc requires.
        CR.Belongto = AccountCode
        CR.Comment = Me.CommentBox.EditValue

        ' Marks the row so the new-row loop in SaveDocumentData does not add it a second time.
        DR("Handled") = True
    End Sub

    Private Sub FillRowFromCheckRow(ByVal CR As CheckInDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("AccountNo") = CR.ACCNo

        DR("Ammount") = CR.Amount

        DR("BankName") = CR.BankName

        DR("CheckSerial") = CR.SerialNo

        DR("Comment") = CR.CheckComment

        DR("SayadiCode") = CR.SayadiCode
        DR("SayadiInquiryStatusCode") = CR.SayadiInquiryStatusCode
        DR("IsTransferred") = CR.IsTransferred
        ' In Gregorian mode the stored date is converted with CCDate to suit the Date column; in
        ' Shamsi mode it is stored as is.
        DR("CheckDate") = IIf(LocalSets.MYDate.MiladiDate = True, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)
        DR("Handled") = True
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub 'CancelBtn_Click

    Private Sub DocSimpleCheckinForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CustomizeGridApearence(GridControl1)
        ' The grid date editor is chosen to match the CheckDate column type created in
        ' MakeDatatable.
        If LocalSets.MYDate.MiladiDate = True Then
            DateCol.ColumnEdit = GridMiladiDateEditor
        Else
            GridDateEditor.Mask.MaskType = MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize().EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If

        LoadFormSetting()
    End Sub


    Private Sub LoadFormSetting()
        Try
            Dim Section = Name
            SetFormBounds(Me, Section)
            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            ' Print and SMS boxes are checked only when the saved setting is on and the licensed
            ' feature enables the control. Any failure here is ignored.
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." + Section + "PrintActive", False, MySetting.SettingType.User, Section + "PrintActive") And PrintActivateChk.Enabled
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)
            SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." + Section + "DocSMSactive", False) And SMSActivatedCHK.Enabled

            MenuStrip1.Active()
            FormLayout.RestoreFormLayoutFromDataBase(MainLayout, Section)
            DateBox.Focus()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub GridControl1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyUp
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete Then
            ' Negative handles, such as the new-item row, are skipped. A deleted row later becomes
            ' a Deleted DataRow that CheckTableValues resolves.
            If Not Me.GridView1.FocusedRowHandle < 0 Then
                Me.GridView1.DeleteRow(Me.GridView1.FocusedRowHandle)
            End If
        End If
    End Sub

    Private Sub SelectPrintLayoutM_Click(sender As Object, e As System.EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim().Id)
    End Sub

    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As System.EventArgs) Handles PrintLayoutsManagerM.Click
        Try
            Dim GCtrl As New GridLayoutManagerCTRL
            GCtrl.GridInfoObject = PrintDocumentSystem.DocumentGim()
            AddHandler GCtrl.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            GCtrl.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a document code to build a sample report. A positive value goes to the first
    ''' constructor argument, and a negative one goes to the second as its absolute value, so -12
    ''' gives New DocumentCls(0, 12). Zero or a failed load falls back to an empty document, while a
    ''' cancelled prompt throws NullException.
    ''' </summary>
    Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
        Dim DF As Object = MyInputBox(My.Resources.GetDocumentCode, 0)
        If DF Is Nothing Then Throw New NullException
        Dim DV As DocumentCls = Nothing
        Try
            If DF <> 0 Then
                DV = New DocumentCls(CInt(IIf(DF > 0, DF, 0)), CInt(IIf(DF > 0, 0, -DF)))
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        If DV Is Nothing Then
            DV = New DocumentCls
        End If
        sender._PrintReportGuid = New PrintDocumentSystem(DV, sender._GIM)
    End Sub

    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        Try
            ' In non-modal mode the advanced form opens alongside and this one closes. In modal
            ' mode this form hides, the advanced form runs modally, and its result becomes this
            ' dialog's result.
            If _NotShowModal Then
                DocumentForm.CustomShow(Document, ViewMode, True)
                Me.Close()
            Else
                Me.Hide()
                Dim State As Boolean = DocumentForm.CustomShow(Document, ViewMode)
                Me.DialogResult = IIf(State, DialogResult.OK, DialogResult.Cancel)
                Me.Close()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub

    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs)
        Try
            ' Shows the account remain as a currency string in a hint. Errors are ignored so
            ' leaving the box never fails.
            If AccountCode > 0 Then
                Dim AC As New AccountCls(AccountsCMB.EditValue, 0)
                AccountsCMB.ToolTip = AC.Remain.ToString("c")
                AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.TopRight)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Tempbtn_Click(sender As Object, e As System.EventArgs) Handles Tempbtn.Click
        Try

            ' Same flow as the final save, but the document is stored as temporary.
            Document.IsTemp = True
            If Not IsValidate() Then Exit Sub

            Call SaveDocumentData()

            If Not SaveDocument() Then Exit Sub
            Me.DialogResult = DialogResult.OK
            If PrintActivateChk.Checked Then
                PrintDocumentSystem.PrintDocument(Me.Document, Nothing, False)
            End If
            If Me.SMSActivatedCHK.Checked Then
                Me.Document.SendSMS()
            End If
            Me.Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Sub ProjectCmb_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ProjectCmb.KeyUp
        ' Delete clears the project, which ProjectID then reads as 0.
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub

    Private Sub LoadProjectCmbData()
        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList()
    End Sub

    ''' <summary>
    ''' The setter ignores the given value for new documents (DocCode 0) and uses the configured
    ''' default project instead. A zero becomes DBNull, and an empty editor reads back as 0.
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

End Class
