' Edits a simple check-out document made of one person row and a set of check rows that share one
' account and one bank. CustomShow builds the form, and IniTialize loads the lookup lists, builds
' CheckTable and fills it from the document. Each CheckOUTDocRow is linked to its grid DataRow
' through DocRowCTRL, and the "Handled" column marks grid rows that already have a document row.
' On save, IsValidate runs first, then SaveDocumentData copies the grid and header values back
' into the document, then SaveDocument persists it. CheckDoc is a shared test of whether a
' document has the shape this form can edit.
Option Compare Text
Imports System.Reflection
Imports Belroro.net.Customizer
Imports Belroro.net.PublicTools
Imports DevExpress
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.MyMsg
Imports CommonTools
Public Class DocSimpleCheckOUTForm
    ''' <summary>
    ''' Set only when the form is shown as an MDI child; the modal path leaves it Nothing.
    ''' </summary>
    Public ChildFormProperties As FormTools.ChildFormProperties
    ''' <summary>
    ''' Backs the grid with one row per check. "Handled" is True for rows tied to a CheckOUTDocRow
    ''' and False for rows typed into the grid or generated by SabtCheckBtn.
    ''' </summary>
    Private CheckTable As DataTable
    ''' <summary>
    ''' True when the form runs as a non-modal MDI child; it decides how the switch to the advanced
    ''' document form closes this one.
    ''' </summary>
    Private _NotShowModal As Boolean
    ''' <summary>
    ''' Read-only viewing. Lookup data sources are not loaded, so the combos show titles through
    ''' NullText instead of bound values.
    ''' </summary>
    Private ViewMode As Boolean

    ''' <summary>
    ''' Assigned in IniTialize after PrepareTable, which works from its own parameter; the ProjectID
    ''' setter and every save path read it.
    ''' </summary>
    Public Document As DocumentCls

    ''' <summary>
    ''' The document's Person-type row, which carries the account and the amount balancing the
    ''' checks.
    ''' </summary>
    Private PerosnRow As DocRowCls

    ''' <summary>
    ''' Binds the account combo to the person accounts list. The focus field comes from a setting
    ''' that defaults to "Title", and the popup grid restores a saved layout.
    ''' </summary>
    Private Sub SetACCDataSources()
        If Not ViewMode Then
            Dim CT As DataTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
            AccountsCMB.Properties.DataSource = CT
            AccountsCMB.Properties.DisplayMember = "Title"
            AccountsCMB.Properties.ValueMember = "AccountSysCode"
            Dim FocusFld As String = MySetting.SqlGetSetting("Interface.DocFormAccountCmbFocusField", "Title", , Nothing)
            Dim CST As New GridLookUpEditCustomizer(AccountsCMB, FocusFld, True)
            CST.LoadLayout("DocFormAccountCMBLookupGrid")
            CST.SetDefaultSettings()
        End If
    End Sub
    ''' <summary>
    ''' Zero and DBNull are the same "no bank" state: the setter turns 0 into DBNull and the getter
    ''' turns a null value back into 0, which IsValidate then rejects.
    ''' </summary>
    Public Property BankAccountCode() As Integer
        Get

            Return NullFilter(BanksNameCMB.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            BanksNameCMB.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property
    ''' <summary>
    ''' Preselects the first bank in the list as a default; PrepareTable runs later and overrides it
    ''' with the bank of the document's first check. With an empty list it shows a message and
    ''' leaves no bank chosen.
    ''' </summary>
    Private Sub SetBankDataSources()
        If Not ViewMode Then
            Dim CT As DataTable = BankAccount.BankNameList
            BanksNameCMB.Properties.DataSource = CT
            If CT.Rows.Count = 0 Then
                MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined, New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title), MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If
            BankAccountCode = CT.Rows(0).Item(BanksNameCMB.Properties.ValueMember)
        End If
    End Sub

    ''' <summary>
    ''' Same zero-as-DBNull mapping as BankAccountCode, applied to the person account combo.
    ''' </summary>
    Public Property AccountCode() As Integer
        Get

            Return NullFilter(AccountsCMB.EditValue, 0)
        End Get
        Set(ByVal Value As Integer)
            AccountsCMB.EditValue = IIf(Value = 0, DBNull.Value, Value)
        End Set
    End Property

    ''' <summary>
    ''' Order matters: MakeDatatable must exist before PrepareTable adds rows, SetBankDataSources
    ''' must run before PrepareTable so the document's bank wins, and Document must be set before
    ''' ProjectID, whose setter reads Document.DocCode.
    ''' </summary>
    Private Sub IniTialize(ByVal Doc As DocumentCls)
        LoadProjectCmbData()
        MakeDatatable()
        SetACCDataSources()
        SetBankDataSources()
        PrepareTable(Doc)
        Document = Doc
        GridControl1.DataSource = CheckTable
        ' The balance tooltip on leaving the account combo is wired only for users holding the
        ' Account_ShowInfo policy.
        If CheckPolicy(UsermanagerCls.PolicyEnum.Account_ShowInfo, True) Then
            AddHandler AccountsCMB.LostFocus, AddressOf AccountsCMB_LostFocus
        End If
        ' The per-check print column is editable only when the CheckPrint feature is licensed.
        PrintCol.ReadOnly = Not AppVar.LockInfo.CheckFeature(LockCls.Feature.CheckPrint)
        ProjectID = Document.ProjectID
    End Sub

    ''' <summary>
    ''' Accepts a document only if every check row agrees on one nonzero account and one nonzero
    ''' bank, all other rows are checks besides one person row, and the person row exists. Example:
    ''' one person row and three checks gives 3 = 4 - 1 and returns True; an extra row of another
    ''' type makes it False.
    ''' </summary>
    Public Shared Function CheckDoc(Doc As DocumentCls) As Boolean
        If Doc.DocRows.Count < 1 Then Return False
        Dim CheckCol As New Collection
        Dim PerosnRow As DocRowCls = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, CheckCol)
        Dim AccountCode As Integer = 0
        Dim BankCode As Integer = 0

        For Each Dr As CheckOUTDocRow In CheckCol
            ' A zero code on either side skips the comparison, and only nonzero codes replace the
            ' tracked ones.
            If AccountCode > 0 And Dr.Belongto > 0 And AccountCode <> Dr.Belongto Then Return False
            If BankCode > 0 And Dr.BankCode > 0 And BankCode <> Dr.BankCode Then Return False

            If Dr.Belongto > 0 Then AccountCode = Dr.Belongto
            If Dr.BankCode > 0 Then BankCode = Dr.BankCode

        Next
        Return CheckCol.Count = Doc.DocRows.Count - 1 And PerosnRow IsNot Nothing
    End Function
    ''' <summary>
    ''' Returns True only from the modal path when the dialog closed with OK. The view and non-modal
    ''' paths return the Boolean default False after showing the form, as does a Nothing document or
    ''' a caught exception.
    ''' </summary>
    Public Shared Function CustomShow(Optional DocVar As DocumentCls = Nothing, Optional ByVal VMode As Boolean = False, Optional ByVal NotShowModal As Boolean = False) As Boolean
        Try
            Dim DF As New DocSimpleCheckOUTForm
            DF.ViewMode = VMode
            DF._NotShowModal = NotShowModal
            If DocVar Is Nothing Then Return False
            ' View mode opens the form as an MDI child with every editor read-only, the save
            ' button hidden and no new-item row in the grid.
            If VMode Then
                DF.MdiParent = AppVar.MainMIDIForm
                DF.ChildFormProperties = New FormTools.ChildFormProperties(DF, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                DF.IniTialize(DocVar)
                DF.SabtBtn.Visible = False
                DF.DateBox.Editable = False
                DF.CommentBox.Properties.ReadOnly = True
                DF.GridView1.OptionsBehavior.Editable = False
                DF.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
                DF.PrintActivateChk.Visible = False
                DF.SMSActivatedCHK.Visible = False
                DF.AccountsCMB.Properties.ReadOnly = True
                DF.StrCodeBox.Properties.ReadOnly = True
                DF.NumCodeBox.Properties.ReadOnly = True
                DF.CurrencyRateEditCtrl1.Editable = False

                DF.Show()
            Else
                If NotShowModal Then
                    ' When IsFormActive returns False and GDI.FindForm locates an open form
                    ' matching DF, that form is focused and the new instance is closed instead of
                    ' being shown.
                    If IsFormActive(DF) = False Then
                        Dim FM As Form
                        FM = GDI.FindForm(My.Application.OpenForms, DF, False)
                        If FM IsNot Nothing Then
                            DF.Close()
                            DF = Nothing
                            FM.Focus()
                            Return False
                        End If
                        DF._NotShowModal = True
                        DF.ChildFormProperties = New FormTools.ChildFormProperties(DF, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        DF.MdiParent = AppVar.MainMIDIForm
                        DF.IniTialize(DocVar)
                        DF.Show()
                    Else
                        DF._NotShowModal = True
                        DF.ChildFormProperties = New FormTools.ChildFormProperties(DF, FormTools.FormTypeEnum.MdiSizeable, Nothing)
                        DF.MdiParent = AppVar.MainMIDIForm
                        DF.IniTialize(DocVar)
                        DF.Show()
                    End If
                Else
                    ' The modal result comes from the DialogResult set by the save buttons, read
                    ' before the form is disposed.
                    DF.IniTialize(DocVar)

                    DF.ShowDialog(AppVar.MainMIDIForm)
                    Dim Result As Boolean = DF.DialogResult = DialogResult.OK
                    DF.Dispose()
                    Return Result
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Function

    ''' <summary>
    ''' CheckDate holds a Date under the Miladi calendar setting and a Shamsi text date otherwise;
    ''' text dates are checked later by IsDataRowValid. The column names here must match those read
    ''' by the fill methods, including "Ammount".
    ''' </summary>
    Private Sub MakeDatatable()
        CheckTable = New DataTable
        Dim DC As DataColumn
        DC = New DataColumn("Comment", GetType(String))
        DC.DefaultValue = DBNull.Value
        CheckTable.Columns.Add(DC)
        If LocalSets.MYDate.MiladiDate Then
            DC = New DataColumn("CheckDate", GetType(Date))
            CheckTable.Columns.Add(DC)
        Else
            DC = New DataColumn("CheckDate", GetType(String))
            CheckTable.Columns.Add(DC)
        End If

        DC = New DataColumn("CheckSerial", GetType(String))

        CheckTable.Columns.Add(DC)
        DC = New DataColumn("Ammount", GetType(Decimal))
        CheckTable.Columns.Add(DC)
        ' Defaults to False so rows added in the grid count as new checks in SaveDocumentData;
        ' both fill methods set it to True.
        DC = New DataColumn("Handled", GetType(Boolean))
        DC.DefaultValue = False
        CheckTable.Columns.Add(DC)

        ' New rows are ticked for printing only when the saved per-form print setting is on and
        ' the CheckPrint feature is licensed.
        DC = New DataColumn("print", GetType(Boolean))
        DC.DefaultValue = ( _
                                         MySetting.SqlGetSetting("Interface." & Name & "PrintActive", False, , Name & "PrintActive") And _
                                         AppVar.LockInfo.CheckFeature(LockCls.Feature.CheckPrint))

        CheckTable.Columns.Add(DC)


    End Sub
    ''' <summary>
    ''' Validates each live row's date, and an invalid one throws out of here and aborts the save.
    ''' It then reconciles grid deletions: a check already stored (DetailCode nonzero) is marked for
    ''' deletion, and an unsaved one is removed from the document. Removals are collected first so
    ''' Document.DocRows is not changed while it is being enumerated.
    ''' </summary>
    Public Sub CheckTableValues()

        For Each Dr As DataRow In CheckTable.Rows
            If Dr.RowState <> DataRowState.Deleted Then IsDataRowValid(Dr)
        Next

        Dim DeleteList As New Collection

        For Each DR As DocRowCls In Document.DocRows
            If DR.Type = DocRowCls.DocRowTypeCst.CheckOut AndAlso DR.DocRowCTRL IsNot Nothing Then
                If CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Deleted Or CType(DR.DocRowCTRL, DataRow).RowState = DataRowState.Detached Then
                    If DR.DetailCode <> 0 Then
                        DR.MarkForDelete = True
                    Else
                        DeleteList.Add(DR)
                    End If
                End If
            End If
        Next
        For Each DR As DocRowCls In DeleteList
            Document.RemoveRow(DR)
        Next

        ' Drops deleted grid rows and resets row states, so the later loops over CheckTable.Rows
        ' in SaveDocumentData never read a row in the Deleted state.
        CheckTable.AcceptChanges()
    End Sub

    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()

    End Sub

    ''' <summary>
    ''' Bounds are stored only in the Normal window state, so a maximized or minimized size is not
    ''' saved; any failure is ignored.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            Dim FormName = Me.Name
            If (Me.WindowState = FormWindowState.Normal) Then MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
            MySetting.SqlSaveSetting("Interface." & FormName & "PrintActive", PrintActivateChk.Checked)
            MySetting.SqlSaveSetting("Interface." & FormName & "DocSMSactive", SMSActivatedCHK.Checked)
            FormLayout.AddFormLayoutToDataBase(MainLayout, FormName)
        Catch ex As Exception : End Try
    End Sub
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Shift+Enter triggers the final save. Character code 1 with Ctrl (Ctrl+A) triggers the
        ' temporary save.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then Me.InvokeOnClick(SabtBtn, New EventArgs)

        If Asc(e.KeyChar) = 1 And My.Computer.Keyboard.CtrlKeyDown Then Me.InvokeOnClick(Tempbtn, New EventArgs)


    End Sub
    ''' <summary>
    ''' Requires the document to have a Person row. In view mode the combos have no data sources, so
    ''' the account and bank titles are shown through NullText.
    ''' </summary>
    Private Sub PrepareTable(Doc As DocumentCls)
        PerosnRow = Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
        If ViewMode Then
            AccountsCMB.Properties.NullText = PerosnRow.Account.Title
        Else
            AccountCode = PerosnRow.AccountCode
        End If
        CommentBox.EditValue = Doc.Comment

        DateBox.ShamsiDate = Doc.DocDate
        StrCodeBox.EditValue = Doc.StrCode
        NumCodeBox.EditValue = Doc.NumCode
        ' Currency rates are copied only for a stored document (DocCode > 0); a new document keeps
        ' the control's own rates.
        If Doc.DocCode > 0 Then
            CurrencyRateEditCtrl1.CurrencyBaseRate1 = Doc.CurBaseRate1
            CurrencyRateEditCtrl1.CurrencyBaseRate2 = Doc.CurBaseRate2
            CurrencyRateEditCtrl1.CurrencyBaseRate3 = Doc.CurBaseRate3
            CurrencyRateEditCtrl1.CurrencyPart2Rate1 = Doc.CurRate1Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate2 = Doc.CurRate2Part2
            CurrencyRateEditCtrl1.CurrencyPart2Rate3 = Doc.CurRate3Part2
        End If

        Dim CheckList As New Collection
        Doc.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, CheckList)
        If CheckList.Count > 0 Then
            ' Collection indexes start at 1. The bank is read from the first check only, which
            ' relies on all checks sharing one bank as CheckDoc requires.
            Dim CR As CheckOUTDocRow = CheckList(1)
            If ViewMode Then
                BanksNameCMB.Properties.NullText = (New AccountCls(CR.BankCode, 0, False)).Title
            Else
                If CR.BankCode <> 0 Then BankAccountCode = CR.BankCode
            End If
        End If

        For Each CK As CheckOUTDocRow In CheckList

            Dim DR As DataRow = CheckTable.NewRow
            ' The link is made before filling because FillRowFromCheckRow reaches the grid row
            ' through DocRowCTRL; it also sets Handled so the row is not added again on save.
            CK.DocRowCTRL = DR
            FillRowFromCheckRow(CR:=CK)
            CheckTable.Rows.Add(DR)
        Next
    End Sub
    ''' <summary>
    ''' CheckTableValues must run first, so that validation, deletion handling and AcceptChanges
    ''' happen before any values are copied. Existing checks are then refreshed from their linked
    ''' grid rows, and any grid row still not Handled becomes a new CheckOUTDocRow. For example, two
    ''' loaded checks plus one typed row give two updates and one AddRow.
    ''' </summary>
    Private Sub SaveDocumentData()
        CheckTableValues()

        PerosnRow = Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person)
        PerosnRow.AccountCode = AccountCode
        PerosnRow.Comment = CommentBox.EditValue
        ' AmountIn is set at the end, once the new check rows are in the document. Remain is
        ' therefore read with them in place, and Math.Abs makes the stored value non-negative.
        PerosnRow.Amount = 0
        Dim CheckRows As New Collection
        Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, CheckRows)
        For Each CK As CheckOUTDocRow In CheckRows
            FillCheckFromItsCtrl(CK)
        Next


        For Each DR As DataRow In CheckTable.Rows

            If DR("Handled") <> True Then

                Dim CK As New CheckOUTDocRow
                CK.DocRowCTRL = DR
                FillCheckFromItsCtrl(CK)
                Document.AddRow(CK)
            End If


        Next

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
        PerosnRow.AmountIn = Math.Abs(PerosnRow.OwnerDoc.Remain)
        Document.ProjectID = ProjectID

    End Sub

    ''' <summary>
    ''' The row count is read before SaveDocumentData adds grid rows, and answering Yes continues
    ''' with an empty document. Account and bank must both be nonzero; the same message is shown for
    ''' either, and focus moves to the offending combo.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Document.DocRows.Count = 0 Then
            If MyMsgBox(My.Resources.DocHasNoRowException, MsgBoxStyle.YesNo, "", Nothing, "") = MsgBoxResult.No Then Return False

        End If

        If AccountCode <= 0 Then

            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            AccountsCMB.Focus()
            Return False
        End If
        If BankAccountCode <= 0 Then

            MyMsgBox(My.Resources.NotValidAccount, MsgBoxStyle.Critical, "", Nothing, "")
            BanksNameCMB.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True on success and the Boolean default False after any exception. When the failing
    ''' row is a check still in the document, its grid row gets the error text and the focus.
    ''' </summary>
    Public Function SaveDocument() As Boolean

        Try
            Document.Save(True)
            Return True
        Catch ex As DocRowCls.EXPErrorInDocRowException
            Dim DR As DocRowCls = ex.DocRow
            If Document.ExistRow(DR) Then
                If DR.Type = DocRowCls.DocRowTypeCst.CheckOut Then
                    DR.DocRowCTRL.RowError = ex.Message
                    FocusDatarowInGrid(DR.DocRowCTRL)
                End If
            End If

            MyErrorMsgBox(My.Resources.NotSaved, DR.ToString & vbCrLf & ex.Message, "")
        Catch ex As Exception

            MyErrorMsgBox(ex, My.Resources.NotSaved, False, "")
        End Try
    End Function
    ''' <summary>
    ''' Scans the visible rows by reference, and the last match takes the focus. If the row is not
    ''' visible, the focus stays where it was.
    ''' </summary>
    Private Sub FocusDatarowInGrid(ByVal DR As DataRow)
        For i As Integer = 0 To GridView1.RowCount - 1
            If Object.ReferenceEquals(GridView1.GetDataRow(i), DR) Then GridView1.FocusedRowHandle = i
        Next
    End Sub
    ''' <summary>
    ''' Final save: IsTemp is cleared, then validation, copying and saving run in that order. The
    ''' document, its checks and SMS are handled only after a successful save. On a modal dialog,
    ''' setting DialogResult also closes it when the handler returns.
    ''' </summary>
    Private Sub SabtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
        Try
            Document.IsTemp = False
            If Not IsValidate() Then Exit Sub
            SaveDocumentData()

            If Not SaveDocument() Then Exit Sub
            DialogResult = Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Document, Nothing, False)

            ' SendSMS
            If SMSActivatedCHK.Checked Then Document.SendSMS()
            PrintChecks()

            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub
    ''' <summary>
    ''' Prints only the checks whose grid row has "print" ticked, reading the tick through each
    ''' check's DocRowCTRL.
    ''' </summary>
    Private Sub PrintChecks()
        Try
            Dim CheckList As New Collection
            Document.GetSpecialDocRow(DocRowCls.DocRowTypeCst.CheckOut, CheckList)
            For Each CK As CheckOUTDocRow In CheckList

                If CK.DocRowCTRL("print") Then PrintCheckOutSystem.PrintCheck(CK, Nothing, False)
            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Only Shamsi text dates are checked here, since a Miladi column is already typed as Date. Any
    ''' exception focuses the offending row and is rethrown to stop the save.
    ''' </summary>
    Private Function IsDataRowValid(ByVal DR As DataRow) As Boolean
        Try
            If Not LocalSets.MYDate.MiladiDate Then LocalSets.MYDate.IsitShamsiDate(NullFilter(DR("CheckDate"), ""), True)
            Return True
        Catch ex As Exception
            FocusDatarowInGrid(DR)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Null amount and serial become 0 and a null comment becomes "". Account, bank and header
    ''' comment come from the form, so every check carries the same account and bank, which keeps
    ''' CheckDoc's condition true for the saved document.
    ''' </summary>
    Private Sub FillCheckFromItsCtrl(ByVal CR As CheckOUTDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        CR.Amount = NullFilter(DR("Ammount"), 0)
        CR.SerialNo = NullFilter(DR("CheckSerial"), 0)
        CR.CheckComment = NullFilter(DR("Comment"), "")
        CR.CheckDate = LocalSets.MYDate.ConvertToDBDate(DR("CheckDate"))
        CR.Belongto = AccountCode
        CR.BankCode = BankAccountCode
        CR.Comment = CommentBox.EditValue
        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    ''' <summary>
    ''' The reverse of FillCheckFromItsCtrl: the stored date is converted with CCDate for the Miladi
    ''' setting and copied as-is otherwise.
    ''' </summary>
    Private Sub FillRowFromCheckRow(ByVal CR As CheckOUTDocRow)
        Dim DR As DataRow = CR.DocRowCTRL
        DR("Ammount") = CR.Amount
        DR("CheckSerial") = CR.SerialNo
        DR("Comment") = CR.CheckComment
        DR("CheckDate") = IIf(LocalSets.MYDate.MiladiDate, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)

        CType(CR.DocRowCTRL, DataRow)("Handled") = True
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the grid date editor by calendar; the Shamsi editor uses the regex mask from
    ''' DateBoxCustomize.
    ''' </summary>
    Private Sub DocSimpleCheckoutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CustomizeGridApearence(GridControl1)
        If LocalSets.MYDate.MiladiDate Then
            DateCol.ColumnEdit = GridMiladiDateEditor

        Else

            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            DateCol.ColumnEdit = GridDateEditor
        End If
        LoadFormSetting()
    End Sub
    ''' <summary>
    ''' Each checkbox is restored as checked only when its feature is licensed; any failure leaves
    ''' the defaults in place.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try

            Dim FormName As String = Me.Name
            SetFormBounds(Me, FormName)

            PrintActivateChk.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.DocPrint)
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." & FormName & "PrintActive", False, , FormName & "PrintActive") And PrintActivateChk.Enabled
            SMSActivatedCHK.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS)
            ProjectCmb.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Project)

            SMSActivatedCHK.Checked = MySetting.SqlGetSetting("Interface." & FormName & "DocSMSactive", False, , Nothing) And SMSActivatedCHK.Enabled

            FormLayout.RestoreFormLayoutFromDataBase(MainLayout, FormName)

            DateBox.Focus()
            MenuStrip1.Active()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyUp
        ' A non-negative handle excludes the new-item row and group rows, which DevExpress gives
        ' negative handles.
        If My.Computer.Keyboard.CtrlKeyDown And e.KeyCode = Keys.Delete And GridView1.FocusedRowHandle >= 0 Then
            GridView1.DeleteRow(GridView1.FocusedRowHandle)
        End If
    End Sub

    Private Sub SelectPrintLayoutM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrintLayoutM.Click
        PrintingLayoutSettingFrm.CustomShow(PrintDocumentSystem.DocumentGim.Id)
    End Sub

    ''' <summary>
    ''' Opens the print layout manager, with report creation hooked so a preview can load a real
    ''' document.
    ''' </summary>
    Private Sub PrintLayoutsManagerM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLayoutsManagerM.Click
        Try


            Dim LFR As New GridLayoutManagerCTRL
            LFR.GridInfoObject = PrintDocumentSystem.DocumentGim

            AddHandler LFR.RP.ReportIsCreating, AddressOf RP_ReportIsCreating

            LFR.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' A positive code is passed as the first constructor argument, and a negative one is negated
    ''' into the second; for example -15 gives New DocumentCls(0, 15). Zero or a failed load falls
    ''' back to an empty DocumentCls, and cancelling the input throws NullException.
    ''' </summary>
    Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
        Dim DocCode = MyInput.MyInputBox(My.Resources.GetDocumentCode, 0, Nothing, Nothing, Nothing)
        If DocCode Is Nothing Then Throw New MyObjects.NullException
        Dim D As DocumentCls = Nothing
        Try
            If DocCode <> 0 Then
                D = New DocumentCls(CInt(IIf(DocCode > 0, DocCode, 0)), CInt(IIf(DocCode > 0, 0, -DocCode)))
            End If
        Catch ex As Exception


            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
        If D Is Nothing Then D = New DocumentCls
        sender._PrintReportGuid = New PrintDocumentSystem(D, sender._GIM)


    End Sub

    ''' <summary>
    ''' Switches to the advanced document form. As a non-modal child it opens that form non-modally
    ''' and closes itself; as a dialog it hides, opens the form modally and passes on its OK/Cancel
    ''' result.
    ''' </summary>
    Private Sub ستفادهازسیستمسندپیشرفتهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Click
        Try
            If _NotShowModal Then
                DocumentForm.CustomShow(Document, ViewMode, True, False)

                Close()
            Else
                Hide()
                Dim X As Boolean = DocumentForm.CustomShow(Document, ViewMode, False, False)
                DialogResult = IIf(X, DialogResult.OK, DialogResult.Cancel)
                Close()
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub



    Private Sub AccountsCMB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try


            ' Shows the account's remaining balance, formatted as currency, as a hint beside the
            ' combo.
            If AccountCode > 0 Then
                Dim ACC As New AccountCls(AccountsCMB.EditValue, 0, False)


                AccountsCMB.ToolTip = ACC.Remain().ToString("c")

                AccountsCMB.ToolTipController.ShowHint(AccountsCMB.ToolTip, AccountsCMB.ToolTipTitle, AccountsCMB, DevExpress.Utils.ToolTipLocation.LeftTop)

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub MainAmountBox_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainAmountBox.EditValueChanged

        ' The per-check amount is the total divided by the number of checks, for example 3,000,000
        ' / 3 = 1,000,000.
        AmountBox.EditValue = MainAmountBox.EditValue / NumbersBox.EditValue

    End Sub

    ''' <summary>
    ''' Generates NumbersBox checks with consecutive serials and monthly dates starting at
    ''' FirstCheckDate. Each check takes the current date before it is advanced, so the first check
    ''' uses FirstCheckDate itself.
    ''' </summary>
    Private Sub SabtCheckBtn_Click(sender As Object, e As EventArgs) Handles SabtCheckBtn.Click
        Dim FR As String = FirstCheckDate.ShamsiDate
        For I As Integer = 1 To NumbersBox.EditValue
            Dim CR As New CheckOUTDocRow
            CR.CheckComment = CheckCommentBox.EditValue
            CR.CheckDate = FR
            CR.Amount = AmountBox.EditValue
            ' Serials count up from FirstCheckSerial; with 100 and three checks they are 100, 101
            ' and 102.
            CR.SerialNo = I + FirstCheckSerial.EditValue - 1

            ' The month is read from characters 6-7 of a yyyy/mm/dd string. Months 1-6 step 31
            ' days, months 7-11 step 30 and month 12 steps its own length, following Shamsi month lengths.
            Dim Month As Integer = Mid(FR, 6, 2)
            If Month < 7 Then
                FR = LocalSets.MYDate.AddToDate(FR, 31)
            ElseIf Month < 12 Then
                FR = LocalSets.MYDate.AddToDate(FR, 30)
            Else
                FR = LocalSets.MYDate.AddToDate(FR, (New System.Globalization.PersianCalendar).GetDaysInMonth(CInt(Mid(FR, 1, 4)), 12))
            End If


            ' The first check is written into the existing first grid row when the table holds
            ' one. The remaining checks are appended.
            If I = 1 AndAlso CheckTable.Rows.Count > 0 Then

                ' The reused row keeps its Handled value, so a loaded check in that row is updated
                ' on save. CR itself is never added to the document.
                Dim DR As DataRow = CheckTable.Rows(0)
                CR.DocRowCTRL = DR
                DR("Ammount") = CR.Amount
                DR("CheckSerial") = CR.SerialNo
                DR("Comment") = CR.CheckComment
                DR("CheckDate") = IIf(LocalSets.MYDate.MiladiDate, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)
            Else
                ' New rows keep Handled = False, so SaveDocumentData turns each one into a check.
                Dim DR As DataRow = CheckTable.NewRow
                CR.DocRowCTRL = DR
                DR("Ammount") = CR.Amount
                DR("CheckSerial") = CR.SerialNo
                DR("Comment") = CR.CheckComment
                DR("CheckDate") = IIf(LocalSets.MYDate.MiladiDate, LocalSets.MYDate.CCDate(CR.CheckDate), CR.CheckDate)

                CheckTable.Rows.Add(DR)
            End If
        Next
    End Sub


    Private Sub LoadProjectCmbData()
        ProjectCmb.Properties.DataSource = ProjectFrm.ActiveProjectList(False)

    End Sub
    ''' <summary>
    ''' Reads 0 when nothing is chosen. The setter ignores its value for a new document (DocCode 0)
    ''' and applies the program's default project, with 0 mapped to DBNull; it needs Document to be
    ''' set.
    ''' </summary>
    Public Property ProjectID() As Integer
        Get
            Return NullFilter(ProjectCmb.EditValue, 0)
        End Get
        Set(Value As Integer)

            If Document.DocCode = 0 Then
                ProjectCmb.EditValue = IIf(ProgramSetting.Doc.ProjectDefaultID = 0, DBNull.Value, ProgramSetting.Doc.ProjectDefaultID)
            Else
                ProjectCmb.EditValue = IIf(Value = 0, DBNull.Value, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Temporary save: same sequence as SabtBtn_Click but with IsTemp set, and checks are not
    ''' printed.
    ''' </summary>
    Private Sub Tempbtn_Click(sender As Object, e As EventArgs) Handles Tempbtn.Click
        Try
            Document.IsTemp = True
            If Not IsValidate() Then Exit Sub
            SaveDocumentData()

            If Not SaveDocument() Then Exit Sub
            DialogResult = Windows.Forms.DialogResult.OK
            If PrintActivateChk.Checked Then PrintDocumentSystem.PrintDocument(Document, Nothing, False)

            ' SendSMS
            If SMSActivatedCHK.Checked Then Document.SendSMS()

            Close()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        ' The Delete key clears the project selection.
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub
End Class
