' Sends SMS messages through a REST gateway and records every attempt as a database row. SendSMS
' sends a batch, and the configured send type picks either customer-club sending or plain sending
' from a line number. SendSMSWelcom and InsertToCustomerClub each send one welcome text built from
' a stored template. Each of these three gets a fresh token from the API key and security code,
' collects SMSsendingLog entries and hands them to WriteErrToLogFile at the end. SendSample goes
' through a separate web service that uses a user name, password and sender read from settings.
Imports PelvaVel.MySqlServer
Imports DevExpress.XtraBars
Imports PelvaVel
Imports DevExpress.XtraRichEdit

Public Class SMSCls

    ''' <summary>
    ''' The numeric values are set explicitly from 1 to 6, so a stored or compared value keeps its
    ''' meaning if members are reordered.
    ''' </summary>
    Public Enum SmsType
        PersonRemain = 1
        FreeSMS = 2
        Checks = 3
        Ghest = 4
        Invoice = 5
        Doc = 6
    End Enum

    ''' <summary>
    ''' Holds one outgoing message; RefCode comes back to the caller when that message fails and is
    ''' stored as the log row's account code.
    ''' </summary>
    Public Structure SMSmessages
        Dim Message As String
        Dim TelNo As String
        Dim RefCode As String
    End Structure

    ''' <summary>
    ''' Returns the RefCodes of the messages whose request was not successful, so the list is empty
    ''' when all succeed or MessageList is empty. Each message goes out in its own request, so one
    ''' failure does not stop the rest. IsAuto suppresses the summary box for unattended runs.
    ''' </summary>
    Public Shared Function SendSMS(ByVal MessageList As List(Of SMSmessages), Optional ByVal SaveErrToLog As Boolean = False, Optional ByVal IsAuto As Boolean = False) As List(Of String)


        ' The licence check runs before any token or network call, so with the feature off nothing
        ' is sent and nothing is logged.
        If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS) Then
            Throw New Exception(My.Resources.SMSLockUnActive)
        End If


        Dim SendObj As New SMSCls
        Dim ErrCodeList As New List(Of String)
        Dim SMSsendingLogList As New List(Of SMSsendingLog)
        Dim SuccessfulSendCount As Integer = 0
        Dim UnSuccessfulSendCount As Integer = 0

        '' Send SMS
        Dim Token As New SmsIrRestful.Token
        ' One token is fetched per call and reused for every message in the loop below.
        Dim tokenKey = Token.GetToken(ProgramSetting.SMS.ApiKey, ProgramSetting.SMS.SecurityCode)

        ' PanelID is cleared on each failure so a failed row never carries the id of an earlier
        ' successful send.
        Dim PanelID As String = ""

        If ProgramSetting.SMS.SmsSendTypeOPT = ProgramSetting.SmsSendType.CustomerClub Then
            Dim messageSendObject = New SmsIrRestful.CustomerClubSend
            Dim messageSend = New SmsIrRestful.CustomerClub

            For Each message In MessageList
                ' Each request carries exactly one number and one text as single-element arrays,
                ' which pairs every result with exactly one message.
                messageSendObject.MobileNumbers = {message.TelNo}.ToList().ToArray()
                messageSendObject.Messages = {message.Message}.ToList().ToArray()
                messageSendObject.CanContinueInCaseOfError = True

                Dim sendResult = New SmsIrRestful.CustomerClubSendResponse
                sendResult = messageSend.Send(tokenKey, messageSendObject)
                If sendResult.IsSuccessful Then
                    SuccessfulSendCount += 1
                    ' Only the first returned id is kept, because each request holds a single
                    ' message.
                    PanelID = sendResult.Ids(0).ID
                Else
                    PanelID = ""
                    UnSuccessfulSendCount += 1
                    ErrCodeList.Add(message.RefCode)
                End If
                ' A row is added for every attempt, success or failure; a null BatchKey is stored
                ' as an empty string.
                SMSsendingLogList.Add(New SMSsendingLog() With {
                                                  .IsSuccessfull = sendResult.IsSuccessful,
                                                  .BatchKey = MyTools.DataTools.NullFilter(sendResult.BatchKey, ""),
                                                  .Msg = sendResult.Message,
                                                  .PanelID = PanelID,
                                                  .SendDate = Now,
                                                  .SendShamsiDate = AppVar.TodayDate,
                                                  .Mobile = message.TelNo,
                                                  .Message = message.Message,
                                                  .AccountSysCode = message.RefCode
                                                      })
            Next
        Else
            ' Here MessageSend is the sending client and MessageSendObject is the payload, the
            ' reverse of what the variable names suggest.
            Dim messageSendObject = New SmsIrRestful.MessageSend
            Dim messageSend = New SmsIrRestful.MessageSendObject
            ' The line number and the error flag are set once, and only the number and text change
            ' per iteration, so the same payload object is reused for each message.
            messageSend.LineNumber = ProgramSetting.SMS.Number
            messageSend.CanContinueInCaseOfError = False

            For Each message In MessageList
                messageSend.MobileNumbers = {message.TelNo}.ToList().ToArray()
                messageSend.Messages = {message.Message}.ToList().ToArray()

                Dim sendResult As New SmsIrRestful.MessageSendResponseObject()
                sendResult = messageSendObject.Send(tokenKey, messageSend)
                If sendResult.IsSuccessful Then
                    SuccessfulSendCount += 1
                    PanelID = sendResult.Ids(0).ID
                Else
                    PanelID = ""
                    UnSuccessfulSendCount += 1
                    ErrCodeList.Add(message.RefCode)
                End If
                SMSsendingLogList.Add(New SMSsendingLog() With {
                                                  .IsSuccessfull = sendResult.IsSuccessful,
                                                  .BatchKey = MyTools.DataTools.NullFilter(sendResult.BatchKey, ""),
                                                  .Msg = sendResult.Message,
                                                  .PanelID = PanelID,
                                                  .SendDate = Now,
                                                  .SendShamsiDate = AppVar.TodayDate,
                                                  .Mobile = message.TelNo,
                                                  .Message = message.Message,
                                                  .AccountSysCode = message.RefCode
                                                      })
            Next
        End If

        '' save errors to log file

        WriteErrToLogFile(SMSsendingLogList)

        '' message
        If Not IsAuto Then
            ' The counts fill the resource format string. For example, three messages with one
            ' failure pass 2 and 1.
            MyMsg.MyMsgBox(String.Format(My.Resources.SMSSendingMsg, SuccessfulSendCount, UnSuccessfulSendCount), MsgBoxStyle.OkOnly)
        End If

        ' Callers can use these codes to mark or retry the accounts that did not receive their
        ' message.
        Return ErrCodeList

    End Function

    ''' <summary>
    ''' Sends a single welcome text without a summary box, so a failure shows only in the stored log
    ''' row.
    ''' </summary>
    Public Shared Sub SendSMSWelcom(ByVal mobile As String, ByVal PersonName As String, ByVal ACC As Integer)

        Dim SendObj As New SMSCls
        Dim ErrCodeList As New List(Of String)
        Dim SMSsendingLogList As New List(Of SMSsendingLog)
        Dim SuccessfulSendCount As Integer = 0
        Dim UnSuccessfulSendCount As Integer = 0

        '' Send SMS
        Dim Token As New SmsIrRestful.Token
        Dim tokenKey = Token.GetToken(ProgramSetting.SMS.ApiKey, ProgramSetting.SMS.SecurityCode)

        Dim PanelID As String = ""

        Dim messageSend = New SmsIrRestful.MessageSend
        Dim messageSendObject = New SmsIrRestful.MessageSendObject

        messageSendObject.LineNumber = ProgramSetting.SMS.Number
        messageSendObject.CanContinueInCaseOfError = False
        messageSendObject.MobileNumbers = {mobile}.ToList().ToArray()
        ' The template comes from the Style.WelComSMSTxt setting, falling back to a resource text,
        ' and its {0} is replaced by PersonName.
        messageSendObject.Messages = {String.Format(CStr(MySetting.SqlGetSetting("Style.WelComSMSTxt", My.Resources.MandehHesabSMSdefaultTxt)), PersonName)}.ToList().ToArray()

        Dim sendResult = New SmsIrRestful.MessageSendResponseObject
        sendResult = messageSend.Send(tokenKey, messageSendObject)
        If sendResult.IsSuccessful Then
            SuccessfulSendCount += 1
            PanelID = sendResult.Ids(0).ID
        Else
            PanelID = ""
            UnSuccessfulSendCount += 1
            ErrCodeList.Add(ACC)
        End If
        ' The logged text is read back from the payload, so it is the formatted message that was
        ' actually sent.
        SMSsendingLogList.Add(New SMSsendingLog() With {
                                                  .IsSuccessfull = sendResult.IsSuccessful,
                                                  .BatchKey = MyTools.DataTools.NullFilter(sendResult.BatchKey, ""),
                                                  .Msg = sendResult.Message,
                                                  .PanelID = PanelID,
                                                  .SendDate = Now,
                                                  .SendShamsiDate = AppVar.TodayDate,
                                                  .Mobile = mobile,
                                                  .Message = messageSendObject.Messages(0),
                                                  .AccountSysCode = ACC
                                                      })

        WriteErrToLogFile(SMSsendingLogList)
    End Sub
    ''' <summary>
    ''' Adds a contact with last name, mobile and birthday to the customer club and sends the
    ''' welcome text in the same request.
    ''' </summary>
    Public Shared Sub InsertToCustomerClub(ByVal mobile As String, ByVal PersonName As String, ByVal ACC As Integer, ByVal BirthDay As String)

        Dim SendObj As New SMSCls
        Dim ErrCodeList As New List(Of String)
        Dim SMSsendingLogList As New List(Of SMSsendingLog)

        '' Send SMS
        Dim Token As New SmsIrRestful.Token
        Dim tokenKey = Token.GetToken(ProgramSetting.SMS.ApiKey, ProgramSetting.SMS.SecurityCode)
        Dim SuccessfulSendCount As Integer = 0
        Dim UnSuccessfulSendCount As Integer = 0
        Dim PanelID As String = ""

        Dim messageSend = New SmsIrRestful.CustomerClub
        ' The API takes an array of contacts, so a one-element array wraps the single person.
        Dim messageSendObject(0) As SmsIrRestful.CustomerClubInsertAndSendMessage

        messageSendObject(0) = New SmsIrRestful.CustomerClubInsertAndSendMessage
        messageSendObject(0).LastName = PersonName
        messageSendObject(0).Mobile = mobile
        ' Uses the same template and fallback as SendSMSWelcom, so both paths produce the same
        ' welcome wording.
        messageSendObject(0).MessageText = String.Format(MySetting.SqlGetSetting("Style.WelComSMSTxt", My.Resources.MandehHesabSMSdefaultTxt), PersonName)
        messageSendObject(0).BirthDay = BirthDay

        Dim sendResult = New SmsIrRestful.CustomerClubSendResponse
        sendResult = messageSend.AddContactAndSend(tokenKey, messageSendObject)
        If sendResult.IsSuccessful Then
            SuccessfulSendCount += 1
            ' The first id is taken because only one contact was submitted.
            PanelID = sendResult.Ids(0).ID
        Else
            PanelID = ""
            UnSuccessfulSendCount += 1
            ErrCodeList.Add(ACC)
        End If
        SMSsendingLogList.Add(New SMSsendingLog() With {
                              .IsSuccessfull = sendResult.IsSuccessful,
                              .BatchKey = MyTools.DataTools.NullFilter(sendResult.BatchKey, ""),
                              .Msg = sendResult.Message,
                              .PanelID = PanelID,
                              .SendDate = Now,
                              .SendShamsiDate = AppVar.TodayDate,
                              .Mobile = mobile,
                              .Message = messageSendObject(0).MessageText,
                              .AccountSysCode = ACC
                                  })

        ' Only this one row is written; there is no message box and no return value, so the
        ' outcome is visible only in the log.
        WriteErrToLogFile(SMSsendingLogList)
    End Sub

    ''' <summary>
    ''' Holds one send attempt. Each field maps one-to-one onto a parameter of the STPCreateSmsLog
    ''' procedure below.
    ''' </summary>
    Public Structure SMSsendingLog
        Dim AccountSysCode As Integer
        Dim Mobile As String
        Dim SendDate As Date
        Dim SendShamsiDate As String
        Dim Message As String
        Dim IsSuccessfull As Boolean
        Dim Msg As String
        Dim PanelID As String
        Dim BatchKey As String
    End Structure

    ''' <summary>
    ''' Writes every entry, successful or not, to the database through STPCreateSmsLog, one command
    ''' per entry; an empty list returns at once.
    ''' </summary>
    Shared Sub WriteErrToLogFile(ByVal SMSList As List(Of SMSsendingLog))
        If SMSList.Count = 0 Then Exit Sub
        For Each sms In SMSList
            ' A new command is created and disposed for each entry, so nothing is held open
            ' between rows.
            Using Cmd = New CustomCommand("STPCreateSmsLog")
                ' An exception for one row is caught and ignored, so the remaining rows are still
                ' written and the sending caller is not interrupted.
                Try
                    ' Parameters are passed as alternating name and value pairs, with each name
                    ' matching a procedure parameter.
                    Cmd.Parameters("AccountSysCode", sms.AccountSysCode,
                                   "Mobile", sms.Mobile,
                                   "Date", sms.SendDate,
                                   "ShamsiDate", sms.SendShamsiDate,
                                   "Message", sms.Message,
                                   "IsSuccessfull", sms.IsSuccessfull,
                                   "Msg", sms.Msg,
                                   "PanelID", sms.PanelID,
                                   "BatchKey", sms.BatchKey)

                    Cmd.Execute(True)
                Catch ex As Exception

                End Try
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Sends through a separate web service and returns the text that SMSsendCls.getErrorMessage
    ''' gives for the service's return value. MobileNo may hold several comma-separated numbers; for
    ''' example, two numbers joined by a comma become two recipients.
    ''' </summary>
    Public Shared Function SendSample(ByVal MobileNo As String, ByVal Msg As String) As String
        Dim UserName, Pass, Sender As String
        Dim PanelCode As Long()
        Dim SmsCode As Byte()

        ' The credentials and sender are read from settings on every call, so changes take effect
        ' without a restart.
        UserName = MySetting.SqlGetSetting("Style.UserNameSMStxt")
        Pass = MySetting.SqlGetSetting("Style.PassSMStxt")
        Sender = MySetting.SqlGetSetting("Style.SenderNotxt")
        Dim Send As New WebService.Send
        Dim ReStr = Send.SendSms(UserName, Pass, MobileNo.Split(","), Sender, Msg, False, "", PanelCode, SmsCode)
        Return SMSsendCls.getErrorMessage(ReStr)

    End Function

End Class
