' Edits the settlement, type, payment split and referenced tax id of one stored tax invoice in a
' modal dialog. CustomShow loads the record and its source invoice, which fill the controls
' through the two property setters, then binds the lookup combos and restores the window bounds
' before showing the dialog. Changing the settlement combo rewrites the cash and person amounts
' from the invoice total. On Edit, SetFiled copies the controls into the held model, IsValid
' checks it and TaxInvoiceService.Update saves it, while any close stores the bounds. String
' comparison in this file ignores case.
Option Compare Text

Imports PelvaVel

Public Class TaxInvoiceEditForm
    ''' <summary>
    ''' Returns True once the dialog has closed, whatever the user did; if loading or showing
    ''' throws, the error is reported and the function falls through to its default False. The model
    ''' is set before the invoice because the invoice is built from the model's serial number.
    ''' </summary>
    Public Shared Function CustomShow(id As Integer) As Boolean
        Dim modal As New TaxInvoiceEditForm
        Try

            Dim s As New Belroro.net.TaxInvoiceService
            modal.currentTaxInvoice = s.GetTaxInvoice(id)
            modal.invoice = New InvoiceCls(modal.currentTaxInvoice.InvoiceSerialNo, 0)
            modal.SetIssueCMB()
            modal.SetTypeCMB()
            modal.SetPatternCMB()
            modal.SetSettlementCMB()
            modal.SetStatusCMB()
            modal.SetSettingIdCMB()
            modal.LoadFormSetting()


            modal.ShowDialog()
            modal.Dispose()
            Return True
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function

    ''' <summary>
    ''' Backing field shared by the setter, SetFiled, IsValid and EditBtn_Click; edits are written
    ''' into this same object before validation.
    ''' </summary>
    Private _taxInvoicemodel As TaxInvoiceModel
    Private Property currentTaxInvoice As TaxInvoiceModel
        Get
            Return _taxInvoicemodel
        End Get
        Set(value As TaxInvoiceModel)
            _taxInvoicemodel = value
            Dim _inv = _taxInvoicemodel
            TaxIdBox.EditValue = _inv.TaxId
            InvoiceSerialNoBox.EditValue = _inv.InvoiceSerialNo
            InNoBox.EditValue = _inv.InNo
            InvoiceUidBox.EditValue = _inv.InvoiceUid
            RefrenceIdBox.EditValue = _inv.RefrenceId
            IrTaxIdBox.EditValue = _inv.IrTaxId
            ' A zero id means none, so the combo is cleared with DBNull instead of pointing at a
            ' missing row; for example InvoiceTypeId 0 shows empty, while 2 selects the row whose
            ' Id is 2.
            InvoiceIssueIdCmb.EditValue = IIf(_inv.InvoiceIssueId = 0, DBNull.Value, _inv.InvoiceIssueId)
            InvoiceTypeIdCmb.EditValue = IIf(_inv.InvoiceTypeId = 0, DBNull.Value, _inv.InvoiceTypeId)
            InvoicePatternIdCmb.EditValue = IIf(_inv.InvoicePatternId = 0, DBNull.Value, _inv.InvoicePatternId)
            InvoiceSettlementIdCmb.EditValue = IIf(_inv.InvoiceSettlementId = 0, DBNull.Value, _inv.InvoiceSettlementId)
            InvoiceStatusCmb.EditValue = IIf(_inv.InvoiceStatus = 0, DBNull.Value, _inv.InvoiceStatus)
            SettingIdCmb.EditValue = IIf(_inv.SettingId = 0, DBNull.Value, _inv.SettingId)
            ' After the settlement: its EditValueChanged zeroes both amounts for settlement 3.
            CashAmountBox.EditValue = _inv.CashAmount
            PersonAmountBox.EditValue = _inv.PersonAmount

            ' Only split settlement 3 unlocks both amount boxes here; other settlements leave
            ' their enabled state as it was.
            If _inv.InvoiceSettlementId = 3 Then
                CashAmountBox.Enabled = True
                PersonAmountBox.Enabled = True
            End If

            _inv = Nothing
        End Set
    End Property

    Private _invoice As InvoiceCls
    Private Property invoice As InvoiceCls
        Get
            Return _invoice
        End Get
        Set(value As InvoiceCls)
            _invoice = value
            Dim _iv = _invoice
            InvoiceStrLbl.Text = _iv.ToString
            TotalAmountBox.EditValue = _iv.TotalAmount
            ' The box shows both amounts together, so InvoiceAmountMaliat 90 and
            ' InvoiceAmountAvarez 10 display as 100.
            MaliatAmountBox.EditValue = Decimal.Add(_iv.InvoiceAmountMaliat, _iv.InvoiceAmountAvarez)
            _iv = Nothing
        End Set
    End Property


    ''' <summary>
    ''' Each Set...CMB binds a lookup table by its Id column, matching the ids written to EditValue,
    ''' and shows only the title column with no header or footer.
    ''' </summary>
    Private Sub SetIssueCMB()
        Dim _dt As DataTable = TaxInvoiceRepository.IssueList
        InvoiceIssueIdCmb.Properties.ShowFooter = False
        InvoiceIssueIdCmb.Properties.ShowHeader = False
        InvoiceIssueIdCmb.Properties.ValueMember = "Id"
        InvoiceIssueIdCmb.Properties.DisplayMember = "IssueTitle"
        InvoiceIssueIdCmb.Properties.DataSource = _dt
    End Sub
    Private Sub SetTypeCMB()
        Dim _dt As DataTable = TaxInvoiceRepository.TypeList
        InvoiceTypeIdCmb.Properties.ShowFooter = False
        InvoiceTypeIdCmb.Properties.ShowHeader = False
        InvoiceTypeIdCmb.Properties.ValueMember = "Id"
        InvoiceTypeIdCmb.Properties.DisplayMember = "TypeTitle"
        InvoiceTypeIdCmb.Properties.DataSource = _dt
    End Sub
    Private Sub SetPatternCMB()
        Dim _dt As DataTable = TaxInvoiceRepository.PatternList
        InvoicePatternIdCmb.Properties.ShowFooter = False
        InvoicePatternIdCmb.Properties.ShowHeader = False
        InvoicePatternIdCmb.Properties.ValueMember = "Id"
        InvoicePatternIdCmb.Properties.DisplayMember = "PatternTitle"
        InvoicePatternIdCmb.Properties.DataSource = _dt
    End Sub
    Private Sub SetSettlementCMB()
        Dim _dt As DataTable = TaxInvoiceRepository.SettlementList
        InvoiceSettlementIdCmb.Properties.ShowFooter = False
        InvoiceSettlementIdCmb.Properties.ShowHeader = False
        InvoiceSettlementIdCmb.Properties.ValueMember = "Id"
        InvoiceSettlementIdCmb.Properties.DisplayMember = "SettlementTitle"
        InvoiceSettlementIdCmb.Properties.DataSource = _dt
    End Sub
    Private Sub SetStatusCMB()
        Dim _dt As DataTable = TaxInvoiceRepository.StatusList
        InvoiceStatusCmb.Properties.ShowFooter = False
        InvoiceStatusCmb.Properties.ShowHeader = False
        InvoiceStatusCmb.Properties.ValueMember = "Id"
        InvoiceStatusCmb.Properties.DisplayMember = "StatusTitle"
        InvoiceStatusCmb.Properties.DataSource = _dt
    End Sub

    Private Sub SetSettingIdCMB()

        Dim _dt As DataTable = TaxSettingCls.ComboList
        SettingIdCmb.Properties.ShowFooter = False
        SettingIdCmb.Properties.ShowHeader = False
        SettingIdCmb.Properties.ValueMember = "Id"
        SettingIdCmb.Properties.DisplayMember = "Title"
        SettingIdCmb.Properties.DataSource = _dt

    End Sub

    ''' <summary>
    ''' Bounds are restored from settings keyed by the form's Name; any failure is ignored so the
    ''' dialog still opens with its default bounds.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim _setName As String = Me.Name
            PublicTools.SetFormBounds(Me, _setName)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim _setName As String = Me.Name
            ' Only a normal window's bounds are saved, so a maximized or minimized size never
            ' replaces the stored one; for a form named X the key is "Interface.XBound".
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & _setName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TaxInvoiceEditForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSetting()
    End Sub

    Private Sub InvoiceSettlementIdCmb_EditValueChanged(sender As Object, e As EventArgs) Handles InvoiceSettlementIdCmb.EditValueChanged
        Try
            ' Settlement 1 puts the whole total in cash and 2 puts it on the person, both locked;
            ' 3 unlocks both at zero for the user to split. With a total of 500, settlement 1
            ' gives cash 500 and person 0. Any other value, including an empty combo, leaves the
            ' boxes untouched, and errors are swallowed.
            Select Case InvoiceSettlementIdCmb.EditValue
                Case 1
                    CashAmountBox.EditValue = invoice.TotalAmount
                    PersonAmountBox.EditValue = 0
                    PersonAmountBox.Enabled = False
                    CashAmountBox.Enabled = False
                Case 2
                    CashAmountBox.EditValue = 0
                    CashAmountBox.Enabled = False
                    PersonAmountBox.Enabled = False
                    PersonAmountBox.EditValue = invoice.TotalAmount
                Case 3
                    CashAmountBox.Enabled = True
                    PersonAmountBox.Enabled = True
                    CashAmountBox.EditValue = 0
                    PersonAmountBox.EditValue = 0
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes without copying anything to the model or saving it; FormClosing still stores the
    ''' bounds.
    ''' </summary>
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only settlement, type, the two amounts and IrTaxId are written back; the other fields keep
    ''' their loaded values. An empty combo or box fails the implicit conversion, and the exception
    ''' surfaces in EditBtn_Click.
    ''' </summary>
    Private Sub SetFiled()
        _taxInvoicemodel.InvoiceSettlementId = InvoiceSettlementIdCmb.EditValue
        _taxInvoicemodel.InvoiceTypeId = InvoiceTypeIdCmb.EditValue
        _taxInvoicemodel.CashAmount = CashAmountBox.EditValue
        _taxInvoicemodel.PersonAmount = PersonAmountBox.EditValue

        ' The check uses the issue id loaded with the record, not the combo: issue 1 carries no
        ' referenced tax id, others take the trimmed box text.
        If _taxInvoicemodel.InvoiceIssueId = 1 Then
            _taxInvoicemodel.IrTaxId = ""
        Else
            _taxInvoicemodel.IrTaxId = Convert.ToString(IrTaxIdBox.EditValue).Trim

        End If

    End Sub
    Private Function IsValid() As Boolean
        ' The two amounts must add up exactly to the invoice total: with a total of 500, cash 200
        ' plus person 300 passes, while 200 plus 250 fails.
        Dim sum As Decimal = Decimal.Add(_taxInvoicemodel.PersonAmount, _taxInvoicemodel.CashAmount)
        If sum <> invoice.TotalAmount Then
            MyMsg.MyErrorMsgBox(My.Resources.Tax_SettlementAmountNotMachErr)
            Return False
        End If
        If _taxInvoicemodel.InvoiceIssueId <> 1 Then

            If _taxInvoicemodel.IrTaxId Is Nothing Or _taxInvoicemodel.IrTaxId = "" Then
                MyMsg.MyErrorMsgBox(My.Resources.Tax_IrTaxIdNotInsertErr)
                Return False
            End If
            ' A non-empty id must also resolve to an existing tax invoice through the service
            ' lookup; no match rejects the save.
            Dim s As New Belroro.net.TaxInvoiceService
            Dim _iv = s.GetTaxInvoice(_taxInvoicemodel.IrTaxId)

            If _iv Is Nothing Then
                MyMsg.MyErrorMsgBox(My.Resources.Tax_IrTaxIdNotValidErr)
                Return False
            End If


        End If


        Return True
    End Function
    Private Sub EditBtn_Click(sender As Object, e As EventArgs) Handles EditBtn.Click
        Try
            ' SetFiled must run first because IsValid reads the model, not the controls. On a
            ' failed check the model keeps the copied values and the dialog stays open.
            SetFiled()
            If IsValid() = False Then Exit Sub

            ' Close runs before the success message, so FormClosing saves the bounds first; a
            ' False result leaves the dialog open without any message.
            If TaxInvoiceService.Update(_taxInvoicemodel) Then
                Me.Close()
                MyMsg.MyMsgBox(My.Resources.SuccecfulAction)
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, email:=PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub


End Class
