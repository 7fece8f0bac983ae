' A modal dialog for changing one invoice's status, optionally notifying the customer. CustomeShow
' binds the invoice and loads the status and return-reason lists before showing the form. Load
' then selects the current status, which drives which date, post-code and reason fields are
' visible and which per-status notification settings appear. Saving writes the form values onto
' the invoice, persists them, pushes the new status to the remote services, refreshes the AutoSync
' row, and sends a notification and an SMS built from the status's format string. The form closes
' on every outcome of a save.
Option Compare Text
Imports PelvaVel.myTools
Imports PelvaVel
Imports DevExpress.XtraEditors
Imports PluginCommand

Public Class InvoiceStatus
    ''' <summary>
    ''' The invoice being edited; SabtBtn_Click writes the new values onto this same object.
    ''' </summary>
    Dim _Invoice As InvoiceCls = Nothing
    ''' <summary>
    ''' Status rows read by InvoiceStatus; LoadSetting looks up the SendNotification, SendSms and
    ''' FormatString columns here by ID.
    ''' </summary>
    Dim _StatusList As DataTable
#Region "Form Method"
    ''' <summary>
    ''' Edits are made on the invoice object passed in. Errors while opening are shown to the user.
    ''' </summary>
    Public Shared Sub CustomeShow(ByRef Invoice As InvoiceCls)
        Dim frm As New InvoiceStatus()
        Try
            frm._Invoice = Invoice
            ' LoadData must run before ShowDialog so the lookup already has its data source when
            ' the Load handler selects a row.
            frm.LoadData()
            frm.Text = My.Resources.InvoiceStatus & " " & Invoice.ToString
            frm.ShowDialog()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            frm.Dispose()
        End Try
    End Sub

    Private Sub InvoiceStatus_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim intInvoiceStatus As Integer = CInt(_Invoice.StatusID)
        ' Selection is by row position, not by ID, so it matches only when the row at index N
        ' holds status N; for example StatusID 3 picks the fourth row.
        lueStatus.ItemIndex = intInvoiceStatus

        ' Restores the layout and bounds that the FormClosing handler stores under the form's
        ' name.
        FormLayout.RestoreFormLayoutFromDataBase(Me.MainLayout, Me.Name)
        PublicTools.SetFormBounds(Me, Me.Name)
    End Sub

    Public Sub LoadSetting()
        If lueStatus.EditValue IsNot Nothing Then
            ' The filter text is built from the selected value, so status 3 becomes "ID=3", and
            ' the first matching row is used.
            Dim dr As DataRow = _StatusList.Select(String.Format("ID={0}", lueStatus.EditValue)).FirstOrDefault
            ' NullFilter is given False or empty text as the fallback for these columns.
            Me.chkSendNotification.Checked = CBool(DataTools.NullFilter(dr("SendNotification"), False))
            Me.chkSendSMS.Checked = CBool(DataTools.NullFilter(dr("SendSms"), False))
            Me.txtFormatString.Text = CStr(DataTools.NullFilter(dr("FormatString"), ""))
        End If
    End Sub

    Private Sub lueStatus_EditValueChanged(sender As Object, e As EventArgs) Handles lueStatus.EditValueChanged
        ' Each branch sets all four layout items, so leftovers from the previous status never stay
        ' visible; Case Else also covers a value that matches no listed status.
        Select Case lueStatus.EditValue
            Case 0 ' ثبت پیش فاکتور / سفارش
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Case 1 ' ثبت فاکتور صادرشده
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Case 2 ' آماده سازی
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Case 3 ' بارگیری شده و در حال تحویل
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' Prefills the send date, falling back to today's date when the invoice has none;
                ' for example an empty DeliverDate shows AppVar.TodayDate.
                Me.txtSendDate.ShamsiDate = CStr(IIf(_Invoice.DeliverDate = "", AppVar.TodayDate, _Invoice.DeliverDate))
            Case 4 ' تحویل داده شده 
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.txtRecievedDate.ShamsiDate = CStr(IIf(_Invoice.RecieveDate = "", AppVar.TodayDate, _Invoice.RecieveDate))
            Case 5 ' نیازمند پیگیری
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Case Else
                Me.layPostCode.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layRecievedDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.laySendDate.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.layReturnReson.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End Select
        ' Runs after the layout switch so the notification options and format string follow the
        ' newly chosen status.
        LoadSetting()
    End Sub

    Public Sub LoadData()
        _StatusList = InvoiceCls.InvoiceStatus()
        lueStatus.Properties.DataSource = _StatusList
        LoadResonData()
    End Sub

    Public Sub LoadResonData()
        ' Called again after a reason is added, so the new reason can be picked without reopening
        ' the form.
        lueReturnReson.Properties.DataSource = InvoiceCls.ReturnResonList()
    End Sub

    ''' <summary>
    ''' Together with CreateStatusRecordForSync this leaves one AutoSync row for the invoice under
    ''' entityName 'InvoiceStatus'; the delete must run first.
    ''' </summary>
    Private Sub DeleteStatusRecordForSync(invoiceSerial As Integer)
        Dim cc As New MySqlServer.CustomCommand(String.Format("delete AutoSync where entityId={0} and entityName='InvoiceStatus'", invoiceSerial))
        Try
            cc.Execute()
        Catch ex As Exception
            Throw ex
        Finally
            cc.Dispose()
        End Try
    End Sub

    Private Sub CreateStatusRecordForSync(invoiceSerial As Integer)
        Dim cc As New MySqlServer.CustomCommand(String.Format("insert into AutoSync values({0},'InvoiceStatus','update',GETDATE(),'galneno')", invoiceSerial))
        Try
            cc.Execute()
        Catch ex As Exception
            Throw ex
        Finally
            cc.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Placeholders in the format string map to {0} InvoiceSerial, {1} InvoiceDate, {2}
    ''' ServerInvoiceSerial, {3} InvoiceAmount, {4} post code, {5} send date, {6} received date. For
    ''' example "Invoice {0} sent {5}" with serial 120 and send date 1402/05/10 gives "Invoice 120
    ''' sent 1402/05/10".
    ''' </summary>
    Public Function Message() As String
        Dim format As String = Me.txtFormatString.Text
        Dim msg As String = String.Format(format, _Invoice.InvoiceSerial, _Invoice.InvoiceDate, _Invoice.ServerInvoiceSerial, _Invoice.InvoiceAmount, txtPostCode.Text, txtSendDate.ShamsiDate, txtRecievedDate.ShamsiDate)
        Return msg
    End Function

    Public Sub SendNotification()
        ' Sends only when the option is on, the invoice has a server serial, and a shop token
        ' exists; any failure, including a bad format string, is ignored so the save still
        ' finishes.
        If chkSendNotification.Checked And _Invoice.ServerInvoiceSerial <> 0 And _Invoice.ShopToken <> "" Then
            Try
                VisitorAppSetting.MS.SendNotification(_Invoice.ShopToken, My.Resources.InvoiceStatus, Me.Message)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub SendSMS()
        ' Gated only by the checkbox; errors are ignored so SMS problems never block closing.
        If chkSendSMS.Checked Then
            Try
                ' Passes the formatted output of Message.
                SMSsendCls.InvoiceStatusSMS(_Invoice.FK_AccountSysCode, Me.Message, _Invoice.Mobile)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub btnSaveSetting_Click(sender As Object, e As EventArgs) Handles btnSaveSetting.Click
        ' Stores the options on the currently selected status row, so they apply to every invoice
        ' given that status.
        Dim cc As New MySqlServer.CustomCommand("update InvoiceStatusTBL set SendSms=@SendSms ,SendNotification=@SendNotification,FormatString=@FormatString where ID=@ID")
        Try
            cc.Parameters("@SendSms", chkSendSMS.Checked, "@SendNotification", chkSendNotification.Checked, "@FormatString", CStr(txtFormatString.Text), "@ID", lueStatus.EditValue)
            cc.Execute()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            cc.Dispose()
            ' Runs in Finally, so the status list is reread from the table even when the update
            ' fails.
            LoadData()
        End Try
    End Sub

    Private Sub InvoiceStatus_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FormLayout.AddFormLayoutToDataBase(Me.MainLayout, Me.Name)
        ' Stores the bounds under "Interface.<form name>Bound".
        MySetting.SqlSaveSetting("Interface." & Me.Name & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
    End Sub

    Private Sub AddResonBTN_Click(sender As Object, e As EventArgs) Handles AddResonBTN.Click
        Dim frm As New InvoiceReturnResonsForm
        ' Reasons are reloaded only when the add dialog returns OK.
        If frm.ShowDialog = DialogResult.OK Then
            LoadResonData()
        End If
        frm.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Steps run in order: update the invoice and persist it, push the status to the server, update
    ''' the shop and the sync row, then notify. An exception skips every later step and shows the
    ''' error, and Finally still closes the form after the awaited call completes or fails.
    ''' </summary>
    Private Async Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            _Invoice.RecieveDate = Me.txtRecievedDate.EditValue
            _Invoice.DeliverDate = Me.txtSendDate.EditValue
            ' An empty lookup is stored as status 0, and an empty reason as ID 0.
            _Invoice.StatusID = CInt(DataTools.NullFilter(lueStatus.EditValue, 0))
            _Invoice.PostFollowCode = CStr(DataTools.NullFilter(txtPostCode.EditValue, ""))
            _Invoice.FK_ReturnResonID = CInt(DataTools.NullFilter(lueReturnReson.EditValue, 0))
            _Invoice.EditInvoiceStatus()
            If (_Invoice.ServerInvoiceSerial <> 0) Then
                ' The status goes out as the text of its number, for example 3 becomes "3".
                VisitorAppSetting.MS.Shop_Invoice_ChangeStatus(VisitorAppSetting.DongleCode, CStr(_Invoice.ServerInvoiceSerial), CStr(CInt(_Invoice.StatusID)))
            End If
            If DataTools.NullFilter(_Invoice.ShopToken, "") <> "" Then
                Dim shopApi As New EShopApi
                Dim InvoiceStatus_Modify_Request As New InvoiceStatusModifyViewModel
                InvoiceStatus_Modify_Request.Id = _Invoice.ShopToken
                InvoiceStatus_Modify_Request.StatusId = CInt(_Invoice.StatusID)
                Await shopApi.SetInvoiceStatus(InvoiceStatus_Modify_Request)
                ' The sync row is rewritten only after the shop call succeeds, since a failed
                ' await throws before reaching these lines.
                DeleteStatusRecordForSync(_Invoice.InvoiceSerial)
                CreateStatusRecordForSync(_Invoice.InvoiceSerial)
            End If
            ' Notification and SMS run last so they report the status that has already been saved.
            SendNotification()
            SendSMS()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Me.Close()
        End Try
    End Sub

End Class
