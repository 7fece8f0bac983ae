' Builds batches of SMS notifications from accounting data: account balances, free text, invoice
' status, incoming cheques, instalments, accounting documents and invoices. Most senders find
' recipients through a stored procedure and fill a message template read from a setting, with a
' resource text as the default. They collect SMSCls.SMSmessages and hand the batch to
' SMSCls.SendSMS only when it is not empty. Recipients with no mobile number get no message; their
' account code or serial number is collected and returned ahead of whatever SendSMS returns. All
' members are Shared and work only on local objects, so no state carries between calls and they
' can be called in any order.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MyMsg

''' <summary>
''' Has only Shared functions and no fields; every call builds its own commands and lists.
''' </summary>
Public Class SMSsendCls

    ''' <summary>
    ''' خواندن اشخاصی که فاقد شماره موبایل هستند با توجه به کدهای پرسنل ارسالی
    ''' </summary>
    ''' <param name="PersonCode">کدهای حسابداری اشخاص</param>
    ''' <returns>کدحساب</returns>
    Public Shared Function AshkhasSMS_MandehHesab(ByVal PersonCode As Integer()) As List(Of String)
        ' List holds the queued messages. ListResult gathers the codes that could not be messaged,
        ' and ListResult2 receives SendSMS's result.
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim objStr As String = String.Empty
        Dim dec As Decimal
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        ' The template is a composite format string: {0} gets the absolute balance formatted with
        ' no decimals, and {1} gets the debtor/creditor label chosen below.
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.MandehHesabSMSTxt", My.Resources.MandehHesabSMSdefaultTxt)
        For Each item In PersonCode
            ' Both values are reset for each account, so when the procedure returns no row, the
            ' previous account's number or balance is not reused.
            objStr = ""
            dec = 0
            ' Codes of zero or below are skipped silently: there is no lookup and no message, and
            ' they do not appear in the returned list.
            If item > 0 Then
                command = New PelvaVel.MySqlServer.CustomCommand("STPGetMobileAndMandehNo")
                command.Parameters("@AccountSysCode", item)
                Dim dt As DataTable = command.Fill()
                ' Only the first row is read. With no row the number stays empty, and the account
                ' is reported back as having no mobile.
                If dt.Rows.Count > 0 Then
                    objStr = CStr(dt.Rows(0)("TelNo"))
                    dec = CDec(dt.Rows(0)("Remain"))

                End If
                Dim str As String = String.Empty
                ' The sign picks the label: a positive balance gives Bedehkar, a negative one
                ' Bestankar, and zero leaves the label empty. Example: Remain = -12500 gives the
                ' label Bestankar and the amount text 12,500, with the group separator taken from
                ' the current culture.
                If dec > 0 Then str = My.Resources.Bedehkar
                If dec < 0 Then str = My.Resources.Bestankar

                If objStr.Length > 0 Then
                    List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, Format(Math.Abs(dec), "N0"), str), .TelNo = objStr, .RefCode = CStr(item)})
                Else
                    ListResult.Add(CStr(item))
                End If
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True)
        End If
        ' Codes with no mobile come first, then whatever SendSMS returned. If nothing was queued,
        ' SendSMS is not called and only those codes are returned.
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' خواندن اشخاصی که فاقد شماره موبایل هستند با توجه به کدهای پرسنل ارسالی
    ''' </summary>
    ''' <param name="PersonCode">کدهای حسابداری اشخاص</param>
    ''' <returns>کدحساب</returns>
    Public Shared Function AshkhasSMS_FreeSMS(ByVal PersonCode As Integer()) As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim mobile As String
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        ' Every recipient gets the same template text. It is not passed through String.Format, so
        ' braces in it are sent as written.
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.FreeSmsTxt", My.Resources.FreeSMSDefaultText)
        For Each item In PersonCode
            If item > 0 Then
                command = New PelvaVel.MySqlServer.CustomCommand("STPGetMobileByAccCode")
                command.Parameters("@AccountSysCode", item)
                ' @No is an input/output string parameter of size 50, seeded with an empty string.
                ' The procedure writes the mobile number into it, and it is read back after
                ' Execute.
                command.Parameter("@No", "", 50, ParameterDirection.InputOutput)
                command.Execute()
                mobile = CStr(command.Parameter("@No"))
                ' An empty number puts the code in the returned list instead of queuing a message.
                If mobile.Length > 0 Then List.Add(New SMSCls.SMSmessages With {.Message = Str1, .TelNo = mobile, .RefCode = CStr(item)}) Else ListResult.Add(CStr(item))

            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال پیامک برای کدینگ خاص
    ''' </summary>
    ''' <param name="PersonCode"></param>
    ''' <param name="msg">متن پیام ارسالی</param>
    ''' <param name="Mobile">شماره موبایل</param>
    ''' <returns></returns>
    Public Shared Function InvoiceStatusSMS(ByVal PersonCode As Integer, ByVal Msg As String, ByVal Mobile As String) As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim accountMobile As String = ""
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        ' Comparing an Integer with Nothing compares it with 0, so a PersonCode of 0 skips the
        ' lookup and leaves accountMobile empty.
        If PersonCode <> Nothing Then
            command = New PelvaVel.MySqlServer.CustomCommand("STPGetMobileByAccCode")
            command.Parameters("@AccountSysCode", PersonCode)
            command.Parameter("@No", "", 50, ParameterDirection.InputOutput)
            command.Execute()
            accountMobile = CStr(command.Parameter("@No"))
        End If
        ' Under Option Compare Text this equality is a text-mode comparison. If the supplied
        ' number equals the account's own number, only one message is queued. Otherwise up to two
        ' go out: one to Mobile if it is not empty, and one to the account's number if one was
        ' found. Example: Mobile "A" with account "B" gives two messages; Mobile "" with account
        ' "B" gives one, to B; both empty gives none and an empty list.
        If accountMobile = Mobile And Mobile <> "" Then
            List.Add(New SMSCls.SMSmessages With {.Message = Msg, .TelNo = accountMobile, .RefCode = CStr(PersonCode)})
        Else
            If Mobile <> "" Then
                List.Add(New SMSCls.SMSmessages With {.Message = Msg, .TelNo = Mobile, .RefCode = CStr(PersonCode)})
            End If
            If accountMobile.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = Msg, .TelNo = accountMobile, .RefCode = CStr(PersonCode)})
            End If
        End If
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای چک دریافتی
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CheckInSMSsendBySettings() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.CheckinSmsTxt", My.Resources.CheckinSMSdefaultTxt)
        ' The procedure returns the cheque rows and reports the window it used through the
        ' @Startdate, @Enddate and @PeriodDays output parameters. These are read only after Fill
        ' has run.
        command = New PelvaVel.MySqlServer.CustomCommand("STPListCheckInForSMS")
        command.Parameter("@Startdate", "", 10, ParameterDirection.InputOutput)
        command.Parameter("@Enddate", "", 10, ParameterDirection.InputOutput)
        command.Parameter("@PeriodDays", 0, ParameterDirection.InputOutput)
        Dim dt As DataTable = command.Fill()
        Dim Startdate As String = command.Parameter("@Startdate")
        Dim Enddate As String = command.Parameter("@Enddate")
        Dim PeriodDays As String = command.Parameter("@PeriodDays")
        ' This step is interactive. An empty result shows a warning with the date window and
        ' returns Nothing. A No answer to the confirmation, which shows the row count and window,
        ' also returns Nothing. Callers must therefore handle Nothing as well as a list.
        If dt.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NoCheckForSMS, Startdate, Enddate), MsgBoxStyle.Exclamation)
            Return Nothing
        Else
            If MyMsgBox(String.Format(My.Resources.SelectedCheckInsForSMS, dt.Rows.Count, Startdate, Enddate), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return Nothing
        End If
        For Each dr As DataRow In dt.Rows
            ' ToString turns a DBNull mobile into an empty string, so both null and blank numbers
            ' send the cheque's serial number to the returned list.
            If dr("MobileNo").ToString.Length > 0 Then
                ' Template slots: {0} is the amount formatted by FormatNumber, {1} the cheque date
                ' and {2} the serial number; RefCode takes the Belongto column.
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("CheckDate"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای چک هایی که در تاریخ یک روز جاری سررسید می شوند
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CheckInCurrentDay() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.CheckinSmsTxt", My.Resources.CheckinSMSdefaultTxt)
        ' Unlike the settings-driven sender, this one passes no parameters and asks for no
        ' confirmation. An empty table yields an empty list, never Nothing.
        command = New PelvaVel.MySqlServer.CustomCommand("STPListCheckInCurrentDayForSMS")
        Dim dt As DataTable = command.Fill()
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("CheckDate"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ' Passes two True flags to SendSMS, as the other day-based senders do.
            ListResult2 = SMSCls.SendSMS(List, True, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function


    ''' <summary>
    ''' ارسال اس ام اس برای چک هایی که در تاریخ چندروز قبل از سررسید می گیرند
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function ChechkInBeforeCheckDate() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.CheckinSmsTxt", My.Resources.CheckinSMSdefaultTxt)
        ' The gap is read as a string setting with a default of 3 and converted implicitly to
        ' Integer, so a stored value that is not numeric fails the conversion here.
        Dim Day As Integer = MySetting.SqlGetSetting("Style.CheckSMSDayGap", 3, MySetting.SettingType.String)
        command = New PelvaVel.MySqlServer.CustomCommand("STPListCheckInCurrentDayForSMS")
        ' The name is given as "Day", without the @ prefix used by the other calls, and it is the
        ' only input passed to the procedure here.
        command.Parameters("Day", Day)
        Dim dt As DataTable = command.Fill()
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("CheckDate"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function


    ''' <summary>
    ''' ارسال اس ام اس برای قسط در بین دو تاریخ دلخواه
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GhestInSMSsendBySettings() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        ' The flow matches the cheque settings sender, but the rows come from the instalment
        ' procedure and slot {1} is filled from the Date column instead of CheckDate.
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.GhestinSmsTxt", My.Resources.GhestinSMSdefaultTxt)
        command = New PelvaVel.MySqlServer.CustomCommand("STPListGhestInForSMS")
        command.Parameter("@Startdate", "", 10, ParameterDirection.InputOutput)
        command.Parameter("@Enddate", "", 10, ParameterDirection.InputOutput)
        command.Parameter("@PeriodDays", 0, ParameterDirection.InputOutput)
        Dim dt As DataTable = command.Fill()
        Dim Startdate As String = command.Parameter("@Startdate")
        Dim Enddate As String = command.Parameter("@Enddate")
        Dim PeriodDays As String = command.Parameter("@PeriodDays")
        ' Returns Nothing both when no rows come back and when the user answers No, so callers
        ' must check for Nothing.
        If dt.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NoCheckForSMS, Startdate, Enddate), MsgBoxStyle.Exclamation)
            Return Nothing
        Else
            If MyMsgBox(String.Format(My.Resources.SelectedCheckInsForSMS, dt.Rows.Count, Startdate, Enddate), MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return Nothing
        End If
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("Date"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال پیامک برای اقساط انتخاب شده
    ''' </summary>
    ''' <param name="DetailCodeArr"></param>
    ''' <returns></returns>
    Public Shared Function GhestInSMSsendByMultiSelect(ByVal DetailCodeArr As DataTable) As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.GhestinSmsTxt", My.Resources.GhestinSMSdefaultTxt)
        command = New PelvaVel.MySqlServer.CustomCommand("STPMultiSelectListGhestInForSMS")
        ' The whole DataTable of selected detail codes goes to the procedure as one parameter; the
        ' procedure decides which instalment rows come back.
        command.Parameters("@DetailCodeArr", DetailCodeArr)
        Dim dt As DataTable = command.Fill()
        ' There is no confirmation step; every returned row is either queued or reported by its
        ' serial number.
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("Date"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای اقساطی که در تاریخ یک روز جاری سررسید می شوند
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GhestInCurrentDay() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.GhestinSmsTxt", My.Resources.GhestinSMSdefaultTxt)
        ' Takes no parameters and asks for no confirmation; the row shape and template slots match
        ' the other instalment senders.
        command = New PelvaVel.MySqlServer.CustomCommand("STPListGhestInCurrentDayForSMS")
        Dim dt As DataTable = command.Fill()
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("Date"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای اقساطی که در تاریخ چندروز قبل از سررسید می گیرند
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GhestInBeforeGhestDate() As List(Of String)
        Dim List As New List(Of SMSCls.SMSmessages)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim ListResult As New List(Of String)
        Dim ListResult2 As New List(Of String)
        Dim Str1 As Object = MySetting.SqlGetSetting("Style.GhestinSmsTxt", My.Resources.GhestinSMSdefaultTxt)
        ' Uses its own gap setting, separate from the cheque gap, with the same default of 3 and
        ' the same implicit Integer conversion.
        Dim Day As Integer = MySetting.SqlGetSetting("Style.GhestSMSDayGap", 3, MySetting.SettingType.String)
        command = New PelvaVel.MySqlServer.CustomCommand("STPListGhestInCurrentDayForSMS")
        command.Parameters("Day", Day)
        Dim dt As DataTable = command.Fill()
        For Each dr As DataRow In dt.Rows
            If dr("MobileNo").ToString.Length > 0 Then
                List.Add(New SMSCls.SMSmessages With {.Message = String.Format(Str1, FormatNumber(dr("AmmountIn")), dr("Date"), dr("SerialNo")), .TelNo = dr("MobileNo"), .RefCode = dr("Belongto")})
            Else
                ListResult.Add(dr("SerialNo"))
            End If
        Next
        If List.Count > 0 Then
            ListResult2 = SMSCls.SendSMS(List, True, True)
        End If
        ListResult.AddRange(ListResult2)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای سند
    ''' </summary>
    ''' <param name="Doc">شی سند</param>
    ''' <returns></returns>
    Public Shared Function DocSMS(ByVal Doc As DocumentCls) As List(Of String)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim mobile As String
        Dim ListResult As New List(Of String)
        Dim ResList As New List(Of String)
        Dim ListSMS As New List(Of SMSCls.SMSmessages)
        Dim txt As Object = MySetting.SqlGetSetting("Style.DocSmsTxt", My.Resources.DocSMSdefaultTxt)
        ' Only rows whose account's Code0 is Person are considered; other rows are skipped and not
        ' reported. Each matching row triggers its own lookup, so an account in several rows gets
        ' one message per row and can appear several times in the returned list.
        For Each dr As DocRowCls In Doc.DocRows
            If dr.Account.Code0 = AccountCls.CSTAcountCode0.Person Then
                command = New PelvaVel.MySqlServer.CustomCommand("STPGetMobileByAccCode")
                command.Parameters("@AccountSysCode", dr.AccountCode)
                command.Parameter("@No", "", 50, ParameterDirection.InputOutput)
                command.Execute()
                mobile = CStr(command.Parameter("@No"))
                If mobile.Length > 0 Then
                    ' Template slots: {0} is the row amount, {1} the label (Bedehkary when
                    ' AmountStatus is AmountIn, otherwise Bestankary) and {2} the row comment. IIf
                    ' evaluates both resource branches before it chooses one.
                    ListSMS.Add(New SMSCls.SMSmessages With {.Message = String.Format(CStr(txt), dr.Amount, IIf(dr.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, My.Resources.Bedehkary, My.Resources.Bestankary), dr.Comment), .TelNo = mobile, .RefCode = dr.AccountCode})
                Else
                    ListResult.Add(dr.AccountCode)
                End If
            End If
        Next
        If ListSMS.Count > 0 Then
            ResList = SMSCls.SendSMS(ListSMS, True)
        End If
        ListResult.AddRange(ResList)
        Return ListResult
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای حواله
    ''' </summary>
    ''' <param name="Inventory">شی حواله</param>
    ''' <returns></returns>
    Public Shared Function InventorySMS(ByVal Inventory As InventoryCls) As List(Of String)

        Return Nothing
    End Function

    ''' <summary>
    ''' ارسال اس ام اس برای فاکتور
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function InvoiceSMS(ByVal Invoice As InvoiceCls) As List(Of String)
        Dim command As PelvaVel.MySqlServer.CustomCommand
        Dim mobile As String
        Dim ListResult As New List(Of String)
        Dim ResList As New List(Of String)
        Dim ListSMS As New List(Of SMSCls.SMSmessages)
        Dim InvoiceType As String = ""
        ' Maps the invoice type to a fixed label for template slot {9}; any type not listed keeps
        ' an empty label.
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Buy
                InvoiceType = "فاکتور خرید"
            Case InvoiceCls.InvoiveTypeCST.FromBuy
                InvoiceType = "فاکتور مرجوعی به"
            Case InvoiceCls.InvoiveTypeCST.FromSell
                InvoiceType = "فاکتور مرجوعی از"
            Case InvoiceCls.InvoiveTypeCST.Sell2
                InvoiceType = "فاکتور فروش"
            Case InvoiceCls.InvoiveTypeCST.TransferIn
                InvoiceType = "رسید"
            Case InvoiceCls.InvoiveTypeCST.TransferOut
                InvoiceType = "حواله"
        End Select
        ' Falls back to the same default resource as DocSMS when no invoice template is stored.
        Dim txt As Object = MySetting.SqlGetSetting("Style.InvoiceSMSTxt", My.Resources.DocSMSdefaultTxt, MySetting.SettingType.String)
        ' The invoice's document key loads one row. That row's DocCode then loads the whole
        ' document, so its Person row can be found.
        Dim doc As New DocRowCls(Invoice.FK_DocsysCode)
        Dim Doc2 As New DocumentCls(doc.DocCode, 0)
        Dim Doc3 As New DocRowCls
        ' The loop overwrites Doc3 on each match, so the last Person row in document order wins.
        ' With no Person row, Doc3 stays the DocRowCls created just above.
        For Each dr As DocRowCls In Doc2.DocRows
            If dr.Account.Code0 = AccountCls.CSTAcountCode0.Person Then
                Doc3 = dr
            End If
        Next
        ' A mobile stored on the invoice takes priority. Only when it is empty is the number
        ' looked up, by FK_AccountSysCode rather than by the document row's account.
        If Invoice.Mobile <> "" Then
            mobile = Invoice.Mobile
        Else
            command = New PelvaVel.MySqlServer.CustomCommand("STPGetMobileByAccCode")
            command.Parameters("@AccountSysCode", Invoice.FK_AccountSysCode)
            command.Parameter("@No", "", 50, ParameterDirection.InputOutput)
            command.Execute()
            mobile = CStr(command.Parameter("@No"))
        End If
        If mobile.Length > 0 Then
            ' Ten slots are filled: {0} amount, {1} debtor/creditor label, {2} row comment, {3}
            ' invoice number, {4} serial, {5} invoice date, {6} document code, {7} invoice
            ' comment, {8} total amount and {9} type label. A template may use any subset of
            ' these, but an index above 9 makes String.Format throw FormatException.
            ListSMS.Add(New SMSCls.SMSmessages With {.Message = String.Format(CStr(txt), Doc3.Amount, IIf(Doc3.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, My.Resources.Bedehkary, My.Resources.Bestankary), Doc3.Comment, Invoice.InvoiceNo, Invoice.InvoiceSerial, Invoice.InvoiceDate, doc.DocCode, Invoice.Comment, Invoice.TotalAmount, InvoiceType), .TelNo = mobile, .RefCode = Doc3.AccountCode})
        Else
            ' At most one message is built, so the returned list holds either the single account
            ' code that had no mobile or SendSMS's result.
            ListResult.Add(Doc3.AccountCode)
        End If
        If ListSMS.Count > 0 Then
            ResList = SMSCls.SendSMS(ListSMS, True)
        End If
        ListResult.AddRange(ResList)
        Return ListResult
    End Function

    ''' <summary>
    ''' Turns a numeric result code into a Persian status text for display. Code 1 gives the success
    ''' text, 0 and 2 through 5 give specific failure texts, and every other value, negatives
    ''' included, gives a general web-service connection failure text.
    ''' </summary>
    Public Shared Function getErrorMessage(ByVal errorID As Integer) As String
        Dim errorMessage As String = String.Empty
        Select Case errorID
            Case 0
                errorMessage = "نام کاربری یا رمز عبور صحیح نمی باشد"
            Case 1
                errorMessage = "ارسال با موفقیت انجام شد"
            Case 2
                errorMessage = "اعتبار کافی نیست"
            Case 3
                errorMessage = "محدودیت در ارسال روزانه"
            Case 4
                errorMessage = "محدودیت در حجم ارسال"
            Case 5
                errorMessage = "شماره فرستنده معتبر نیست"
            Case Else
                errorMessage = "خطادر برقراری ارتباط با وب سرویس"
        End Select
        Return errorMessage
    End Function
End Class
